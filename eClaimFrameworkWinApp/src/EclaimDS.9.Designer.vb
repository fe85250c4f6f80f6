Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_SERVICEITEMRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_SERVICEITEM As M_SERVICEITEMDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEV19() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEV19Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEV19' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEV19Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEVPPCOM() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SEVPPCOMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEVPPCOM' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SEVPPCOMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHARGE_RF() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.CHARGE_RFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHARGE_RF' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.CHARGE_RFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHARGE_OHTER() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.CHARGE_OHTERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHARGE_OHTER' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.CHARGE_OHTERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SUMSALL_1() As String
            Get
                If Me.IsSUMSALL_1Null Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_SERVICEITEM.SUMSALL_1Column),String)
                End If
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SUMSALL_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHARGE_SELF() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.CHARGE_SELFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHARGE_SELF' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.CHARGE_SELFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHARGE_RULE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.CHARGE_RULEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHARGE_RULE' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.CHARGE_RULEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SUMSALL_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEITEM.SUMSALL_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUMSALL_2' in table 'M_SERVICEITEM' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEITEM.SUMSALL_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_SERVICEITEM.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV01Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV01Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV01Null()
            Me(Me.tableM_SERVICEITEM.SEV01Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV02Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV02Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV02Null()
            Me(Me.tableM_SERVICEITEM.SEV02Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV03Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV03Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV03Null()
            Me(Me.tableM_SERVICEITEM.SEV03Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV04Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV04Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV04Null()
            Me(Me.tableM_SERVICEITEM.SEV04Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV05Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV05Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV05Null()
            Me(Me.tableM_SERVICEITEM.SEV05Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV06Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV06Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV06Null()
            Me(Me.tableM_SERVICEITEM.SEV06Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV07Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV07Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV07Null()
            Me(Me.tableM_SERVICEITEM.SEV07Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV08Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV08Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV08Null()
            Me(Me.tableM_SERVICEITEM.SEV08Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV09Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV09Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV09Null()
            Me(Me.tableM_SERVICEITEM.SEV09Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV10Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV10Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV10Null()
            Me(Me.tableM_SERVICEITEM.SEV10Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV11Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV11Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV11Null()
            Me(Me.tableM_SERVICEITEM.SEV11Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV12Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV12Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV12Null()
            Me(Me.tableM_SERVICEITEM.SEV12Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV13Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV13Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV13Null()
            Me(Me.tableM_SERVICEITEM.SEV13Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV14Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV14Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV14Null()
            Me(Me.tableM_SERVICEITEM.SEV14Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV15Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV15Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV15Null()
            Me(Me.tableM_SERVICEITEM.SEV15Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV16Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV16Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV16Null()
            Me(Me.tableM_SERVICEITEM.SEV16Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV17Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV17Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV17Null()
            Me(Me.tableM_SERVICEITEM.SEV17Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV18Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV18Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV18Null()
            Me(Me.tableM_SERVICEITEM.SEV18Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEV19Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEV19Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEV19Null()
            Me(Me.tableM_SERVICEITEM.SEV19Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEVPPCOMNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SEVPPCOMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEVPPCOMNull()
            Me(Me.tableM_SERVICEITEM.SEVPPCOMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHARGE_RFNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.CHARGE_RFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHARGE_RFNull()
            Me(Me.tableM_SERVICEITEM.CHARGE_RFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHARGE_OHTERNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.CHARGE_OHTERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHARGE_OHTERNull()
            Me(Me.tableM_SERVICEITEM.CHARGE_OHTERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSUMSALL_1Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SUMSALL_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSUMSALL_1Null()
            Me(Me.tableM_SERVICEITEM.SUMSALL_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHARGE_SELFNull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.CHARGE_SELFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHARGE_SELFNull()
            Me(Me.tableM_SERVICEITEM.CHARGE_SELFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHARGE_RULENull() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.CHARGE_RULEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHARGE_RULENull()
            Me(Me.tableM_SERVICEITEM.CHARGE_RULEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSUMSALL_2Null() As Boolean
            Return Me.IsNull(Me.tableM_SERVICEITEM.SUMSALL_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSUMSALL_2Null()
            Me(Me.tableM_SERVICEITEM.SUMSALL_2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class M_SERVICEOTHERRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_SERVICEOTHER As M_SERVICEOTHERDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_SERVICEOTHER = CType(Me.Table,M_SERVICEOTHERDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.ECLAIM_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECLAIM_NO' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CODE' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UNIT() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.UNITColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UNIT' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.UNITColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property QTY() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.QTYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'QTY' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.QTYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_SERVICEOTHER.COSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COST' in table 'M_SERVICEOTHER' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_SERVICEOTHER.COSTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
