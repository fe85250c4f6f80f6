Option Strict Off
Option Explicit On

Partial Public Class OPDFormattedTextDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OPDFormattedTextRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property percutaneo() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.percutaneoColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'percutaneo' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.percutaneoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property cryptochrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.cryptochrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cryptochrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.cryptochrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property balloonchr() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.balloonchrColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'balloonchr' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.balloonchrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property bloodvesse() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.bloodvesseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bloodvesse' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.bloodvesseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice1() As String
            Get
                If Me.Ischoice1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice1Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru1' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco1' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice2() As String
            Get
                If Me.Ischoice2Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice2Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru2' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco2' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice3() As String
            Get
                If Me.Ischoice3Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice3Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru3' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco3' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice4() As String
            Get
                If Me.Ischoice4Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice4Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru4' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco4' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice5() As String
            Get
                If Me.Ischoice5Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice5Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru5' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco5' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice6() As String
            Get
                If Me.Ischoice6Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice6Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru6' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco6' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice7() As String
            Get
                If Me.Ischoice7Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice7Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru7' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco7() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco7Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco7' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco7Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice8() As String
            Get
                If Me.Ischoice8Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice8Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru8' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco8() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco8Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco8' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco8Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice9() As String
            Get
                If Me.Ischoice9Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice9Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru9' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco9() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco9Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco9' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property choice10() As String
            Get
                If Me.Ischoice10Null Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.choice10Column),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.choice10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ninstru10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.ninstru10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ninstru10' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.ninstru10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instruco10() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instruco10Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instruco10' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instruco10Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property instru1inc() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.instru1incColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'instru1inc' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.instru1incColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property otherdesc() As String
            Get
                If Me.IsotherdescNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.otherdescColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.otherdescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property otherchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.otherchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'otherchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.otherchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property totalchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.totalchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'totalchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.totalchrgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emercost() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.emercostColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'emercost' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.emercostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emertype() As String
            Get
                If Me.IsemertypeNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.emertypeColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.emertypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emertreat() As String
            Get
                If Me.IsemertreatNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.emertreatColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.emertreatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property emercause() As String
            Get
                If Me.IsemercauseNull Then
                    Return "(Empty)"
                Else
                    Return CType(Me(Me.tableOPDFormattedText.emercauseColumn),String)
                End If
            End Get
            Set
                Me(Me.tableOPDFormattedText.emercauseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property transchrg() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableOPDFormattedText.transchrgColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transchrg' in table 'OPDFormattedText' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOPDFormattedText.transchrgColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
