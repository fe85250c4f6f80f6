Partial Public Class OPDFormattedTextDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OPDFormattedTextDataTable
        Inherits Global.System.Data.TypedTableBase(Of OPDFormattedTextRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property aenotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaenotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sendColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsend
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property car_actColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncar_act
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property distantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndistant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property dobColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndob
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property weightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property special1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnspecial1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property projcodeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprojcode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property timeadmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntimeadm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ppColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpp
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property cmvtypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncmvtype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property special2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnspecial2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property transchrg2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntranschrg2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property transchrg3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntranschrg3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mmtdvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmmtdvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mmtdcostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmmtdcost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hbotvisitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhbotvisit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property hbotcostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhbotcost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property form_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnform_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property run_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrun_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property year_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyear_no
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property set_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnset_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property running_noColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrunning_no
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As OPDFormattedTextRow
            Get
                Return CType(Me.Rows(index),OPDFormattedTextRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowChanging As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowChanged As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowDeleting As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event OPDFormattedTextRowDeleted As OPDFormattedTextRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddOPDFormattedTextRow(ByVal row As OPDFormattedTextRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddOPDFormattedTextRow( _
                    ByVal claimno As String,  _
                    ByVal hospmain As String,  _
                    ByVal hcode As String,  _
                    ByVal hcode_acc As String,  _
                    ByVal cid As String,  _
                    ByVal datein As Date,  _
                    ByVal dateexp As Date,  _
                    ByVal inscl As String,  _
                    ByVal refer_in As String,  _
                    ByVal refertype1 As String,  _
                    ByVal titles As String,  _
                    ByVal name As String,  _
                    ByVal person_id As String,  _
                    ByVal age As Decimal,  _
                    ByVal sex As String,  _
                    ByVal occupa As String,  _
                    ByVal hn As String,  _
                    ByVal los As Decimal,  _
                    ByVal dateadm As Date,  _
                    ByVal datedsc As Date,  _
                    ByVal warddsc As String,  _
                    ByVal pdx As String,  _
                    ByVal sdx1 As String,  _
                    ByVal sdxtype1 As String,  _
                    ByVal sdx2 As String,  _
                    ByVal sdxtype2 As String,  _
                    ByVal sdx3 As String,  _
                    ByVal sdxtype3 As String,  _
                    ByVal sdx4 As String,  _
                    ByVal sdxtype4 As String,  _
                    ByVal sdx5 As String,  _
                    ByVal sdxtype5 As String,  _
                    ByVal sdx6 As String,  _
                    ByVal sdxtype6 As String,  _
                    ByVal sdx7 As String,  _
                    ByVal sdxtype7 As String,  _
                    ByVal sdx8 As String,  _
                    ByVal sdxtype8 As String,  _
                    ByVal sdx9 As String,  _
                    ByVal sdxtype9 As String,  _
                    ByVal sdx10 As String,  _
                    ByVal sdxtype10 As String,  _
                    ByVal sdx11 As String,  _
                    ByVal sdxtype11 As String,  _
                    ByVal sdx12 As String,  _
                    ByVal sdxtype12 As String,  _
                    ByVal drdx As String,  _
                    ByVal proc1 As String,  _
                    ByVal proc2 As String,  _
                    ByVal proc3 As String,  _
                    ByVal proc4 As String,  _
                    ByVal proc5 As String,  _
                    ByVal proc6 As String,  _
                    ByVal proc7 As String,  _
                    ByVal proc8 As String,  _
                    ByVal proc9 As String,  _
                    ByVal proc10 As String,  _
                    ByVal proc11 As String,  _
                    ByVal proc12 As String,  _
                    ByVal drop_p As String,  _
                    ByVal dischs As String,  _
                    ByVal discht As String,  _
                    ByVal refer_out As String,  _
                    ByVal refertype2 As String,  _
                    ByVal labchrg As Decimal,  _
                    ByVal xraychrg As Decimal,  _
                    ByVal diagchrg As Decimal,  _
                    ByVal operchrg As Decimal,  _
                    ByVal anaesthchr As Decimal,  _
                    ByVal organchrg As Decimal,  _
                    ByVal chemochrg As Decimal,  _
                    ByVal radiochrg As Decimal,  _
                    ByVal drugchrg As Decimal,  _
                    ByVal rehabchrg As Decimal,  _
                    ByVal therapychr As Decimal,  _
                    ByVal icuchrg As Decimal,  _
                    ByVal roomchrg As Decimal,  _
                    ByVal icuvisit As Decimal,  _
                    ByVal roomvisit As Decimal,  _
                    ByVal hemovisit As Decimal,  _
                    ByVal hemocost As Decimal,  _
                    ByVal peritovisi As Decimal,  _
                    ByVal peritocost As Decimal,  _
                    ByVal hemochrg As Decimal,  _
                    ByVal chemo_chrg As Decimal,  _
                    ByVal opheartchr As Decimal,  _
                    ByVal craniocont As String,  _
                    ByVal craniochrg As Decimal,  _
                    ByVal bypasschrg As Decimal,  _
                    ByVal percutaneo As Decimal,  _
                    ByVal cryptochrg As Decimal,  _
                    ByVal balloonchr As Decimal,  _
                    ByVal bloodvesse As Decimal,  _
                    ByVal choice1 As String,  _
                    ByVal ninstru1 As Decimal,  _
                    ByVal instruco1 As Decimal,  _
                    ByVal choice2 As String,  _
                    ByVal ninstru2 As Decimal,  _
                    ByVal instruco2 As Decimal,  _
                    ByVal choice3 As String,  _
                    ByVal ninstru3 As Decimal,  _
                    ByVal instruco3 As Decimal,  _
                    ByVal choice4 As String,  _
                    ByVal ninstru4 As Decimal,  _
                    ByVal instruco4 As Decimal,  _
                    ByVal choice5 As String,  _
                    ByVal ninstru5 As Decimal,  _
                    ByVal instruco5 As Decimal,  _
                    ByVal choice6 As String,  _
                    ByVal ninstru6 As Decimal,  _
                    ByVal instruco6 As Decimal,  _
                    ByVal choice7 As String,  _
                    ByVal ninstru7 As Decimal,  _
                    ByVal instruco7 As Decimal,  _
                    ByVal choice8 As String,  _
                    ByVal ninstru8 As Decimal,  _
                    ByVal instruco8 As Decimal,  _
                    ByVal choice9 As String,  _
                    ByVal ninstru9 As Decimal,  _
                    ByVal instruco9 As Decimal,  _
                    ByVal choice10 As String,  _
                    ByVal ninstru10 As Decimal,  _
                    ByVal instruco10 As Decimal,  _
                    ByVal instru1inc As Decimal,  _
                    ByVal otherdesc As String,  _
                    ByVal otherchrg As Decimal,  _
                    ByVal totalchrg As Decimal,  _
                    ByVal emercost As Decimal,  _
                    ByVal emertype As String,  _
                    ByVal emertreat As String,  _
                    ByVal emercause As String,  _
                    ByVal transchrg As Decimal,  _
                    ByVal claimcode As String,  _
                    ByVal hosp_prov As String,  _
                    ByVal notes As String,  _
                    ByVal surename As String,  _
                    ByVal referincau As String,  _
                    ByVal referoutca As String,  _
                    ByVal aenotes As String,  _
                    ByVal send As Decimal,  _
                    ByVal car_act As Decimal,  _
                    ByVal distant As Decimal,  _
                    ByVal dob As Date,  _
                    ByVal weight As Decimal,  _
                    ByVal special1 As Decimal,  _
                    ByVal projcode As String,  _
                    ByVal timeadm As String,  _
                    ByVal pp As String,  _
                    ByVal cmvtype As Decimal,  _
                    ByVal special2 As Decimal,  _
                    ByVal transchrg2 As Decimal,  _
                    ByVal transchrg3 As Decimal,  _
                    ByVal mmtdvisit As Decimal,  _
                    ByVal mmtdcost As Decimal,  _
                    ByVal hbotvisit As Decimal,  _
                    ByVal hbotcost As Decimal,  _
                    ByVal form_code As String,  _
                    ByVal run_no As Decimal,  _
                    ByVal year_no As Decimal,  _
                    ByVal set_type As String,  _
                    ByVal running_no As Decimal) As OPDFormattedTextRow
            Dim rowOPDFormattedTextRow As OPDFormattedTextRow = CType(Me.NewRow,OPDFormattedTextRow)
            Dim columnValuesArray() As Object = New Object() {claimno, hospmain, hcode, hcode_acc, cid, datein, dateexp, inscl, refer_in, refertype1, titles, name, person_id, age, sex, occupa, hn, los, dateadm, datedsc, warddsc, pdx, sdx1, sdxtype1, sdx2, sdxtype2, sdx3, sdxtype3, sdx4, sdxtype4, sdx5, sdxtype5, sdx6, sdxtype6, sdx7, sdxtype7, sdx8, sdxtype8, sdx9, sdxtype9, sdx10, sdxtype10, sdx11, sdxtype11, sdx12, sdxtype12, drdx, proc1, proc2, proc3, proc4, proc5, proc6, proc7, proc8, proc9, proc10, proc11, proc12, drop_p, dischs, discht, refer_out, refertype2, labchrg, xraychrg, diagchrg, operchrg, anaesthchr, organchrg, chemochrg, radiochrg, drugchrg, rehabchrg, therapychr, icuchrg, roomchrg, icuvisit, roomvisit, hemovisit, hemocost, peritovisi, peritocost, hemochrg, chemo_chrg, opheartchr, craniocont, craniochrg, bypasschrg, percutaneo, cryptochrg, balloonchr, bloodvesse, choice1, ninstru1, instruco1, choice2, ninstru2, instruco2, choice3, ninstru3, instruco3, choice4, ninstru4, instruco4, choice5, ninstru5, instruco5, choice6, ninstru6, instruco6, choice7, ninstru7, instruco7, choice8, ninstru8, instruco8, choice9, ninstru9, instruco9, choice10, ninstru10, instruco10, instru1inc, otherdesc, otherchrg, totalchrg, emercost, emertype, emertreat, emercause, transchrg, claimcode, hosp_prov, notes, surename, referincau, referoutca, aenotes, send, car_act, distant, dob, weight, special1, projcode, timeadm, pp, cmvtype, special2, transchrg2, transchrg3, mmtdvisit, mmtdcost, hbotvisit, hbotcost, form_code, run_no, year_no, set_type, running_no}
            rowOPDFormattedTextRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOPDFormattedTextRow)
            Return rowOPDFormattedTextRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OPDFormattedTextDataTable = CType(MyBase.Clone,OPDFormattedTextDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OPDFormattedTextDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnclaimno = MyBase.Columns("claimno")
            Me.columnhospmain = MyBase.Columns("hospmain")
            Me.columnhcode = MyBase.Columns("hcode")
            Me.columnhcode_acc = MyBase.Columns("hcode_acc")
            Me.columncid = MyBase.Columns("cid")
            Me.columndatein = MyBase.Columns("datein")
            Me.columndateexp = MyBase.Columns("dateexp")
            Me.columninscl = MyBase.Columns("inscl")
            Me.columnrefer_in = MyBase.Columns("refer_in")
            Me.columnrefertype1 = MyBase.Columns("refertype1")
            Me.columntitles = MyBase.Columns("titles")
            Me.columnname = MyBase.Columns("name")
            Me.columnperson_id = MyBase.Columns("person_id")
            Me.columnage = MyBase.Columns("age")
            Me.columnsex = MyBase.Columns("sex")
            Me.columnoccupa = MyBase.Columns("occupa")
            Me.columnhn = MyBase.Columns("hn")
            Me.columnlos = MyBase.Columns("los")
            Me.columndateadm = MyBase.Columns("dateadm")
            Me.columndatedsc = MyBase.Columns("datedsc")
            Me.columnwarddsc = MyBase.Columns("warddsc")
            Me.columnpdx = MyBase.Columns("pdx")
            Me.columnsdx1 = MyBase.Columns("sdx1")
            Me.columnsdxtype1 = MyBase.Columns("sdxtype1")
            Me.columnsdx2 = MyBase.Columns("sdx2")
            Me.columnsdxtype2 = MyBase.Columns("sdxtype2")
            Me.columnsdx3 = MyBase.Columns("sdx3")
            Me.columnsdxtype3 = MyBase.Columns("sdxtype3")
            Me.columnsdx4 = MyBase.Columns("sdx4")
            Me.columnsdxtype4 = MyBase.Columns("sdxtype4")
            Me.columnsdx5 = MyBase.Columns("sdx5")
            Me.columnsdxtype5 = MyBase.Columns("sdxtype5")
            Me.columnsdx6 = MyBase.Columns("sdx6")
            Me.columnsdxtype6 = MyBase.Columns("sdxtype6")
            Me.columnsdx7 = MyBase.Columns("sdx7")
            Me.columnsdxtype7 = MyBase.Columns("sdxtype7")
            Me.columnsdx8 = MyBase.Columns("sdx8")
            Me.columnsdxtype8 = MyBase.Columns("sdxtype8")
            Me.columnsdx9 = MyBase.Columns("sdx9")
            Me.columnsdxtype9 = MyBase.Columns("sdxtype9")
            Me.columnsdx10 = MyBase.Columns("sdx10")
            Me.columnsdxtype10 = MyBase.Columns("sdxtype10")
            Me.columnsdx11 = MyBase.Columns("sdx11")
            Me.columnsdxtype11 = MyBase.Columns("sdxtype11")
            Me.columnsdx12 = MyBase.Columns("sdx12")
            Me.columnsdxtype12 = MyBase.Columns("sdxtype12")
            Me.columndrdx = MyBase.Columns("drdx")
            Me.columnproc1 = MyBase.Columns("proc1")
            Me.columnproc2 = MyBase.Columns("proc2")
            Me.columnproc3 = MyBase.Columns("proc3")
            Me.columnproc4 = MyBase.Columns("proc4")
            Me.columnproc5 = MyBase.Columns("proc5")
            Me.columnproc6 = MyBase.Columns("proc6")
            Me.columnproc7 = MyBase.Columns("proc7")
            Me.columnproc8 = MyBase.Columns("proc8")
            Me.columnproc9 = MyBase.Columns("proc9")
            Me.columnproc10 = MyBase.Columns("proc10")
            Me.columnproc11 = MyBase.Columns("proc11")
            Me.columnproc12 = MyBase.Columns("proc12")
            Me.columndrop_p = MyBase.Columns("drop_p")
            Me.columndischs = MyBase.Columns("dischs")
            Me.columndischt = MyBase.Columns("discht")
            Me.columnrefer_out = MyBase.Columns("refer_out")
            Me.columnrefertype2 = MyBase.Columns("refertype2")
            Me.columnlabchrg = MyBase.Columns("labchrg")
            Me.columnxraychrg = MyBase.Columns("xraychrg")
            Me.columndiagchrg = MyBase.Columns("diagchrg")
            Me.columnoperchrg = MyBase.Columns("operchrg")
            Me.columnanaesthchr = MyBase.Columns("anaesthchr")
            Me.columnorganchrg = MyBase.Columns("organchrg")
            Me.columnchemochrg = MyBase.Columns("chemochrg")
            Me.columnradiochrg = MyBase.Columns("radiochrg")
            Me.columndrugchrg = MyBase.Columns("drugchrg")
            Me.columnrehabchrg = MyBase.Columns("rehabchrg")
            Me.columntherapychr = MyBase.Columns("therapychr")
            Me.columnicuchrg = MyBase.Columns("icuchrg")
            Me.columnroomchrg = MyBase.Columns("roomchrg")
            Me.columnicuvisit = MyBase.Columns("icuvisit")
            Me.columnroomvisit = MyBase.Columns("roomvisit")
            Me.columnhemovisit = MyBase.Columns("hemovisit")
            Me.columnhemocost = MyBase.Columns("hemocost")
            Me.columnperitovisi = MyBase.Columns("peritovisi")
            Me.columnperitocost = MyBase.Columns("peritocost")
            Me.columnhemochrg = MyBase.Columns("hemochrg")
            Me.columnchemo_chrg = MyBase.Columns("chemo_chrg")
            Me.columnopheartchr = MyBase.Columns("opheartchr")
            Me.columncraniocont = MyBase.Columns("craniocont")
            Me.columncraniochrg = MyBase.Columns("craniochrg")
            Me.columnbypasschrg = MyBase.Columns("bypasschrg")
            Me.columnpercutaneo = MyBase.Columns("percutaneo")
            Me.columncryptochrg = MyBase.Columns("cryptochrg")
            Me.columnballoonchr = MyBase.Columns("balloonchr")
            Me.columnbloodvesse = MyBase.Columns("bloodvesse")
            Me.columnchoice1 = MyBase.Columns("choice1")
            Me.columnninstru1 = MyBase.Columns("ninstru1")
            Me.columninstruco1 = MyBase.Columns("instruco1")
            Me.columnchoice2 = MyBase.Columns("choice2")
            Me.columnninstru2 = MyBase.Columns("ninstru2")
            Me.columninstruco2 = MyBase.Columns("instruco2")
            Me.columnchoice3 = MyBase.Columns("choice3")
            Me.columnninstru3 = MyBase.Columns("ninstru3")
            Me.columninstruco3 = MyBase.Columns("instruco3")
            Me.columnchoice4 = MyBase.Columns("choice4")
            Me.columnninstru4 = MyBase.Columns("ninstru4")
            Me.columninstruco4 = MyBase.Columns("instruco4")
            Me.columnchoice5 = MyBase.Columns("choice5")
            Me.columnninstru5 = MyBase.Columns("ninstru5")
            Me.columninstruco5 = MyBase.Columns("instruco5")
            Me.columnchoice6 = MyBase.Columns("choice6")
            Me.columnninstru6 = MyBase.Columns("ninstru6")
            Me.columninstruco6 = MyBase.Columns("instruco6")
            Me.columnchoice7 = MyBase.Columns("choice7")
            Me.columnninstru7 = MyBase.Columns("ninstru7")
            Me.columninstruco7 = MyBase.Columns("instruco7")
            Me.columnchoice8 = MyBase.Columns("choice8")
            Me.columnninstru8 = MyBase.Columns("ninstru8")
            Me.columninstruco8 = MyBase.Columns("instruco8")
            Me.columnchoice9 = MyBase.Columns("choice9")
            Me.columnninstru9 = MyBase.Columns("ninstru9")
            Me.columninstruco9 = MyBase.Columns("instruco9")
            Me.columnchoice10 = MyBase.Columns("choice10")
            Me.columnninstru10 = MyBase.Columns("ninstru10")
            Me.columninstruco10 = MyBase.Columns("instruco10")
            Me.columninstru1inc = MyBase.Columns("instru1inc")
            Me.columnotherdesc = MyBase.Columns("otherdesc")
            Me.columnotherchrg = MyBase.Columns("otherchrg")
            Me.columntotalchrg = MyBase.Columns("totalchrg")
            Me.columnemercost = MyBase.Columns("emercost")
            Me.columnemertype = MyBase.Columns("emertype")
            Me.columnemertreat = MyBase.Columns("emertreat")
            Me.columnemercause = MyBase.Columns("emercause")
            Me.columntranschrg = MyBase.Columns("transchrg")
            Me.columnclaimcode = MyBase.Columns("claimcode")
            Me.columnhosp_prov = MyBase.Columns("hosp_prov")
            Me.columnnotes = MyBase.Columns("notes")
            Me.columnsurename = MyBase.Columns("surename")
            Me.columnreferincau = MyBase.Columns("referincau")
            Me.columnreferoutca = MyBase.Columns("referoutca")
            Me.columnaenotes = MyBase.Columns("aenotes")
            Me.columnsend = MyBase.Columns("send")
            Me.columncar_act = MyBase.Columns("car_act")
            Me.columndistant = MyBase.Columns("distant")
            Me.columndob = MyBase.Columns("dob")
            Me.columnweight = MyBase.Columns("weight")
            Me.columnspecial1 = MyBase.Columns("special1")
            Me.columnprojcode = MyBase.Columns("projcode")
            Me.columntimeadm = MyBase.Columns("timeadm")
            Me.columnpp = MyBase.Columns("pp")
            Me.columncmvtype = MyBase.Columns("cmvtype")
            Me.columnspecial2 = MyBase.Columns("special2")
            Me.columntranschrg2 = MyBase.Columns("transchrg2")
            Me.columntranschrg3 = MyBase.Columns("transchrg3")
            Me.columnmmtdvisit = MyBase.Columns("mmtdvisit")
            Me.columnmmtdcost = MyBase.Columns("mmtdcost")
            Me.columnhbotvisit = MyBase.Columns("hbotvisit")
            Me.columnhbotcost = MyBase.Columns("hbotcost")
            Me.columnform_code = MyBase.Columns("form_code")
            Me.columnrun_no = MyBase.Columns("run_no")
            Me.columnyear_no = MyBase.Columns("year_no")
            Me.columnset_type = MyBase.Columns("set_type")
            Me.columnrunning_no = MyBase.Columns("running_no")
        End Sub
        
    End Class
    
End Class
