Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_SERVICEOTHERRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RATECOST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.RATECOSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RATECOST' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.RATECOSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTPAY1() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.TOTPAY1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTPAY1' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.TOTPAY1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTCOPAY() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.TOTCOPAYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTCOPAY' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.TOTCOPAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECLAIM_NONull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.ECLAIM_NOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECLAIM_NONull()
            Me(Me.tableM_SERVICEOTHER.ECLAIM_NOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_SERVICEOTHER.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCODENull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCODENull()
            Me(Me.tableM_SERVICEOTHER.CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUNITNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.UNITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUNITNull()
            Me(Me.tableM_SERVICEOTHER.UNITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQTYNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQTYNull()
            Me(Me.tableM_SERVICEOTHER.QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.COSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOSTNull()
            Me(Me.tableM_SERVICEOTHER.COSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRATECOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.RATECOSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRATECOSTNull()
            Me(Me.tableM_SERVICEOTHER.RATECOSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTPAY1Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.TOTPAY1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTPAY1Null()
            Me(Me.tableM_SERVICEOTHER.TOTPAY1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTCOPAYNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEOTHER.TOTCOPAYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTCOPAYNull()
            Me(Me.tableM_SERVICEOTHER.TOTCOPAYColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class M_INSTRUMENTRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_INSTRUMENT As M_INSTRUMENTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_INSTRUMENT = CType(Me.Table,M_INSTRUMENTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.ECLAIM_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECLAIM_NO' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CODE' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UNIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.UNITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UNIT' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.COSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COST' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.COSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RATECOST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.RATECOSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RATECOST' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.RATECOSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTPAY1() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.TOTPAY1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTPAY1' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.TOTPAY1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTCOPAY() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.TOTCOPAYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTCOPAY' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.TOTCOPAYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHOICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_INSTRUMENT.CHOICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHOICE' in table 'M_INSTRUMENT' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.CHOICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NAME() As String
            Get
                If Me.IsNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_INSTRUMENT.NAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USE_STATUS() As String
            Get
                If Me.IsUSE_STATUSNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_INSTRUMENT.USE_STATUSColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.USE_STATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USE_STATUS_NAME() As String
            Get
                If Me.IsUSE_STATUS_NAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_INSTRUMENT.USE_STATUS_NAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_INSTRUMENT.USE_STATUS_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECLAIM_NONull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.ECLAIM_NOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECLAIM_NONull()
            Me(Me.tableM_INSTRUMENT.ECLAIM_NOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_INSTRUMENT.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCODENull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCODENull()
            Me(Me.tableM_INSTRUMENT.CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUNITNull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.UNITColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUNITNull()
            Me(Me.tableM_INSTRUMENT.UNITColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQTYNull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.QTYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQTYNull()
            Me(Me.tableM_INSTRUMENT.QTYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.COSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOSTNull()
            Me(Me.tableM_INSTRUMENT.COSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRATECOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.RATECOSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRATECOSTNull()
            Me(Me.tableM_INSTRUMENT.RATECOSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTPAY1Null() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.TOTPAY1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTPAY1Null()
            Me(Me.tableM_INSTRUMENT.TOTPAY1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTCOPAYNull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.TOTCOPAYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTCOPAYNull()
            Me(Me.tableM_INSTRUMENT.TOTCOPAYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHOICENull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.CHOICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHOICENull()
            Me(Me.tableM_INSTRUMENT.CHOICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNAMENull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNAMENull()
            Me(Me.tableM_INSTRUMENT.NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSE_STATUSNull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.USE_STATUSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSE_STATUSNull()
            Me(Me.tableM_INSTRUMENT.USE_STATUSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSE_STATUS_NAMENull() As Boolean
            Return Me.IsNull(Me.tableM_INSTRUMENT.USE_STATUS_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSE_STATUS_NAMENull()
            Me(Me.tableM_INSTRUMENT.USE_STATUS_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class M_DIAGNOSISRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_DIAGNOSIS As M_DIAGNOSISDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_DIAGNOSIS = CType(Me.Table,M_DIAGNOSISDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.ECLAIM_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECLAIM_NO' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _CLASS() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.CLASSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLASS' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.CLASSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SUBCLASS() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.SUBCLASSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUBCLASS' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.SUBCLASSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SDX1() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.SDX1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDX1' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.SDX1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SDX1_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.SDX1_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SDX1_NAME' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.SDX1_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DRDX() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.DRDXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DRDX' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.DRDXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DATEIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.DATEINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DATEIN' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.DATEINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIMEIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.TIMEINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TIMEIN' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.TIMEINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEQ() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_DIAGNOSIS.SEQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEQ' in table 'M_DIAGNOSIS' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_DIAGNOSIS.SEQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECLAIM_NONull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.ECLAIM_NOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECLAIM_NONull()
            Me(Me.tableM_DIAGNOSIS.ECLAIM_NOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_DIAGNOSIS.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_CLASSNull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.CLASSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_CLASSNull()
            Me(Me.tableM_DIAGNOSIS.CLASSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSUBCLASSNull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.SUBCLASSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSUBCLASSNull()
            Me(Me.tableM_DIAGNOSIS.SUBCLASSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSDX1Null() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.SDX1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSDX1Null()
            Me(Me.tableM_DIAGNOSIS.SDX1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSDX1_NAMENull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.SDX1_NAMEColumn)
        End Function
        
    End Class
    
End Class
