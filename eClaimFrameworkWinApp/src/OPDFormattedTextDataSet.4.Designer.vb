Option Strict Off
Option Explicit On

Partial Public Class OPDFormattedTextDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OPDFormattedTextRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdx12() As String
            Get
                If Me.Issdx12Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdx12Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdx12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdxtype12() As String
            Get
                If Me.Issdxtype12Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.sdxtype12Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.sdxtype12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property drdx() As String
            Get
                If Me.IsdrdxNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.drdxColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.drdxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc1() As String
            Get
                If Me.Isproc1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc1Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc2() As String
            Get
                If Me.Isproc2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc2Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc3() As String
            Get
                If Me.Isproc3Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc3Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc4() As String
            Get
                If Me.Isproc4Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc4Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc5() As String
            Get
                If Me.Isproc5Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc5Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc6() As String
            Get
                If Me.Isproc6Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc6Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc7() As String
            Get
                If Me.Isproc7Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc7Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc8() As String
            Get
                If Me.Isproc8Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc8Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc9() As String
            Get
                If Me.Isproc9Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc9Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc10() As String
            Get
                If Me.Isproc10Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc10Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc11() As String
            Get
                If Me.Isproc11Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc11Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc11Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property proc12() As String
            Get
                If Me.Isproc12Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.proc12Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.proc12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property drop_p() As String
            Get
                If Me.Isdrop_pNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.drop_pColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.drop_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property dischs() As String
            Get
                If Me.IsdischsNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.dischsColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.dischsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property discht() As String
            Get
                If Me.IsdischtNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.dischtColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.dischtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property refer_out() As String
            Get
                If Me.Isrefer_outNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.refer_outColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.refer_outColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property refertype2() As String
            Get
                If Me.Isrefertype2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.refertype2Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.refertype2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property labchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.labchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'labchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.labchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property xraychrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.xraychrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'xraychrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.xraychrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property diagchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.diagchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'diagchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.diagchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property operchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.operchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'operchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.operchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property anaesthchr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.anaesthchrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'anaesthchr' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.anaesthchrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property organchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.organchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'organchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.organchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chemochrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.chemochrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chemochrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.chemochrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property radiochrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.radiochrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'radiochrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.radiochrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property drugchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.drugchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'drugchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.drugchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property rehabchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.rehabchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rehabchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.rehabchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property therapychr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.therapychrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'therapychr' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.therapychrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property icuchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.icuchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'icuchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.icuchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property roomchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.roomchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'roomchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.roomchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property icuvisit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.icuvisitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'icuvisit' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.icuvisitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property roomvisit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.roomvisitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'roomvisit' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.roomvisitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hemovisit() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hemovisitColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hemovisit' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hemovisitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hemocost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hemocostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hemocost' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hemocostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property peritovisi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.peritovisiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'peritovisi' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.peritovisiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property peritocost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.peritocostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'peritocost' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.peritocostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property hemochrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.hemochrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hemochrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.hemochrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property chemo_chrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.chemo_chrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chemo_chrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.chemo_chrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property opheartchr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.opheartchrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'opheartchr' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.opheartchrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property craniocont() As String
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.craniocontColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'craniocont' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.craniocontColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property craniochrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.craniochrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'craniochrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.craniochrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bypasschrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.bypasschrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bypasschrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.bypasschrgColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
