Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_PPCOMDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_PPCOMRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "M_PPCOMDataTable"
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
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class M_SPECIALDIAGDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_SPECIALDIAGRow)
        
        Private columnECLAIM_NO As Global.System.Data.DataColumn
        
        Private columnHCODE As Global.System.Data.DataColumn
        
        Private columnDIAGGROUP As Global.System.Data.DataColumn
        
        Private columnCODE As Global.System.Data.DataColumn
        
        Private columnDIAGNAME As Global.System.Data.DataColumn
        
        Private columnUNIT As Global.System.Data.DataColumn
        
        Private columnQTY As Global.System.Data.DataColumn
        
        Private columnCOST As Global.System.Data.DataColumn
        
        Private columnRATECOST As Global.System.Data.DataColumn
        
        Private columnTOTPAY1 As Global.System.Data.DataColumn
        
        Private columnTOTCOPAY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "M_SPECIALDIAG"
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
        Public ReadOnly Property DIAGGROUPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIAGGROUP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DIAGNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIAGNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UNITColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNIT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property QTYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQTY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property COSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RATECOSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRATECOST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTPAY1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTPAY1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTCOPAYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTCOPAY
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_SPECIALDIAGRow
            Get
                Return CType(Me.Rows(index),M_SPECIALDIAGRow)
            End Get
        End Property
        
        Public Event M_SPECIALDIAGRowChanging As M_SPECIALDIAGRowChangeEventHandler
        
        Public Event M_SPECIALDIAGRowChanged As M_SPECIALDIAGRowChangeEventHandler
        
        Public Event M_SPECIALDIAGRowDeleting As M_SPECIALDIAGRowChangeEventHandler
        
        Public Event M_SPECIALDIAGRowDeleted As M_SPECIALDIAGRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddM_SPECIALDIAGRow(ByVal row As M_SPECIALDIAGRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddM_SPECIALDIAGRow(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal DIAGGROUP As String, ByVal CODE As String, ByVal DIAGNAME As String, ByVal UNIT As String, ByVal QTY As String, ByVal COST As String, ByVal RATECOST As String, ByVal TOTPAY1 As String, ByVal TOTCOPAY As String) As M_SPECIALDIAGRow
            Dim rowM_SPECIALDIAGRow As M_SPECIALDIAGRow = CType(Me.NewRow,M_SPECIALDIAGRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, DIAGGROUP, CODE, DIAGNAME, UNIT, QTY, COST, RATECOST, TOTPAY1, TOTCOPAY}
            rowM_SPECIALDIAGRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_SPECIALDIAGRow)
            Return rowM_SPECIALDIAGRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByECLAIM_NOCODE(ByVal ECLAIM_NO As String, ByVal CODE As String) As M_SPECIALDIAGRow
            Return CType(Me.Rows.Find(New Object() {ECLAIM_NO, CODE}),M_SPECIALDIAGRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_SPECIALDIAGDataTable = CType(MyBase.Clone,M_SPECIALDIAGDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_SPECIALDIAGDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnDIAGGROUP = MyBase.Columns("DIAGGROUP")
            Me.columnCODE = MyBase.Columns("CODE")
            Me.columnDIAGNAME = MyBase.Columns("DIAGNAME")
            Me.columnUNIT = MyBase.Columns("UNIT")
            Me.columnQTY = MyBase.Columns("QTY")
            Me.columnCOST = MyBase.Columns("COST")
            Me.columnRATECOST = MyBase.Columns("RATECOST")
            Me.columnTOTPAY1 = MyBase.Columns("TOTPAY1")
            Me.columnTOTCOPAY = MyBase.Columns("TOTCOPAY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnDIAGGROUP = New Global.System.Data.DataColumn("DIAGGROUP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIAGGROUP)
            Me.columnCODE = New Global.System.Data.DataColumn("CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCODE)
            Me.columnDIAGNAME = New Global.System.Data.DataColumn("DIAGNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIAGNAME)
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
            Me.columnTOTCOPAY = New Global.System.Data.DataColumn("TOTCOPAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTCOPAY)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnECLAIM_NO, Me.columnCODE}, true))
            Me.columnECLAIM_NO.AllowDBNull = false
            Me.columnECLAIM_NO.MaxLength = 13
            Me.columnHCODE.MaxLength = 255
            Me.columnDIAGGROUP.MaxLength = 2
            Me.columnCODE.AllowDBNull = false
            Me.columnCODE.MaxLength = 10
            Me.columnDIAGNAME.MaxLength = 250
            Me.columnUNIT.MaxLength = 50
            Me.columnQTY.MaxLength = 4
            Me.columnCOST.MaxLength = 20
            Me.columnRATECOST.MaxLength = 20
            Me.columnTOTPAY1.MaxLength = 20
            Me.columnTOTCOPAY.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewM_SPECIALDIAGRow() As M_SPECIALDIAGRow
            Return CType(Me.NewRow,M_SPECIALDIAGRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_SPECIALDIAGRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_SPECIALDIAGRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_SPECIALDIAGRowChangedEvent) Is Nothing) Then
                RaiseEvent M_SPECIALDIAGRowChanged(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_SPECIALDIAGRowChangingEvent) Is Nothing) Then
                RaiseEvent M_SPECIALDIAGRowChanging(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_SPECIALDIAGRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_SPECIALDIAGRowDeleted(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_SPECIALDIAGRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_SPECIALDIAGRowDeleting(Me, New M_SPECIALDIAGRowChangeEvent(CType(e.Row,M_SPECIALDIAGRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveM_SPECIALDIAGRow(ByVal row As M_SPECIALDIAGRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "M_SPECIALDIAGDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class M_SERVICEITEMRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_SERVICEITEM = CType(Me.Table,M_SERVICEITEMDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Return CType(Me(Me.tableM_SERVICEITEM.ECLAIM_NOColumn),String)
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SERVICETYPE() As String
            Get
                Return CType(Me(Me.tableM_SERVICEITEM.SERVICETYPEColumn),String)
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SERVICETYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEV01() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV01' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEV02() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV02' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEV03() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV03Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV03' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEV04() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV04Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV04' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEV05() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV05Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV05' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEV06() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV06Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV06' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV06Column) = value
            End Set
        End Property
        
    End Class
    
End Class
