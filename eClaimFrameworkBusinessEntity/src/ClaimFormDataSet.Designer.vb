Partial Public Class M12DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class M_12_REGISTERDATADataTable
        Inherits Global.System.Data.TypedTableBase(Of M_12_REGISTERDATARow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnHN As Global.System.Data.DataColumn
        
        Private columnAN As Global.System.Data.DataColumn
        
        Private columnSEQ As Global.System.Data.DataColumn
        
        Private columnDATEADM As Global.System.Data.DataColumn
        
        Private columnTIMEADM As Global.System.Data.DataColumn
        
        Private columnDATEDSC As Global.System.Data.DataColumn
        
        Private columnTIMEDSC As Global.System.Data.DataColumn
        
        Private columnPERSON_TYPE As Global.System.Data.DataColumn
        
        Private columnPID As Global.System.Data.DataColumn
        
        Private columnTITLE As Global.System.Data.DataColumn
        
        Private columnFNAME As Global.System.Data.DataColumn
        
        Private columnLNAME As Global.System.Data.DataColumn
        
        Private columnNAMEPAT As Global.System.Data.DataColumn
        
        Private columnDOB As Global.System.Data.DataColumn
        
        Private columnSEX As Global.System.Data.DataColumn
        
        Private columnWEIGHT As Global.System.Data.DataColumn
        
        Private columnMARRY_STATUS As Global.System.Data.DataColumn
        
        Private columnNATIONS As Global.System.Data.DataColumn
        
        Private columnOCCUPA As Global.System.Data.DataColumn
        
        Private columnHMAIN As Global.System.Data.DataColumn
        
        Private columnREFER_STATUS As Global.System.Data.DataColumn
        
        Private columnHMAIN_REFER_IN As Global.System.Data.DataColumn
        
        Private columnHMAIN_REFER_OUT As Global.System.Data.DataColumn
        
        Private columnDISCHS As Global.System.Data.DataColumn
        
        Private columnDISCHT As Global.System.Data.DataColumn
        
        Private columnSTATUS As Global.System.Data.DataColumn
        
        Private columnINSCL As Global.System.Data.DataColumn
        
        Private columnUUC As Global.System.Data.DataColumn
        
        Private columnIDTYPE As Global.System.Data.DataColumn
        
        Private columnGOVCODE As Global.System.Data.DataColumn
        
        Private columnGOVNAME As Global.System.Data.DataColumn
        
        Private columnDOCNO As Global.System.Data.DataColumn
        
        Private columnOWNRIGHTPID As Global.System.Data.DataColumn
        
        Private columnOWNNAME As Global.System.Data.DataColumn
        
        Private columnPERMITNO As Global.System.Data.DataColumn
        
        Private columnSUBINSCL As Global.System.Data.DataColumn
        
        Private columnRELATE_INSCL As Global.System.Data.DataColumn
        
        Private columnHTYPE As Global.System.Data.DataColumn
        
        Private columnSVCTYPE As Global.System.Data.DataColumn
        
        Private columnIMPORTKEY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TITLEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTITLE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NAMEPATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEPAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DOBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SEXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property WEIGHTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWEIGHT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MARRY_STATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMARRY_STATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NATIONSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNATIONS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OCCUPAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCCUPA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HMAINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHMAIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property REFER_STATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnREFER_STATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HMAIN_REFER_INColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHMAIN_REFER_IN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HMAIN_REFER_OUTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHMAIN_REFER_OUT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DISCHSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISCHS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DISCHTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDISCHT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property STATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property INSCLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnINSCL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property UUCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUUC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDTYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GOVCODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGOVCODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property GOVNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGOVNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DOCNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOCNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OWNRIGHTPIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOWNRIGHTPID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OWNNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOWNNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PERMITNOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPERMITNO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SUBINSCLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUBINSCL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RELATE_INSCLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRELATE_INSCL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property HTYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SVCTYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSVCTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IMPORTKEYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIMPORTKEY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As M_12_REGISTERDATARow
            Get
                Return CType(Me.Rows(index),M_12_REGISTERDATARow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_REGISTERDATARowChanging As M_12_REGISTERDATARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_REGISTERDATARowChanged As M_12_REGISTERDATARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_REGISTERDATARowDeleting As M_12_REGISTERDATARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event M_12_REGISTERDATARowDeleted As M_12_REGISTERDATARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddM_12_REGISTERDATARow(ByVal row As M_12_REGISTERDATARow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddM_12_REGISTERDATARow( _
                    ByVal HN As String,  _
                    ByVal AN As String,  _
                    ByVal SEQ As String,  _
                    ByVal DATEADM As String,  _
                    ByVal TIMEADM As String,  _
                    ByVal DATEDSC As String,  _
                    ByVal TIMEDSC As String,  _
                    ByVal PERSON_TYPE As String,  _
                    ByVal PID As String,  _
                    ByVal TITLE As String,  _
                    ByVal FNAME As String,  _
                    ByVal LNAME As String,  _
                    ByVal NAMEPAT As String,  _
                    ByVal DOB As String,  _
                    ByVal SEX As String,  _
                    ByVal WEIGHT As String,  _
                    ByVal MARRY_STATUS As String,  _
                    ByVal NATIONS As String,  _
                    ByVal OCCUPA As String,  _
                    ByVal HMAIN As String,  _
                    ByVal REFER_STATUS As String,  _
                    ByVal HMAIN_REFER_IN As String,  _
                    ByVal HMAIN_REFER_OUT As String,  _
                    ByVal DISCHS As String,  _
                    ByVal DISCHT As String,  _
                    ByVal STATUS As String,  _
                    ByVal INSCL As String,  _
                    ByVal UUC As String,  _
                    ByVal IDTYPE As String,  _
                    ByVal GOVCODE As String,  _
                    ByVal GOVNAME As String,  _
                    ByVal DOCNO As String,  _
                    ByVal OWNRIGHTPID As String,  _
                    ByVal OWNNAME As String,  _
                    ByVal PERMITNO As String,  _
                    ByVal SUBINSCL As String,  _
                    ByVal RELATE_INSCL As String,  _
                    ByVal HTYPE As String,  _
                    ByVal SVCTYPE As String,  _
                    ByVal IMPORTKEY As String) As M_12_REGISTERDATARow
            Dim rowM_12_REGISTERDATARow As M_12_REGISTERDATARow = CType(Me.NewRow,M_12_REGISTERDATARow)
            Dim columnValuesArray() As Object = New Object() {Nothing, HN, AN, SEQ, DATEADM, TIMEADM, DATEDSC, TIMEDSC, PERSON_TYPE, PID, TITLE, FNAME, LNAME, NAMEPAT, DOB, SEX, WEIGHT, MARRY_STATUS, NATIONS, OCCUPA, HMAIN, REFER_STATUS, HMAIN_REFER_IN, HMAIN_REFER_OUT, DISCHS, DISCHT, STATUS, INSCL, UUC, IDTYPE, GOVCODE, GOVNAME, DOCNO, OWNRIGHTPID, OWNNAME, PERMITNO, SUBINSCL, RELATE_INSCL, HTYPE, SVCTYPE, IMPORTKEY}
            rowM_12_REGISTERDATARow.ItemArray = columnValuesArray
            Me.Rows.Add(rowM_12_REGISTERDATARow)
            Return rowM_12_REGISTERDATARow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByIDHNDATEADM(ByVal ID As Integer, ByVal HN As String, ByVal DATEADM As String) As M_12_REGISTERDATARow
            Return CType(Me.Rows.Find(New Object() {ID, HN, DATEADM}),M_12_REGISTERDATARow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As M_12_REGISTERDATADataTable = CType(MyBase.Clone,M_12_REGISTERDATADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New M_12_REGISTERDATADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnHN = MyBase.Columns("HN")
            Me.columnAN = MyBase.Columns("AN")
            Me.columnSEQ = MyBase.Columns("SEQ")
            Me.columnDATEADM = MyBase.Columns("DATEADM")
            Me.columnTIMEADM = MyBase.Columns("TIMEADM")
            Me.columnDATEDSC = MyBase.Columns("DATEDSC")
            Me.columnTIMEDSC = MyBase.Columns("TIMEDSC")
            Me.columnPERSON_TYPE = MyBase.Columns("PERSON_TYPE")
            Me.columnPID = MyBase.Columns("PID")
            Me.columnTITLE = MyBase.Columns("TITLE")
            Me.columnFNAME = MyBase.Columns("FNAME")
            Me.columnLNAME = MyBase.Columns("LNAME")
            Me.columnNAMEPAT = MyBase.Columns("NAMEPAT")
            Me.columnDOB = MyBase.Columns("DOB")
            Me.columnSEX = MyBase.Columns("SEX")
            Me.columnWEIGHT = MyBase.Columns("WEIGHT")
            Me.columnMARRY_STATUS = MyBase.Columns("MARRY_STATUS")
            Me.columnNATIONS = MyBase.Columns("NATIONS")
            Me.columnOCCUPA = MyBase.Columns("OCCUPA")
            Me.columnHMAIN = MyBase.Columns("HMAIN")
            Me.columnREFER_STATUS = MyBase.Columns("REFER_STATUS")
            Me.columnHMAIN_REFER_IN = MyBase.Columns("HMAIN_REFER_IN")
            Me.columnHMAIN_REFER_OUT = MyBase.Columns("HMAIN_REFER_OUT")
            Me.columnDISCHS = MyBase.Columns("DISCHS")
            Me.columnDISCHT = MyBase.Columns("DISCHT")
            Me.columnSTATUS = MyBase.Columns("STATUS")
            Me.columnINSCL = MyBase.Columns("INSCL")
            Me.columnUUC = MyBase.Columns("UUC")
            Me.columnIDTYPE = MyBase.Columns("IDTYPE")
            Me.columnGOVCODE = MyBase.Columns("GOVCODE")
            Me.columnGOVNAME = MyBase.Columns("GOVNAME")
            Me.columnDOCNO = MyBase.Columns("DOCNO")
            Me.columnOWNRIGHTPID = MyBase.Columns("OWNRIGHTPID")
            Me.columnOWNNAME = MyBase.Columns("OWNNAME")
            Me.columnPERMITNO = MyBase.Columns("PERMITNO")
            Me.columnSUBINSCL = MyBase.Columns("SUBINSCL")
            Me.columnRELATE_INSCL = MyBase.Columns("RELATE_INSCL")
            Me.columnHTYPE = MyBase.Columns("HTYPE")
            Me.columnSVCTYPE = MyBase.Columns("SVCTYPE")
            Me.columnIMPORTKEY = MyBase.Columns("IMPORTKEY")
        End Sub
        
    End Class
    
End Class
