Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_INSTRUMENTDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_INSTRUMENTRow)
        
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_INSTRUMENTRow
            Get
                Return CType(Me.Rows(index),M_INSTRUMENTRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_INSTRUMENTRowChanging As M_INSTRUMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_INSTRUMENTRowChanged As M_INSTRUMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_INSTRUMENTRowDeleting As M_INSTRUMENTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_INSTRUMENTRowDeleted As M_INSTRUMENTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddM_INSTRUMENTRow(ByVal row As M_INSTRUMENTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_INSTRUMENTRow( _
                    ByVal ECLAIM_NO As String,  _
                    ByVal HCODE As String,  _
                    ByVal CODE As String,  _
                    ByVal UNIT As String,  _
                    ByVal QTY As String,  _
                    ByVal COST As String,  _
                    ByVal RATECOST As String,  _
                    ByVal TOTPAY1 As String,  _
                    ByVal DTOTPAY1 As Decimal,  _
                    ByVal TOTCOPAY As String,  _
                    ByVal CHOICE As String,  _
                    ByVal HOSPITEL As String,  _
                    ByVal BI As String,  _
                    ByVal NAME As String,  _
                    ByVal USE_STATUS As String,  _
                    ByVal USE_STATUS_NAME As String,  _
                    ByVal SEQ As Short,  _
                    ByVal INSTRUMENTSN As String,  _
                    ByVal QTYDAY As String) As M_INSTRUMENTRow
            Dim rowM_INSTRUMENTRow As M_INSTRUMENTRow = CType(Me.NewRow,M_INSTRUMENTRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, CODE, UNIT, QTY, COST, RATECOST, TOTPAY1, DTOTPAY1, TOTCOPAY, CHOICE, HOSPITEL, BI, NAME, USE_STATUS, USE_STATUS_NAME, SEQ, INSTRUMENTSN, QTYDAY}
            rowM_INSTRUMENTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_INSTRUMENTRow)
            Return rowM_INSTRUMENTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_INSTRUMENTRow( _
                    ByVal ECLAIM_NO As String,  _
                    ByVal HCODE As String,  _
                    ByVal CODE As String,  _
                    ByVal UNIT As String,  _
                    ByVal QTY As String,  _
                    ByVal COST As String,  _
                    ByVal RATECOST As String,  _
                    ByVal TOTPAY1 As String,  _
                    ByVal TOTCOPAY As String,  _
                    ByVal CHOICE As String,  _
                    ByVal HOSPITEL As String,  _
                    ByVal BI As String,  _
                    ByVal NAME As String,  _
                    ByVal USE_STATUS As String,  _
                    ByVal USE_STATUS_NAME As String,  _
                    ByVal SEQ As Short,  _
                    ByVal INSTRUMENTSN As String,  _
                    ByVal QTYDAY As String) As M_INSTRUMENTRow
            Dim rowM_INSTRUMENTRow As M_INSTRUMENTRow = CType(Me.NewRow,M_INSTRUMENTRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, CODE, UNIT, QTY, COST, RATECOST, TOTPAY1, Nothing, TOTCOPAY, CHOICE, HOSPITEL, BI, NAME, USE_STATUS, USE_STATUS_NAME, SEQ, INSTRUMENTSN, QTYDAY}
            rowM_INSTRUMENTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_INSTRUMENTRow)
            Return rowM_INSTRUMENTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_INSTRUMENTDataTable = CType(MyBase.Clone,M_INSTRUMENTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_INSTRUMENTDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnCODE = MyBase.Columns("CODE")
            Me.columnUNIT = MyBase.Columns("UNIT")
            Me.columnQTY = MyBase.Columns("QTY")
            Me.columnCOST = MyBase.Columns("COST")
            Me.columnRATECOST = MyBase.Columns("RATECOST")
            Me.columnTOTPAY1 = MyBase.Columns("TOTPAY1")
            Me.columnDTOTPAY1 = MyBase.Columns("DTOTPAY1")
            Me.columnTOTCOPAY = MyBase.Columns("TOTCOPAY")
            Me.columnCHOICE = MyBase.Columns("CHOICE")
            Me.columnHOSPITEL = MyBase.Columns("HOSPITEL")
            Me.columnBI = MyBase.Columns("BI")
            Me.columnNAME = MyBase.Columns("NAME")
            Me.columnUSE_STATUS = MyBase.Columns("USE_STATUS")
            Me.columnUSE_STATUS_NAME = MyBase.Columns("USE_STATUS_NAME")
            Me.columnSEQ = MyBase.Columns("SEQ")
            Me.columnINSTRUMENTSN = MyBase.Columns("INSTRUMENTSN")
            Me.columnQTYDAY = MyBase.Columns("QTYDAY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnCODE = New Global.System.Data.DataColumn("CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODE)
            Me.columnUNIT = New Global.System.Data.DataColumn("UNIT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNIT)
            Me.columnQTY = New Global.System.Data.DataColumn("QTY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTY)
            Me.columnCOST = New Global.System.Data.DataColumn("COST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCOST)
            Me.columnRATECOST = New Global.System.Data.DataColumn("RATECOST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRATECOST)
            Me.columnTOTPAY1 = New Global.System.Data.DataColumn("TOTPAY1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTPAY1)
            Me.columnDTOTPAY1 = New Global.System.Data.DataColumn("DTOTPAY1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDTOTPAY1)
            Me.columnTOTCOPAY = New Global.System.Data.DataColumn("TOTCOPAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTCOPAY)
            Me.columnCHOICE = New Global.System.Data.DataColumn("CHOICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHOICE)
            Me.columnHOSPITEL = New Global.System.Data.DataColumn("HOSPITEL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOSPITEL)
            Me.columnBI = New Global.System.Data.DataColumn("BI", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBI)
            Me.columnNAME = New Global.System.Data.DataColumn("NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME)
            Me.columnUSE_STATUS = New Global.System.Data.DataColumn("USE_STATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSE_STATUS)
            Me.columnUSE_STATUS_NAME = New Global.System.Data.DataColumn("USE_STATUS_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSE_STATUS_NAME)
            Me.columnSEQ = New Global.System.Data.DataColumn("SEQ", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEQ)
            Me.columnINSTRUMENTSN = New Global.System.Data.DataColumn("INSTRUMENTSN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINSTRUMENTSN)
            Me.columnQTYDAY = New Global.System.Data.DataColumn("QTYDAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTYDAY)
            Me.columnECLAIM_NO.MaxLength = 11
            Me.columnHCODE.MaxLength = 255
            Me.columnCODE.MaxLength = 255
            Me.columnQTY.MaxLength = 50
            Me.columnCOST.MaxLength = 50
            Me.columnRATECOST.MaxLength = 50
            Me.columnTOTPAY1.DefaultValue = CType("0.00",String)
            Me.columnTOTPAY1.MaxLength = 50
            Me.columnDTOTPAY1.ReadOnly = true
            Me.columnDTOTPAY1.Caption = ""
            Me.columnTOTCOPAY.DefaultValue = CType("0.00",String)
            Me.columnTOTCOPAY.MaxLength = 50
            Me.columnCHOICE.MaxLength = 50
            Me.columnHOSPITEL.MaxLength = 255
            Me.columnBI.MaxLength = 5
            Me.columnNAME.MaxLength = 250
            Me.columnSEQ.DefaultValue = CType(1,Short)
            Me.columnQTYDAY.MaxLength = 3
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewM_INSTRUMENTRow() As M_INSTRUMENTRow
            Return CType(Me.NewRow,M_INSTRUMENTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_INSTRUMENTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_INSTRUMENTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitExpressions()
            Me.DTOTPAY1Column.Expression = "convert(totpay1,'System.Decimal')"
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_INSTRUMENTRowChangedEvent) Is Nothing) Then
                RaiseEvent M_INSTRUMENTRowChanged(Me, New M_INSTRUMENTRowChangeEvent(CType(e.Row,M_INSTRUMENTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_INSTRUMENTRowChangingEvent) Is Nothing) Then
                RaiseEvent M_INSTRUMENTRowChanging(Me, New M_INSTRUMENTRowChangeEvent(CType(e.Row,M_INSTRUMENTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_INSTRUMENTRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_INSTRUMENTRowDeleted(Me, New M_INSTRUMENTRowChangeEvent(CType(e.Row,M_INSTRUMENTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_INSTRUMENTRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_INSTRUMENTRowDeleting(Me, New M_INSTRUMENTRowChangeEvent(CType(e.Row,M_INSTRUMENTRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveM_INSTRUMENTRow(ByVal row As M_INSTRUMENTRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As EclaimDS = New EclaimDS
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "M_INSTRUMENTDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class M_DIAGNOSISDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_DIAGNOSISRow)
        
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnCLASS As Global.System.Data.DataColumn
        
        Private columnSUBCLASS As Global.System.Data.DataColumn
        
        Private columnSDX1 As Global.System.Data.DataColumn
        
        Private columnSDX1_NAME As Global.System.Data.DataColumn
        
        Private columnDRDX As Global.System.Data.DataColumn
        
        Private columnDATEIN As Global.System.Data.DataColumn
        
        Private columnTIMEIN As Global.System.Data.DataColumn
        
        Private columnSEQ As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_DIAGNOSIS"
            Me.BeginInit
            Me.InitClass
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
        Public ReadOnly Property CLASSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCLASS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SUBCLASSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUBCLASS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDX1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDX1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SDX1_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSDX1_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DRDXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDRDX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DATEINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATEIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TIMEINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTIMEIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SEQColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEQ
            End Get
        End Property
        
    End Class
    
End Class
