Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_HC_LLDataTable
        Inherits Global.System.Data.TypedTableBase(Of M_HC_LLRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_HC_LLRowDeleted As M_HC_LLRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddM_HC_LLRow(ByVal row As M_HC_LLRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_HC_LLRow(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal LL_TYPE As String, ByVal PROTOCOLCODE As String, ByVal CYCLE As String, ByVal PRICE_CYCLE As String) As M_HC_LLRow
            Dim rowM_HC_LLRow As M_HC_LLRow = CType(Me.NewRow,M_HC_LLRow)
            Dim columnValuesArray() As Object = New Object() {ECLAIM_NO, HCODE, LL_TYPE, PROTOCOLCODE, CYCLE, PRICE_CYCLE}
            rowM_HC_LLRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_HC_LLRow)
            Return rowM_HC_LLRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByECLAIM_NOHCODELL_TYPE(ByVal ECLAIM_NO As String, ByVal HCODE As String, ByVal LL_TYPE As String) As M_HC_LLRow
            Return CType(Me.Rows.Find(New Object() {ECLAIM_NO, HCODE, LL_TYPE}),M_HC_LLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_HC_LLDataTable = CType(MyBase.Clone,M_HC_LLDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_HC_LLDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnECLAIM_NO = MyBase.Columns("ECLAIM_NO")
            Me.columnHCODE = MyBase.Columns("HCODE")
            Me.columnLL_TYPE = MyBase.Columns("LL_TYPE")
            Me.columnPROTOCOLCODE = MyBase.Columns("PROTOCOLCODE")
            Me.columnCYCLE = MyBase.Columns("CYCLE")
            Me.columnPRICE_CYCLE = MyBase.Columns("PRICE_CYCLE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnECLAIM_NO = New Global.System.Data.DataColumn("ECLAIM_NO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECLAIM_NO)
            Me.columnHCODE = New Global.System.Data.DataColumn("HCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHCODE)
            Me.columnLL_TYPE = New Global.System.Data.DataColumn("LL_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLL_TYPE)
            Me.columnPROTOCOLCODE = New Global.System.Data.DataColumn("PROTOCOLCODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPROTOCOLCODE)
            Me.columnCYCLE = New Global.System.Data.DataColumn("CYCLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCYCLE)
            Me.columnPRICE_CYCLE = New Global.System.Data.DataColumn("PRICE_CYCLE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRICE_CYCLE)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnECLAIM_NO, Me.columnHCODE, Me.columnLL_TYPE}, true))
            Me.columnECLAIM_NO.AllowDBNull = false
            Me.columnECLAIM_NO.MaxLength = 11
            Me.columnHCODE.AllowDBNull = false
            Me.columnHCODE.MaxLength = 255
            Me.columnLL_TYPE.AllowDBNull = false
            Me.columnLL_TYPE.MaxLength = 1
            Me.columnPROTOCOLCODE.MaxLength = 15
            Me.columnCYCLE.MaxLength = 1
            Me.columnPRICE_CYCLE.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewM_HC_LLRow() As M_HC_LLRow
            Return CType(Me.NewRow,M_HC_LLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New M_HC_LLRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(M_HC_LLRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.M_HC_LLRowChangedEvent) Is Nothing) Then
                RaiseEvent M_HC_LLRowChanged(Me, New M_HC_LLRowChangeEvent(CType(e.Row,M_HC_LLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.M_HC_LLRowChangingEvent) Is Nothing) Then
                RaiseEvent M_HC_LLRowChanging(Me, New M_HC_LLRowChangeEvent(CType(e.Row,M_HC_LLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.M_HC_LLRowDeletedEvent) Is Nothing) Then
                RaiseEvent M_HC_LLRowDeleted(Me, New M_HC_LLRowChangeEvent(CType(e.Row,M_HC_LLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.M_HC_LLRowDeletingEvent) Is Nothing) Then
                RaiseEvent M_HC_LLRowDeleting(Me, New M_HC_LLRowChangeEvent(CType(e.Row,M_HC_LLRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveM_HC_LLRow(ByVal row As M_HC_LLRow)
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
            attribute2.FixedValue = "M_HC_LLDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class M_SERVICEITEMRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_SERVICEITEM As M_SERVICEITEMDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_SERVICEITEM = CType(Me.Table,M_SERVICEITEMDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECLAIM_NO() As String
            Get
                Return CType(Me(Me.tableM_SERVICEITEM.ECLAIM_NOColumn),String)
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SERVICETYPE() As String
            Get
                Return CType(Me(Me.tableM_SERVICEITEM.SERVICETYPEColumn),String)
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SERVICETYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV07() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV07Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV07' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV08() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV08Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV08' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV08Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV09() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV09Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV09' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV09Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV10() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV10' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV11() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV11Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV11' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV12() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV12' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV13() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV13Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV13' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV13Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV14() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV14Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV14' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV14Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV15() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV15Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV15' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV15Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV16() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV16Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV16' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV16Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV17() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV17Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV17' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV17Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEV18() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV18Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV18' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV18Column) = value
            End Set
        End Property
        
    End Class
    
End Class
