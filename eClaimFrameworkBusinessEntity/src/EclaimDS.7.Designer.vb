Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_HC_CABREASTDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_HC_CABREASTRow)
        
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnCA_BREAST_NAME As Global.System.Data.DataColumn
        
        Private columnUNIT_CABREAST As Global.System.Data.DataColumn
        
        Private columnRATE_CABREAST As Global.System.Data.DataColumn
        
        Private columnCOST As Global.System.Data.DataColumn
        
        Private columnCAPCODE As Global.System.Data.DataColumn
        
        Private columnCAGCODE As Global.System.Data.DataColumn
        
        Private columnCAPNAME As Global.System.Data.DataColumn
        
        Private columnCAGNAME As Global.System.Data.DataColumn
        
        Private columnCAFNAME As Global.System.Data.DataColumn
        
        Private columnUNITNAME As Global.System.Data.DataColumn
        
        Private columnPAYRATE As Global.System.Data.DataColumn
        
        Private columnDose As Global.System.Data.DataColumn
        
        Private columnTOTDOSE As Global.System.Data.DataColumn
        
        Private columnTOTDOSE_UNIT As Global.System.Data.DataColumn
        
        Private columnSTRENGTH As Global.System.Data.DataColumn
        
        Private columnSTRENGTH_UNIT As Global.System.Data.DataColumn
        
        Private columnCATOTPAY As Global.System.Data.DataColumn
        
        Private columnDCOST As Global.System.Data.DataColumn
        
        Private columnCA_TYPE As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_HC_CABREASTRowDeleted As M_HC_CABREASTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddM_HC_CABREASTRow(ByVal row As M_HC_CABREASTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_HC_CABREASTRow(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal CA_BREAST_NAME As String, ByVal UNIT_CABREAST As String, ByVal RATE_CABREAST As String, ByVal COST As String, ByVal CAPCODE As String, ByVal CAGCODE As String, ByVal CAPNAME As String, ByVal CAGNAME As String, ByVal CAFNAME As String, ByVal UNITNAME As String, ByVal PAYRATE As String, ByVal Dose As String, ByVal TOTDOSE As String, ByVal TOTDOSE_UNIT As String, ByVal STRENGTH As String, ByVal STRENGTH_UNIT As String, ByVal CATOTPAY As String, ByVal DCOST As Decimal, ByVal CA_TYPE As String) As M_HC_CABREASTRow
            Dim rowM_HC_CABREASTRow As M_HC_CABREASTRow = CType(Me.NewRow,M_HC_CABREASTRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, CA_BREAST_NAME, UNIT_CABREAST, RATE_CABREAST, COST, CAPCODE, CAGCODE, CAPNAME, CAGNAME, CAFNAME, UNITNAME, PAYRATE, Dose, TOTDOSE, TOTDOSE_UNIT, STRENGTH, STRENGTH_UNIT, CATOTPAY, DCOST, CA_TYPE}
            rowM_HC_CABREASTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_HC_CABREASTRow)
            Return rowM_HC_CABREASTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_HC_CABREASTRow(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal CA_BREAST_NAME As String, ByVal UNIT_CABREAST As String, ByVal RATE_CABREAST As String, ByVal COST As String, ByVal CAPCODE As String, ByVal CAGCODE As String, ByVal CAPNAME As String, ByVal CAGNAME As String, ByVal CAFNAME As String, ByVal UNITNAME As String, ByVal PAYRATE As String, ByVal Dose As String, ByVal TOTDOSE As String, ByVal TOTDOSE_UNIT As String, ByVal STRENGTH As String, ByVal STRENGTH_UNIT As String, ByVal CATOTPAY As String, ByVal CA_TYPE As String) As M_HC_CABREASTRow
            Dim rowM_HC_CABREASTRow As M_HC_CABREASTRow = CType(Me.NewRow,M_HC_CABREASTRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, CA_BREAST_NAME, UNIT_CABREAST, RATE_CABREAST, COST, CAPCODE, CAGCODE, CAPNAME, CAGNAME, CAFNAME, UNITNAME, PAYRATE, Dose, TOTDOSE, TOTDOSE_UNIT, STRENGTH, STRENGTH_UNIT, CATOTPAY, Nothing, CA_TYPE}
            rowM_HC_CABREASTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_HC_CABREASTRow)
            Return rowM_HC_CABREASTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByECLAIM_NOCA_BREAST_NAME(ByVal ECLAIM_NO As String, ByVal CA_BREAST_NAME As String) As M_HC_CABREASTRow
            Return CType(Me.Rows.Find(New Object() {ECLAIM_NO, CA_BREAST_NAME}),M_HC_CABREASTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_HC_CABREASTDataTable = CType(MyBase.Clone,M_HC_CABREASTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_HC_CABREASTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnCA_BREAST_NAME = MyBase.Columns("CA_BREAST_NAME")
            Me.columnUNIT_CABREAST = MyBase.Columns("UNIT_CABREAST")
            Me.columnRATE_CABREAST = MyBase.Columns("RATE_CABREAST")
            Me.columnCOST = MyBase.Columns("COST")
            Me.columnCAPCODE = MyBase.Columns("CAPCODE")
            Me.columnCAGCODE = MyBase.Columns("CAGCODE")
            Me.columnCAPNAME = MyBase.Columns("CAPNAME")
            Me.columnCAGNAME = MyBase.Columns("CAGNAME")
            Me.columnCAFNAME = MyBase.Columns("CAFNAME")
            Me.columnUNITNAME = MyBase.Columns("UNITNAME")
            Me.columnPAYRATE = MyBase.Columns("PAYRATE")
            Me.columnDose = MyBase.Columns("Dose")
            Me.columnTOTDOSE = MyBase.Columns("TOTDOSE")
            Me.columnTOTDOSE_UNIT = MyBase.Columns("TOTDOSE_UNIT")
            Me.columnSTRENGTH = MyBase.Columns("STRENGTH")
            Me.columnSTRENGTH_UNIT = MyBase.Columns("STRENGTH_UNIT")
            Me.columnCATOTPAY = MyBase.Columns("CATOTPAY")
            Me.columnDCOST = MyBase.Columns("DCOST")
            Me.columnCA_TYPE = MyBase.Columns("CA_TYPE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnCA_BREAST_NAME = New Global.System.Data.DataColumn("CA_BREAST_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCA_BREAST_NAME)
            Me.columnUNIT_CABREAST = New Global.System.Data.DataColumn("UNIT_CABREAST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIT_CABREAST)
            Me.columnRATE_CABREAST = New Global.System.Data.DataColumn("RATE_CABREAST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRATE_CABREAST)
            Me.columnCOST = New Global.System.Data.DataColumn("COST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOST)
            Me.columnCAPCODE = New Global.System.Data.DataColumn("CAPCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAPCODE)
            Me.columnCAGCODE = New Global.System.Data.DataColumn("CAGCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAGCODE)
            Me.columnCAPNAME = New Global.System.Data.DataColumn("CAPNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAPNAME)
            Me.columnCAGNAME = New Global.System.Data.DataColumn("CAGNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAGNAME)
            Me.columnCAFNAME = New Global.System.Data.DataColumn("CAFNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAFNAME)
            Me.columnUNITNAME = New Global.System.Data.DataColumn("UNITNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNITNAME)
            Me.columnPAYRATE = New Global.System.Data.DataColumn("PAYRATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPAYRATE)
            Me.columnDose = New Global.System.Data.DataColumn("Dose", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDose)
            Me.columnTOTDOSE = New Global.System.Data.DataColumn("TOTDOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTDOSE)
            Me.columnTOTDOSE_UNIT = New Global.System.Data.DataColumn("TOTDOSE_UNIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTDOSE_UNIT)
            Me.columnSTRENGTH = New Global.System.Data.DataColumn("STRENGTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTRENGTH)
            Me.columnSTRENGTH_UNIT = New Global.System.Data.DataColumn("STRENGTH_UNIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTRENGTH_UNIT)
            Me.columnCATOTPAY = New Global.System.Data.DataColumn("CATOTPAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCATOTPAY)
            Me.columnDCOST = New Global.System.Data.DataColumn("DCOST", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDCOST)
            Me.columnCA_TYPE = New Global.System.Data.DataColumn("CA_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCA_TYPE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnECLAIM_NO, Me.columnCA_BREAST_NAME}, true))
            Me.columnECLAIM_NO.AllowDBNull = false
            Me.columnECLAIM_NO.DefaultValue = CType("Default",String)
            Me.columnECLAIM_NO.MaxLength = 11
            Me.columnHCODE.DefaultValue = CType("Default",String)
            Me.columnHCODE.MaxLength = 255
            Me.columnCA_BREAST_NAME.AllowDBNull = false
            Me.columnCA_BREAST_NAME.MaxLength = 50
            Me.columnUNIT_CABREAST.MaxLength = 50
            Me.columnRATE_CABREAST.MaxLength = 50
            Me.columnCOST.MaxLength = 50
            Me.columnCAPCODE.MaxLength = 15
            Me.columnCAGCODE.MaxLength = 10
            Me.columnCAPNAME.MaxLength = 255
            Me.columnCAGNAME.MaxLength = 100
            Me.columnCAFNAME.MaxLength = 100
            Me.columnUNITNAME.MaxLength = 20
            Me.columnPAYRATE.MaxLength = 20
            Me.columnDose.MaxLength = 50
            Me.columnTOTDOSE.MaxLength = 50
            Me.columnTOTDOSE_UNIT.MaxLength = 50
            Me.columnSTRENGTH.MaxLength = 50
            Me.columnSTRENGTH_UNIT.MaxLength = 50
            Me.columnCATOTPAY.MaxLength = 50
            Me.columnDCOST.ReadOnly = true
            Me.columnDCOST.Caption = ""
            Me.columnCA_TYPE.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewM_HC_CABREASTRow() As M_HC_CABREASTRow
            Return CType(Me.NewRow,M_HC_CABREASTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_HC_CABREASTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_HC_CABREASTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitExpressions()
            Me.DCOSTColumn.Expression = "convert(COST,'System.Decimal')"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_HC_CABREASTRowChangedEvent) Is Nothing) Then
                RaiseEvent M_HC_CABREASTRowChanged(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_HC_CABREASTRowChangingEvent) Is Nothing) Then
                RaiseEvent M_HC_CABREASTRowChanging(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_HC_CABREASTRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_HC_CABREASTRowDeleted(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_HC_CABREASTRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_HC_CABREASTRowDeleting(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveM_HC_CABREASTRow(ByVal row As M_HC_CABREASTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As EclaimDS = New EclaimDS()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "M_HC_CABREASTDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
        
        Public Function isDataComplete() As Boolean
            For Each row As M_HC_CABREASTRow In Rows
                If String.IsNullOrEmpty(row.CA_BREAST_NAME) Then Return False
                If String.IsNullOrEmpty(row.CA_TYPE) Then
                    If row.CA_BREAST_NAME.StartsWith("RTX") Then
                        row.CA_TYPE = "r"
                    Else
                        row.CA_TYPE = "c"
                    End If
                End If
                If String.IsNullOrEmpty(row.UNIT_CABREAST) Then Return False
                If String.IsNullOrEmpty(row.RATE_CABREAST) Then Return False
            Next
            Return True
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class M_HCDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_HCRow)
        
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnHC_ID As Global.System.Data.DataColumn
        
        Private columnUNIT As Global.System.Data.DataColumn
        
        Private columnCOST As Global.System.Data.DataColumn
        
        Private columnDCOST As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            Me.New(false)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal initExpressions As Boolean)
            MyBase.New
            Me.TableName = "M_HC"
            Me.BeginInit
            Me.InitClass
            If (initExpressions = true) Then
                Me.InitExpressions
            End If
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ECLAIM_NOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECLAIM_NO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HC_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHC_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DCOSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_HCRow
            Get
                Return CType(Me.Rows(index),M_HCRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_HCRowChanging As M_HCRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_HCRowChanged As M_HCRowChangeEventHandler
        
    End Class
    
End Class
