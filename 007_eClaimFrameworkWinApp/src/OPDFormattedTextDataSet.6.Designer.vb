Partial Public Class OPDFormattedTextDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OPDFormattedTextRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property claimcode() As String
            Get
                If Me.IsclaimcodeNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.claimcodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.claimcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hosp_prov() As String
            Get
                If Me.Ishosp_provNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.hosp_provColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.hosp_provColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property notes() As String
            Get
                If Me.IsnotesNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.notesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.notesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property surename() As String
            Get
                If Me.IssurenameNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.surenameColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.surenameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property referincau() As String
            Get
                If Me.IsreferincauNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.referincauColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.referincauColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property referoutca() As String
            Get
                If Me.IsreferoutcaNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.referoutcaColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.referoutcaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property aenotes() As String
            Get
                If Me.IsaenotesNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.aenotesColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.aenotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property send() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.sendColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'send' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.sendColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property car_act() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.car_actColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'car_act' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.car_actColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property distant() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.distantColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'distant' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.distantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dob() As Date
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.dobColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dob' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.dobColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property weight() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.weightColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'weight' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.weightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property special1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.special1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'special1' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.special1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property projcode() As String
            Get
                If Me.IsprojcodeNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.projcodeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.projcodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property timeadm() As String
            Get
                If Me.IstimeadmNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.timeadmColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.timeadmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property pp() As String
            Get
                If Me.IsppNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.ppColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.ppColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cmvtype() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.cmvtypeColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cmvtype' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.cmvtypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property special2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.special2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'special2' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.special2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property transchrg2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.transchrg2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transchrg2' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.transchrg2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property transchrg3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.transchrg3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transchrg3' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.transchrg3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mmtdvisit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.mmtdvisitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mmtdvisit' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.mmtdvisitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property mmtdcost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.mmtdcostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mmtdcost' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.mmtdcostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hbotvisit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hbotvisitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hbotvisit' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hbotvisitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hbotcost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hbotcostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hbotcost' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hbotcostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property form_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.form_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'form_code' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.form_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property run_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.run_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'run_no' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.run_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property year_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.year_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'year_no' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.year_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property set_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.set_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'set_type' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.set_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property running_no() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.running_noColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'running_no' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.running_noColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsclaimnoNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.claimnoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetclaimnoNull()
            Me(Me.tableOPDFormattedText.claimnoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshospmainNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.hospmainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethospmainNull()
            Me(Me.tableOPDFormattedText.hospmainColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IshcodeNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.hcodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SethcodeNull()
            Me(Me.tableOPDFormattedText.hcodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ishcode_accNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.hcode_accColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Sethcode_accNull()
            Me(Me.tableOPDFormattedText.hcode_accColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscidNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.cidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcidNull()
            Me(Me.tableOPDFormattedText.cidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdateinNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.dateinColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdateinNull()
            Me(Me.tableOPDFormattedText.dateinColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdateexpNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.dateexpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdateexpNull()
            Me(Me.tableOPDFormattedText.dateexpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsinsclNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.insclColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetinsclNull()
            Me(Me.tableOPDFormattedText.insclColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrefer_inNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.refer_inColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrefer_inNull()
            Me(Me.tableOPDFormattedText.refer_inColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrefertype1Null() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.refertype1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrefertype1Null()
            Me(Me.tableOPDFormattedText.refertype1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstitlesNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.titlesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettitlesNull()
            Me(Me.tableOPDFormattedText.titlesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnameNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnameNull()
            Me(Me.tableOPDFormattedText.nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isperson_idNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.person_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setperson_idNull()
            Me(Me.tableOPDFormattedText.person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsageNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.ageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetageNull()
            Me(Me.tableOPDFormattedText.ageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssexNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.sexColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsexNull()
            Me(Me.tableOPDFormattedText.sexColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsoccupaNull() As Boolean
            Return Me.IsNull(Me.tableOPDFormattedText.occupaColumn)
        End Function
        
    End Class
    
End Class
