Option Strict Off
Option Explicit On

Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_SPECIALDIAGRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_SPECIALDIAG As M_SPECIALDIAGDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIAGGROUP() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.DIAGGROUPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIAGGROUP' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.DIAGGROUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CODE' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIAGNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.DIAGNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DIAGNAME' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.DIAGNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UNIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.UNITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UNIT' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.COSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COST' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.COSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RATECOST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.RATECOSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RATECOST' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.RATECOSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTPAY1() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.TOTPAY1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTPAY1' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.TOTPAY1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DTOTPAY1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.DTOTPAY1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DTOTPAY1' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.DTOTPAY1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTCOPAY() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.TOTCOPAYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTCOPAY' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.TOTCOPAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CHOICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SPECIALDIAG.CHOICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHOICE' in table 'M_SPECIALDIAG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SPECIALDIAG.CHOICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsECLAIM_NONull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.ECLAIM_NOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetECLAIM_NONull()
            Me(Me.tableM_SPECIALDIAG.ECLAIM_NOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_SPECIALDIAG.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIAGGROUPNull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.DIAGGROUPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIAGGROUPNull()
            Me(Me.tableM_SPECIALDIAG.DIAGGROUPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCODENull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCODENull()
            Me(Me.tableM_SPECIALDIAG.CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDIAGNAMENull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.DIAGNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDIAGNAMENull()
            Me(Me.tableM_SPECIALDIAG.DIAGNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsUNITNull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.UNITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetUNITNull()
            Me(Me.tableM_SPECIALDIAG.UNITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsQTYNull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetQTYNull()
            Me(Me.tableM_SPECIALDIAG.QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.COSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCOSTNull()
            Me(Me.tableM_SPECIALDIAG.COSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRATECOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.RATECOSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRATECOSTNull()
            Me(Me.tableM_SPECIALDIAG.RATECOSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTOTPAY1Null() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.TOTPAY1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTOTPAY1Null()
            Me(Me.tableM_SPECIALDIAG.TOTPAY1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDTOTPAY1Null() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.DTOTPAY1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDTOTPAY1Null()
            Me(Me.tableM_SPECIALDIAG.DTOTPAY1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTOTCOPAYNull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.TOTCOPAYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTOTCOPAYNull()
            Me(Me.tableM_SPECIALDIAG.TOTCOPAYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCHOICENull() As Boolean
            Return Me.IsNull(Me.tableM_SPECIALDIAG.CHOICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCHOICENull()
            Me(Me.tableM_SPECIALDIAG.CHOICEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class M_DRUGRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_DRUG As M_DRUGDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_DRUG = CType(Me.Table,M_DRUGDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECLAIM_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DRUG.ECLAIM_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECLAIM_NO' in table 'M_DRUG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DRUG.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DRUG.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_DRUG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DRUG.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIDSTD() As String
            Get
                If Me.IsDIDSTDNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.DIDSTDColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.DIDSTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DIDNAME() As String
            Get
                If Me.IsDIDNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.DIDNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.DIDNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property REGNO() As String
            Get
                If Me.IsREGNONull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.REGNOColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.REGNOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DOSAGEFORM() As String
            Get
                If Me.IsDOSAGEFORMNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.DOSAGEFORMColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.DOSAGEFORMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COMPANYNAME() As String
            Get
                If Me.IsCOMPANYNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.COMPANYNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.COMPANYNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property STRENGTH() As String
            Get
                If Me.IsSTRENGTHNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.STRENGTHColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.STRENGTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UNIT() As String
            Get
                If Me.IsUNITNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.UNITColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property QTY() As String
            Get
                If Me.IsQTYNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.QTYColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property COST() As String
            Get
                If Me.IsCOSTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.COSTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.COSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DCOST() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM_DRUG.DCOSTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DCOST' in table 'M_DRUG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DRUG.DCOSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RATECOST() As String
            Get
                If Me.IsRATECOSTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.RATECOSTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.RATECOSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTPAY1() As String
            Get
                If Me.IsTOTPAY1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.TOTPAY1Column),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.TOTPAY1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TOTCOPAY() As String
            Get
                If Me.IsTOTCOPAYNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.TOTCOPAYColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.TOTCOPAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GRPCODE() As String
            Get
                If Me.IsGRPCODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.GRPCODEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.GRPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property GRPNAME() As String
            Get
                If Me.IsGRPNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.GRPNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.GRPNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CATEGORY() As String
            Get
                If Me.IsCATEGORYNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.CATEGORYColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.CATEGORYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CATENAME() As String
            Get
                If Me.IsCATENAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_DRUG.CATENAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_DRUG.CATENAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DTOTPAY1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableM_DRUG.DTOTPAY1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DTOTPAY1' in table 'M_DRUG' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DRUG.DTOTPAY1Column) = value
            End Set
        End Property
        
    End Class
    
End Class
