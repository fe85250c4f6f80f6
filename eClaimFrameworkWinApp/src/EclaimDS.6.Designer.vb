Option Strict Off
Option Explicit On


Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_HC_OPHEARTDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_HC_OPHEARTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "M_HC_OPHEARTDataTable"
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M_HC_CABREASTDataTable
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
        
        Private columnCA_TYPE As Global.System.Data.DataColumn
        
        Private columnDose As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_HC_CABREAST"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ECLAIM_NOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnECLAIM_NO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CA_BREAST_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCA_BREAST_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UNIT_CABREASTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIT_CABREAST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RATE_CABREASTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRATE_CABREAST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAPCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAPCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAGCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAGCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAPNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAPNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAGNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAGNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAFNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAFNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UNITNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNITNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PAYRATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPAYRATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CA_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCA_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDose
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_HC_CABREASTRow
            Get
                Return CType(Me.Rows(index),M_HC_CABREASTRow)
            End Get
        End Property
        
        Public Event M_HC_CABREASTRowChanging As M_HC_CABREASTRowChangeEventHandler
        
        Public Event M_HC_CABREASTRowChanged As M_HC_CABREASTRowChangeEventHandler
        
        Public Event M_HC_CABREASTRowDeleting As M_HC_CABREASTRowChangeEventHandler
        
        Public Event M_HC_CABREASTRowDeleted As M_HC_CABREASTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddM_HC_CABREASTRow(ByVal row As M_HC_CABREASTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddM_HC_CABREASTRow(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal CA_BREAST_NAME As String, ByVal UNIT_CABREAST As String, ByVal RATE_CABREAST As String, ByVal COST As String, ByVal CAPCODE As String, ByVal CAGCODE As String, ByVal CAPNAME As String, ByVal CAGNAME As String, ByVal CAFNAME As String, ByVal UNITNAME As String, ByVal PAYRATE As String, ByVal CA_TYPE As String, ByVal Dose As String) As M_HC_CABREASTRow
            Dim rowM_HC_CABREASTRow As M_HC_CABREASTRow = CType(Me.NewRow,M_HC_CABREASTRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, CA_BREAST_NAME, UNIT_CABREAST, RATE_CABREAST, COST, CAPCODE, CAGCODE, CAPNAME, CAGNAME, CAFNAME, UNITNAME, PAYRATE, CA_TYPE, Dose}
            rowM_HC_CABREASTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_HC_CABREASTRow)
            Return rowM_HC_CABREASTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByECLAIM_NOCA_BREAST_NAME(ByVal ECLAIM_NO As String, ByVal CA_BREAST_NAME As String) As M_HC_CABREASTRow
            Return CType(Me.Rows.Find(New Object() {ECLAIM_NO, CA_BREAST_NAME}),M_HC_CABREASTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_HC_CABREASTDataTable = CType(MyBase.Clone,M_HC_CABREASTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_HC_CABREASTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            Me.columnCA_TYPE = MyBase.Columns("CA_TYPE")
            Me.columnDose = MyBase.Columns("Dose")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            Me.columnCA_TYPE = New Global.System.Data.DataColumn("CA_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCA_TYPE)
            Me.columnDose = New Global.System.Data.DataColumn("Dose", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDose)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnECLAIM_NO, Me.columnCA_BREAST_NAME}, true))
            Me.columnECLAIM_NO.AllowDBNull = false
            Me.columnECLAIM_NO.DefaultValue = CType("Default",String)
            Me.columnECLAIM_NO.MaxLength = 13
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
            Me.columnCA_TYPE.MaxLength = 1
            Me.columnDose.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewM_HC_CABREASTRow() As M_HC_CABREASTRow
            Return CType(Me.NewRow,M_HC_CABREASTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_HC_CABREASTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_HC_CABREASTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent M_HC_CABREASTRowChanged(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent M_HC_CABREASTRowChanging(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent M_HC_CABREASTRowDeleted(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent M_HC_CABREASTRowDeleting(Me, New M_HC_CABREASTRowChangeEvent(CType(e.Row,M_HC_CABREASTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveM_HC_CABREASTRow(ByVal row As M_HC_CABREASTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            For Each mCab As M_HC_CABREASTRow In Me.Rows
                If String.IsNullOrEmpty(mCab.CA_BREAST_NAME) Then
                    Return False
                End If
                If String.IsNullOrEmpty(mCab.CA_TYPE) Then
                    If mCab.CA_BREAST_NAME.StartsWith("RTX") Then
                        mCab.CA_TYPE = "r"
                    Else
                        mCab.CA_TYPE = "c"
                    End If
                End If
                If String.IsNullOrEmpty(mCab.UNIT_CABREAST) Then
                    Return False
                End If
                If String.IsNullOrEmpty(mCab.RATE_CABREAST) Then
                    Return False
                End If
            Next
            Return True
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class M_HCDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_HCRow)
        
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnHC_ID As Global.System.Data.DataColumn
        
        Private columnUNIT As Global.System.Data.DataColumn
        
        Private columnCOST As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_HC"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public Event M_HCRowChanging As M_HCRowChangeEventHandler
        
        Public Event M_HCRowChanged As M_HCRowChangeEventHandler
        
        Public Event M_HCRowDeleting As M_HCRowChangeEventHandler
        
        Public Event M_HCRowDeleted As M_HCRowChangeEventHandler
        
    End Class
    
End Class
