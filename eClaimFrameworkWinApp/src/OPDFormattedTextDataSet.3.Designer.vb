Partial Public Class OPDFormattedTextDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OPDFormattedTextDataTable
        Inherits Global.System.Data.TypedTableBase(Of OPDFormattedTextRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.OPDFormattedTextRowDeletingEvent) Is Nothing) Then
                RaiseEvent OPDFormattedTextRowDeleting(Me, New OPDFormattedTextRowChangeEvent(CType(e.Row,OPDFormattedTextRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveOPDFormattedTextRow(ByVal row As OPDFormattedTextRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As OPDFormattedTextDataSet = New OPDFormattedTextDataSet()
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
            attribute2.FixedValue = "OPDFormattedTextDataTable"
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
    Partial Public Class OPDFormattedTextRow
        Inherits Global.System.Data.DataRow
        
        Private tableOPDFormattedText As OPDFormattedTextDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOPDFormattedText = CType(Me.Table,OPDFormattedTextDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property claimno() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.claimnoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'claimno' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.claimnoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hospmain() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hospmainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hospmain' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hospmainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hcode() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hcodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hcode' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hcode_acc() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hcode_accColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hcode_acc' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hcode_accColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cid() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.cidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cid' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.cidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property datein() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.dateinColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'datein' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.dateinColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateexp() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.dateexpColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateexp' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.dateexpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property inscl() As String
            Get
                If Me.IsinsclNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.insclColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.insclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property refer_in() As String
            Get
                If Me.Isrefer_inNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.refer_inColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.refer_inColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property refertype1() As String
            Get
                If Me.Isrefertype1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.refertype1Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.refertype1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property titles() As String
            Get
                If Me.IstitlesNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.titlesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.titlesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property name() As String
            Get
                If Me.IsnameNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.nameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_id() As String
            Get
                If Me.Isperson_idNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.person_idColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.person_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property age() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'age' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sex() As String
            Get
                If Me.IssexNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sexColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property occupa() As String
            Get
                If Me.IsoccupaNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.occupaColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.occupaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hn() As String
            Get
                If Me.IshnNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.hnColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.hnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property los() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.losColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'los' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.losColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dateadm() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.dateadmColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateadm' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.dateadmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property datedsc() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.datedscColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'datedsc' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.datedscColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property warddsc() As String
            Get
                If Me.IswarddscNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.warddscColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.warddscColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pdx() As String
            Get
                If Me.IspdxNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.pdxColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.pdxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx1() As String
            Get
                If Me.Issdx1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx1Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype1() As String
            Get
                If Me.Issdxtype1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype1Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx2() As String
            Get
                If Me.Issdx2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx2Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype2() As String
            Get
                If Me.Issdxtype2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype2Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx3() As String
            Get
                If Me.Issdx3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx3Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype3() As String
            Get
                If Me.Issdxtype3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype3Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx4() As String
            Get
                If Me.Issdx4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx4Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype4() As String
            Get
                If Me.Issdxtype4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype4Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx5() As String
            Get
                If Me.Issdx5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx5Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype5() As String
            Get
                If Me.Issdxtype5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype5Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx6() As String
            Get
                If Me.Issdx6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx6Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype6() As String
            Get
                If Me.Issdxtype6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype6Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx7() As String
            Get
                If Me.Issdx7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx7Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype7() As String
            Get
                If Me.Issdxtype7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype7Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx8() As String
            Get
                If Me.Issdx8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx8Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype8() As String
            Get
                If Me.Issdxtype8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype8Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx9() As String
            Get
                If Me.Issdx9Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx9Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype9() As String
            Get
                If Me.Issdxtype9Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype9Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx10() As String
            Get
                If Me.Issdx10Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx10Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype10() As String
            Get
                If Me.Issdxtype10Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype10Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx11() As String
            Get
                If Me.Issdx11Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx11Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype11() As String
            Get
                If Me.Issdxtype11Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype11Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype11Column) = value
            End Set
        End Property
        
    End Class
    
End Class
