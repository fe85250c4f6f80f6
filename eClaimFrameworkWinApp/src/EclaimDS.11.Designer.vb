Partial Public Class EclaimDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_DIAGNOSISRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSDX1_NAMENull()
            Me(Me.tableM_DIAGNOSIS.SDX1_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDRDXNull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.DRDXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDRDXNull()
            Me(Me.tableM_DIAGNOSIS.DRDXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDATEINNull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.DATEINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDATEINNull()
            Me(Me.tableM_DIAGNOSIS.DATEINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIMEINNull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.TIMEINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIMEINNull()
            Me(Me.tableM_DIAGNOSIS.TIMEINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEQNull() As Boolean
            Return Me.IsNull(Me.tableM_DIAGNOSIS.SEQColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEQNull()
            Me(Me.tableM_DIAGNOSIS.SEQColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M_PROCEDURESRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_PROCEDURES As M_PROCEDURESDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_PROCEDURES = CType(Me.Table,M_PROCEDURESDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_PROCEDURES.ECLAIM_NOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECLAIM_NO' in table 'M_PROCEDURES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_PROCEDURES.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_PROCEDURES.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_PROCEDURES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_PROCEDURES.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _CLASS() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_PROCEDURES.CLASSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CLASS' in table 'M_PROCEDURES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_PROCEDURES.CLASSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SUBCLASS() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_PROCEDURES.SUBCLASSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUBCLASS' in table 'M_PROCEDURES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_PROCEDURES.SUBCLASSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PROC1() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_PROCEDURES.PROC1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PROC1' in table 'M_PROCEDURES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_PROCEDURES.PROC1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PROC1_NAMES() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_PROCEDURES.PROC1_NAMESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PROC1_NAMES' in table 'M_PROCEDURES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_PROCEDURES.PROC1_NAMESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DRPROC() As String
            Get
                If Me.IsDRPROCNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_PROCEDURES.DRPROCColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_PROCEDURES.DRPROCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DATEIN() As String
            Get
                If Me.IsDATEINNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_PROCEDURES.DATEINColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_PROCEDURES.DATEINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TIMEIN() As String
            Get
                If Me.IsTIMEINNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_PROCEDURES.TIMEINColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_PROCEDURES.TIMEINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEQ() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_PROCEDURES.SEQColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEQ' in table 'M_PROCEDURES' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_PROCEDURES.SEQColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsECLAIM_NONull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.ECLAIM_NOColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetECLAIM_NONull()
            Me(Me.tableM_PROCEDURES.ECLAIM_NOColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_PROCEDURES.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_CLASSNull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.CLASSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_CLASSNull()
            Me(Me.tableM_PROCEDURES.CLASSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSUBCLASSNull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.SUBCLASSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSUBCLASSNull()
            Me(Me.tableM_PROCEDURES.SUBCLASSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPROC1Null() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.PROC1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPROC1Null()
            Me(Me.tableM_PROCEDURES.PROC1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPROC1_NAMESNull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.PROC1_NAMESColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPROC1_NAMESNull()
            Me(Me.tableM_PROCEDURES.PROC1_NAMESColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDRPROCNull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.DRPROCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDRPROCNull()
            Me(Me.tableM_PROCEDURES.DRPROCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDATEINNull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.DATEINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDATEINNull()
            Me(Me.tableM_PROCEDURES.DATEINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTIMEINNull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.TIMEINColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTIMEINNull()
            Me(Me.tableM_PROCEDURES.TIMEINColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEQNull() As Boolean
            Return Me.IsNull(Me.tableM_PROCEDURES.SEQColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEQNull()
            Me(Me.tableM_PROCEDURES.SEQColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M_HC_OPHEARTRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_HC_OPHEART As M_HC_OPHEARTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_HC_OPHEART = CType(Me.Table,M_HC_OPHEARTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Return CType(Me(Me.tableM_HC_OPHEART.ECLAIM_NOColumn),String)
            End Get
            Set
                Me(Me.tableM_HC_OPHEART.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_HC_OPHEART.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_HC_OPHEART' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_HC_OPHEART.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OPHEART_NAME() As String
            Get
                Return CType(Me(Me.tableM_HC_OPHEART.OPHEART_NAMEColumn),String)
            End Get
            Set
                Me(Me.tableM_HC_OPHEART.OPHEART_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_HC_OPHEART.COSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COST' in table 'M_HC_OPHEART' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_HC_OPHEART.COSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_OPHEART.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_HC_OPHEART.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_HC_OPHEART.COSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOSTNull()
            Me(Me.tableM_HC_OPHEART.COSTColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class M_HC_CABREASTRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_HC_CABREAST As M_HC_CABREASTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_HC_CABREAST = CType(Me.Table,M_HC_CABREASTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Return CType(Me(Me.tableM_HC_CABREAST.ECLAIM_NOColumn),String)
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.ECLAIM_NOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HCODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_HC_CABREAST.HCODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HCODE' in table 'M_HC_CABREAST' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.HCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CA_BREAST_NAME() As String
            Get
                Return CType(Me(Me.tableM_HC_CABREAST.CA_BREAST_NAMEColumn),String)
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.CA_BREAST_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UNIT_CABREAST() As String
            Get
                If Me.IsUNIT_CABREASTNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.UNIT_CABREASTColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.UNIT_CABREASTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property RATE_CABREAST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_HC_CABREAST.RATE_CABREASTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RATE_CABREAST' in table 'M_HC_CABREAST' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.RATE_CABREASTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property COST() As String
            Get
                Try 
                    Return CType(Me(Me.tableM_HC_CABREAST.COSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'COST' in table 'M_HC_CABREAST' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.COSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAPCODE() As String
            Get
                If Me.IsCAPCODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.CAPCODEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.CAPCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAGCODE() As String
            Get
                If Me.IsCAGCODENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.CAGCODEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.CAGCODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAPNAME() As String
            Get
                If Me.IsCAPNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.CAPNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.CAPNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAGNAME() As String
            Get
                If Me.IsCAGNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.CAGNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.CAGNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAFNAME() As String
            Get
                If Me.IsCAFNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.CAFNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.CAFNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UNITNAME() As String
            Get
                If Me.IsUNITNAMENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.UNITNAMEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.UNITNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PAYRATE() As String
            Get
                If Me.IsPAYRATENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.PAYRATEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.PAYRATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CA_TYPE() As String
            Get
                If Me.IsCA_TYPENull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.CA_TYPEColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.CA_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dose() As String
            Get
                If Me.IsDoseNull Then
                    Return String.Empty
                Else
                    Return CType(Me(Me.tableM_HC_CABREAST.DoseColumn),String)
                End If
            End Get
            Set
                Me(Me.tableM_HC_CABREAST.DoseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHCODENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.HCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHCODENull()
            Me(Me.tableM_HC_CABREAST.HCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUNIT_CABREASTNull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.UNIT_CABREASTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUNIT_CABREASTNull()
            Me(Me.tableM_HC_CABREAST.UNIT_CABREASTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRATE_CABREASTNull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.RATE_CABREASTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRATE_CABREASTNull()
            Me(Me.tableM_HC_CABREAST.RATE_CABREASTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCOSTNull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.COSTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCOSTNull()
            Me(Me.tableM_HC_CABREAST.COSTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAPCODENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.CAPCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAPCODENull()
            Me(Me.tableM_HC_CABREAST.CAPCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAGCODENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.CAGCODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAGCODENull()
            Me(Me.tableM_HC_CABREAST.CAGCODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAPNAMENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.CAPNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAPNAMENull()
            Me(Me.tableM_HC_CABREAST.CAPNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAGNAMENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.CAGNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAGNAMENull()
            Me(Me.tableM_HC_CABREAST.CAGNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAFNAMENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.CAFNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAFNAMENull()
            Me(Me.tableM_HC_CABREAST.CAFNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUNITNAMENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.UNITNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUNITNAMENull()
            Me(Me.tableM_HC_CABREAST.UNITNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPAYRATENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.PAYRATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPAYRATENull()
            Me(Me.tableM_HC_CABREAST.PAYRATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCA_TYPENull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.CA_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCA_TYPENull()
            Me(Me.tableM_HC_CABREAST.CA_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoseNull() As Boolean
            Return Me.IsNull(Me.tableM_HC_CABREAST.DoseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoseNull()
            Me(Me.tableM_HC_CABREAST.DoseColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class M_HCRow
        Inherits Global.System.Data.DataRow
        
        Private tableM_HC As M_HCDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableM_HC = CType(Me.Table,M_HCDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ECLAIM_NO() As String
            Get
                Return CType(Me(Me.tableM_HC.ECLAIM_NOColumn),String)
            End Get
            Set
                Me(Me.tableM_HC.ECLAIM_NOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
