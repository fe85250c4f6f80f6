Option Strict Off
Option Explicit On

Partial Public Class M12DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class m_12_lvdDataTable
        Inherits Global.System.Data.TypedTableBase(Of m_12_lvdRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event m_12_lvdRowChanged As m_12_lvdRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event m_12_lvdRowDeleting As m_12_lvdRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event m_12_lvdRowDeleted As m_12_lvdRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub Addm_12_lvdRow(ByVal row As m_12_lvdRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function Addm_12_lvdRow(ByVal ID As String, ByVal SEQLVD As String, ByVal DATEOUT As String, ByVal TIMEOUT As String, ByVal DATEIN As String, ByVal TIMEIN As String, ByVal QTYDAY As String) As m_12_lvdRow
            Dim rowm_12_lvdRow As m_12_lvdRow = CType(Me.NewRow,m_12_lvdRow)
            Dim columnValuesArray() As Object = New Object() {ID, SEQLVD, DATEOUT, TIMEOUT, DATEIN, TIMEIN, QTYDAY}
            rowm_12_lvdRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowm_12_lvdRow)
            Return rowm_12_lvdRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByIDSEQLVD(ByVal ID As String, ByVal SEQLVD As String) As m_12_lvdRow
            Return CType(Me.Rows.Find(New Object() {ID, SEQLVD}),m_12_lvdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As m_12_lvdDataTable = CType(MyBase.Clone,m_12_lvdDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New m_12_lvdDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSEQLVD = MyBase.Columns("SEQLVD")
            Me.columnDATEOUT = MyBase.Columns("DATEOUT")
            Me.columnTIMEOUT = MyBase.Columns("TIMEOUT")
            Me.columnDATEIN = MyBase.Columns("DATEIN")
            Me.columnTIMEIN = MyBase.Columns("TIMEIN")
            Me.columnQTYDAY = MyBase.Columns("QTYDAY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSEQLVD = New Global.System.Data.DataColumn("SEQLVD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEQLVD)
            Me.columnDATEOUT = New Global.System.Data.DataColumn("DATEOUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATEOUT)
            Me.columnTIMEOUT = New Global.System.Data.DataColumn("TIMEOUT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIMEOUT)
            Me.columnDATEIN = New Global.System.Data.DataColumn("DATEIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATEIN)
            Me.columnTIMEIN = New Global.System.Data.DataColumn("TIMEIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTIMEIN)
            Me.columnQTYDAY = New Global.System.Data.DataColumn("QTYDAY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQTYDAY)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID, Me.columnSEQLVD}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.MaxLength = 11
            Me.columnSEQLVD.AllowDBNull = false
            Me.columnSEQLVD.MaxLength = 3
            Me.columnDATEOUT.MaxLength = 8
            Me.columnTIMEOUT.MaxLength = 4
            Me.columnDATEIN.MaxLength = 8
            Me.columnTIMEIN.MaxLength = 4
            Me.columnQTYDAY.MaxLength = 3
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Newm_12_lvdRow() As m_12_lvdRow
            Return CType(Me.NewRow,m_12_lvdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New m_12_lvdRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(m_12_lvdRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.m_12_lvdRowChangedEvent) Is Nothing) Then
                RaiseEvent m_12_lvdRowChanged(Me, New m_12_lvdRowChangeEvent(CType(e.Row,m_12_lvdRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.m_12_lvdRowChangingEvent) Is Nothing) Then
                RaiseEvent m_12_lvdRowChanging(Me, New m_12_lvdRowChangeEvent(CType(e.Row,m_12_lvdRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.m_12_lvdRowDeletedEvent) Is Nothing) Then
                RaiseEvent m_12_lvdRowDeleted(Me, New m_12_lvdRowChangeEvent(CType(e.Row,m_12_lvdRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.m_12_lvdRowDeletingEvent) Is Nothing) Then
                RaiseEvent m_12_lvdRowDeleting(Me, New m_12_lvdRowChangeEvent(CType(e.Row,m_12_lvdRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Removem_12_lvdRow(ByVal row As m_12_lvdRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As M12DS = New M12DS()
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
            attribute2.FixedValue = "m_12_lvdDataTable"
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
    Partial Public Class M_12_REGISTERDATARow
        Inherits Global.System.Data.DataRow
        
        Private tableM_12_REGISTERDATA As M_12_REGISTERDATADataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_12_REGISTERDATA = CType(Me.Table,M_12_REGISTERDATADataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableM_12_REGISTERDATA.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HN() As String
            Get
                Return CType(Me(Me.tableM_12_REGISTERDATA.HNColumn),String)
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.HNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AN() As String
            Get
                If Me.IsANNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.ANColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.ANColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEQ() As String
            Get
                If Me.IsSEQNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.SEQColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.SEQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATEADM() As String
            Get
                Return CType(Me(Me.tableM_12_REGISTERDATA.DATEADMColumn),String)
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.DATEADMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TIMEADM() As String
            Get
                If Me.IsTIMEADMNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.TIMEADMColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.TIMEADMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATEDSC() As String
            Get
                If Me.IsDATEDSCNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.DATEDSCColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.DATEDSCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TIMEDSC() As String
            Get
                If Me.IsTIMEDSCNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.TIMEDSCColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.TIMEDSCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PERSON_TYPE() As String
            Get
                If Me.IsPERSON_TYPENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.PERSON_TYPEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.PERSON_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PID() As String
            Get
                If Me.IsPIDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.PIDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.PIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TITLE() As String
            Get
                If Me.IsTITLENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.TITLEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.TITLEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FNAME() As String
            Get
                If Me.IsFNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.FNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.FNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LNAME() As String
            Get
                If Me.IsLNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.LNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.LNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NAMEPAT() As String
            Get
                If Me.IsNAMEPATNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.NAMEPATColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.NAMEPATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DOB() As String
            Get
                If Me.IsDOBNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.DOBColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.DOBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SEX() As String
            Get
                If Me.IsSEXNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.SEXColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.SEXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property WEIGHT() As String
            Get
                If Me.IsWEIGHTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.WEIGHTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.WEIGHTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MARRY_STATUS() As String
            Get
                If Me.IsMARRY_STATUSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.MARRY_STATUSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.MARRY_STATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NATIONS() As String
            Get
                If Me.IsNATIONSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.NATIONSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.NATIONSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OCCUPA() As String
            Get
                If Me.IsOCCUPANull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.OCCUPAColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.OCCUPAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HMAIN() As String
            Get
                If Me.IsHMAINNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.HMAINColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.HMAINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property REFER_STATUS() As String
            Get
                If Me.IsREFER_STATUSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.REFER_STATUSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.REFER_STATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HMAIN_REFER_IN() As String
            Get
                If Me.IsHMAIN_REFER_INNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.HMAIN_REFER_INColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.HMAIN_REFER_INColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HMAIN_REFER_OUT() As String
            Get
                If Me.IsHMAIN_REFER_OUTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.HMAIN_REFER_OUTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.HMAIN_REFER_OUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DISCHS() As String
            Get
                If Me.IsDISCHSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_12_REGISTERDATA.DISCHSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_12_REGISTERDATA.DISCHSColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
