Partial Class frmRegis_OPD
    Inherits PatientForm

    'Layout of the outpatient claim form: the controls declared in the frmRegis_OPD designer pieces and the
    'PatientForm controls, on the tabs the code switches to with F1-F8 (TabControl1.SelectedIndex 0-7).
    'PatientForm's constructor runs its own InitializeComponent first and creates its controls; this one places them.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item1", "ผู้ป่วยนอก")
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item2", "ค้นหาข้อมูลผู้ป่วยนอก")
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item12", "ค้นหาจาก 16 แฟ้ม")
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item12R", "ค้นหาจาก 16 แฟ้ม (Refer)")
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item18", "ค้นหาจาก 18 แฟ้ม")
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup("Group1", "ค้นหาข้อมูล")
        Dim Label_txtHN As System.Windows.Forms.Label
        Dim Label_cboIdType As System.Windows.Forms.Label
        Dim Label_txtID_Card As System.Windows.Forms.Label
        Dim Label_txtOtherCard As System.Windows.Forms.Label
        Dim Label_cboTitle_Name As System.Windows.Forms.Label
        Dim Label_txtFname As System.Windows.Forms.Label
        Dim Label_txtLname As System.Windows.Forms.Label
        Dim Label_txtSex As System.Windows.Forms.Label
        Dim Label_dateBirth As System.Windows.Forms.Label
        Dim Label_txtYear As System.Windows.Forms.Label
        Dim Label_txtMonth As System.Windows.Forms.Label
        Dim Label_cboStatus As System.Windows.Forms.Label
        Dim Label_cboNation As System.Windows.Forms.Label
        Dim Label_cboOccupa As System.Windows.Forms.Label
        Dim Label_txtKgm As System.Windows.Forms.Label
        Dim Label_cboMainInscl As System.Windows.Forms.Label
        Dim Label_cboInscl As System.Windows.Forms.Label
        Dim Label_cboProjects As System.Windows.Forms.Label
        Dim Label_txtDocno As System.Windows.Forms.Label
        Dim Label_cboHtype As System.Windows.Forms.Label
        Dim Label_txtPid2 As System.Windows.Forms.Label
        Dim Label_txtOwnName As System.Windows.Forms.Label
        Dim Label_cboRelateInscl As System.Windows.Forms.Label
        Dim Label_dateAdmit As System.Windows.Forms.Label
        Dim Label_txtTimeAdmit As System.Windows.Forms.Label
        Dim Label_cboAE As System.Windows.Forms.Label
        Dim Label_txtClaimCode As System.Windows.Forms.Label
        Dim Label_txtReferCode As System.Windows.Forms.Label
        Dim Label_txtHmainRef As System.Windows.Forms.Label
        Dim Label_txtHmainRece As System.Windows.Forms.Label
        Dim Label_cboAppealType As System.Windows.Forms.Label
        Dim Label_txtHC01_1 As System.Windows.Forms.Label
        Dim Label_txtCost_HC02 As System.Windows.Forms.Label
        Dim Label_txtCost_HC03 As System.Windows.Forms.Label
        Dim Label_txtCost_HC06 As System.Windows.Forms.Label
        Dim Label_txtCost_HC05 As System.Windows.Forms.Label
        Dim Label_txtHC07_1 As System.Windows.Forms.Label
        Dim Label_cboOpenHeart As System.Windows.Forms.Label
        Dim Label_txtCost_OpenHeart As System.Windows.Forms.Label
        Dim Label_txtSUMS_HC As System.Windows.Forms.Label
        Dim Label_cboCaGroup As System.Windows.Forms.Label
        Dim Label_txtCaFormula As System.Windows.Forms.Label
        Dim Label_txtCAFNAME As System.Windows.Forms.Label
        Dim Label_txtCaGroup As System.Windows.Forms.Label
        Dim Label_txtCagName As System.Windows.Forms.Label
        Dim Label_txtCaProtocol As System.Windows.Forms.Label
        Dim Label_txtCapName As System.Windows.Forms.Label
        Dim Label_cboCaDose As System.Windows.Forms.Label
        Dim Label_txtSTRENGTH As System.Windows.Forms.Label
        Dim Label_txtSTRENGTH_UNIT As System.Windows.Forms.Label
        Dim Label_txtTOTDOSE As System.Windows.Forms.Label
        Dim Label_txtCaQty As System.Windows.Forms.Label
        Dim Label_txtCA_Unit As System.Windows.Forms.Label
        Dim Label_txtCACost As System.Windows.Forms.Label
        Dim Label_txtCaRateCost As System.Windows.Forms.Label
        Dim Label_txtCARCode As System.Windows.Forms.Label
        Dim Label_txtCARName As System.Windows.Forms.Label
        Dim Label_txtCar_Unit As System.Windows.Forms.Label
        Dim Label_txtCar_Cost As System.Windows.Forms.Label
        Dim Label_txtRadAmount As System.Windows.Forms.Label
        Dim Label_txtRadCost As System.Windows.Forms.Label
        Dim Label_txtSumCa As System.Windows.Forms.Label
        Dim Label_txtSumRadio As System.Windows.Forms.Label
        Dim Label_txtSumCaOther As System.Windows.Forms.Label
        Dim Label_txtSumCaRadio As System.Windows.Forms.Label
        Dim Label_cboLeukemiaType As System.Windows.Forms.Label
        Dim Label_cboLeukemiaProtocol As System.Windows.Forms.Label
        Dim Label_txtLLCycle As System.Windows.Forms.Label
        Dim Label_txtLLPrice As System.Windows.Forms.Label
        Dim Label_cboPPP As System.Windows.Forms.Label
        Dim Label_cboPPPDetail As System.Windows.Forms.Label
        Dim Label_txtNums_PP As System.Windows.Forms.Label
        Dim Label_txtCost_PP As System.Windows.Forms.Label
        Dim Label_DateChildDob As System.Windows.Forms.Label
        Dim Label_DateGnant As System.Windows.Forms.Label
        Dim Label_txt_numANC As System.Windows.Forms.Label
        Dim Label_txt_ageANC As System.Windows.Forms.Label
        Dim Label_txtcheckstatus As System.Windows.Forms.Label
        Dim Label_DateLMP As System.Windows.Forms.Label
        Dim Label_txtTotal_PPCom As System.Windows.Forms.Label
        Dim Label_txtCost_SEV01 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV02 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV03 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV04 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV05 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV06 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV07 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV08 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV09 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV10 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV11 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV12 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV13 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV14 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV15 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV16 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV17 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV18 As System.Windows.Forms.Label
        Dim Label_txtCost_SEV19 As System.Windows.Forms.Label
        Dim Label_txtCost_PPCom As System.Windows.Forms.Label
        Dim Label_txtCost_SUMSALL As System.Windows.Forms.Label
        Dim Label_txtCost_HC As System.Windows.Forms.Label
        Dim Label_txtCost_CHARGE_RULE As System.Windows.Forms.Label
        Dim Label_txtCost_CHARGE_SELF As System.Windows.Forms.Label
        Dim Label_txtCost_SEV01orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV02orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV03orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV04orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV05orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV06orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV07orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV08orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV09orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV10orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV11orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV12orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV13orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV14orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV15orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV16orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV17orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV18orf As System.Windows.Forms.Label
        Dim Label_txtCost_SEV19orf As System.Windows.Forms.Label
        Dim Label_txtCost_PPComorf As System.Windows.Forms.Label
        Dim Label_txtCost_SUMSALLorf As System.Windows.Forms.Label
        Dim Label_txtCost_HCorf As System.Windows.Forms.Label
        Dim Label_txtCost_CHARGE_RULEorf As System.Windows.Forms.Label
        Dim Label_txtCost_CHARGE_SELForf As System.Windows.Forms.Label
        Me.EclaimDS = New _eClaim.Framework.BusinessEntity.EclaimDS()
        Me.GRITEMNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ITEMNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHILD_DOB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNITDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateGnant = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.numgnant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.agegnant = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CHECKSTATUS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTPAY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.txt_numANC = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txt_ageANC = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtcheckstatus = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.rdStatus2 = New System.Windows.Forms.RadioButton()
        Me.rdStatus1 = New System.Windows.Forms.RadioButton()
        Me.Label207 = New System.Windows.Forms.Label()
        Me.Label208 = New System.Windows.Forms.Label()
        Me.CATOTPAY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STRENGTH = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STRENGTH_UNIT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTDOSE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTDOSE_UNIT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtSTRENGTH = New System.Windows.Forms.TextBox()
        Me.txtSTRENGTH_UNIT = New System.Windows.Forms.TextBox()
        Me.txtTOTDOSE = New System.Windows.Forms.TextBox()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.ExplorerBar1 = New Janus.Windows.ExplorerBar.ExplorerBar()
        Me.PanelOPD = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelHmain = New System.Windows.Forms.Panel()
        Me.txtReferCode = New System.Windows.Forms.TextBox()
        Me.chkRefer = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_8 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_7 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_6 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_5 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_4 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_3 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_2 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_1 = New Janus.Windows.EditControls.UICheckBox()
        Me.PanelData = New System.Windows.Forms.Panel()
        Me.dateBirth = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.cboOccupa = New System.Windows.Forms.ComboBox()
        Me.PanelType = New System.Windows.Forms.Panel()
        Me.txtClaimCode = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPageService = New System.Windows.Forms.TabPage()
        Me.lblHcodeName = New System.Windows.Forms.Label()
        Me.txtKgm = New System.Windows.Forms.TextBox()
        Me.PanelHC = New System.Windows.Forms.Panel()
        Me.cboOpenHeart = New System.Windows.Forms.ComboBox()
        Me.cboCMV = New System.Windows.Forms.ComboBox()
        Me.line1 = New System.Windows.Forms.Label()
        Me.txtCost_HC01 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHC01_4 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHC01_3 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHC01_2 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHC01_1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_OpenHeart = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HC05 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdCal_OpenHeart = New System.Windows.Forms.Button()
        Me.cmdDel_OpenHeart = New System.Windows.Forms.Button()
        Me.cmdAdd_OpenHeart = New System.Windows.Forms.Button()
        Me.lsvOPHeart = New System.Windows.Forms.ListView()
        Me.txtSUMS_HC = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelPPCOM = New System.Windows.Forms.Panel()
        Me.txtCost_PP = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtNums_PP = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdDel_PPP = New System.Windows.Forms.Button()
        Me.cmdAdd_PPP = New System.Windows.Forms.Button()
        Me.cboPPPDetail = New System.Windows.Forms.ComboBox()
        Me.cboPPP = New System.Windows.Forms.ComboBox()
        Me.PanelServiceCost3 = New System.Windows.Forms.Panel()
        Me.txtCost_CHARGE_RULE = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_PPCom = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cboAE = New System.Windows.Forms.ComboBox()
        Me.txtCost_CHARGE_SELF = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HC02 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HC03 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HC06 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelServiceCost1 = New System.Windows.Forms.Panel()
        Me.txtCost_SUMSALLU = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV19U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV18U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV17U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV16U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV15U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV14U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV13U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV12U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV11U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV10U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV09U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV08U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV07U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV06U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV05U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV02U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SUMSALL = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV01U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdFindOth = New System.Windows.Forms.Button()
        Me.txtCost_SEV19 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV17 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdFindInstrument = New System.Windows.Forms.Button()
        Me.txtCost_PPCom = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV18 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV05 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV06 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV15 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV16 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV14 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV13 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV12 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV11 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV10 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV09 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV08 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV07 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV02 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV01 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelServiceCost2 = New System.Windows.Forms.Panel()
        Me.txtCost_HCU = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HC = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCountCData = New System.Windows.Forms.Label()
        Me.lblCountNewData = New System.Windows.Forms.Label()
        Me.cmdDisplayValidationResult = New System.Windows.Forms.Button()
        Me.txtCost_HC07 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHC07_1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHC07_2 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.lblMTTMonth = New System.Windows.Forms.Label()
        Me.txtHC08_2 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHC08_1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HC08 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.lblHN = New System.Windows.Forms.Label()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.rdUUC2 = New System.Windows.Forms.RadioButton()
        Me.rdUUC1 = New System.Windows.Forms.RadioButton()
        Me.pnlLab = New System.Windows.Forms.Panel()
        Me.DateLMP = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.flpLab = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DateChildDob = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.btnPPEdit = New System.Windows.Forms.Button()
        Me.btnPPUpdate = New System.Windows.Forms.Button()
        Me.TabPageF5 = New System.Windows.Forms.TabPage()
        Me.pnlTabCA = New System.Windows.Forms.Panel()
        Me.txtSumRadio = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtSumCa = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtSumCaRadio = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.panelCA4 = New System.Windows.Forms.Panel()
        Me.btnRadEdit = New System.Windows.Forms.Button()
        Me.btnRadDel = New System.Windows.Forms.Button()
        Me.btnRadAdd = New System.Windows.Forms.Button()
        Me.txtRadCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtRadAmount = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCARName = New System.Windows.Forms.TextBox()
        Me.txtCARCode = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cboCaGroup = New System.Windows.Forms.ComboBox()
        Me.panelCA2 = New System.Windows.Forms.Panel()
        Me.txtCapName = New System.Windows.Forms.TextBox()
        Me.txtCaProtocol = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCagName = New System.Windows.Forms.TextBox()
        Me.txtCaGroup = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.btnCaEdit = New System.Windows.Forms.Button()
        Me.txtCaRateCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCaQty = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.btnCASearch = New System.Windows.Forms.Button()
        Me.txtCAFNAME = New System.Windows.Forms.TextBox()
        Me.txtCaFormula = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.btnCaDel = New System.Windows.Forms.Button()
        Me.btnCaAdd = New System.Windows.Forms.Button()
        Me.dgvCaSearch = New System.Windows.Forms.DataGridView()
        Me.dgvRadioSearch = New System.Windows.Forms.DataGridView()
        Me.MHCCABREASTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.dgvRadioList = New System.Windows.Forms.DataGridView()
        Me.dgvCAlist = New System.Windows.Forms.DataGridView()
        Me.txtSumCaOther = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCar_Unit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCar_Cost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRadioCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumnPAYRATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panelCA1 = New System.Windows.Forms.Panel()
        Me.txtCACost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cboCaDose = New System.Windows.Forms.ComboBox()
        Me.txtCA_Unit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.panelLL = New System.Windows.Forms.Panel()
        Me.txtLLCycle = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cboLeukemiaProtocol = New System.Windows.Forms.ComboBox()
        Me.cboLeukemiaType = New System.Windows.Forms.ComboBox()
        Me.txtLLPrice = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.TabPageORFService = New System.Windows.Forms.TabPage()
        Me.PanelServiceCost2orf = New System.Windows.Forms.Panel()
        Me.txtCost_HCUorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HCorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SUMSALLorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SUMSALLUorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelServiceCost1orf = New System.Windows.Forms.Panel()
        Me.txtCost_SEV01orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.pnlSpdF8_2 = New System.Windows.Forms.Panel()
        Me.cmdFindSpdF8_2 = New System.Windows.Forms.Button()
        Me.cmdFindDrug01 = New System.Windows.Forms.Button()
        Me.pnlSpdF8_1 = New System.Windows.Forms.Panel()
        Me.cmdFindSpdF8_1 = New System.Windows.Forms.Button()
        Me.cmdFindorfSe7 = New System.Windows.Forms.Button()
        Me.txtCost_SEV10Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV10orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV19Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV18Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV17Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV16Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV15Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV14Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV13Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV12Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV11Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV09Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV08Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV07Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV06Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV05Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV04Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV03Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV02Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV01Uorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdOrfSeroth = New System.Windows.Forms.Button()
        Me.txtCost_SEV19orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV17orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdOrfInstrument = New System.Windows.Forms.Button()
        Me.cmdOrfFindIcu = New System.Windows.Forms.Button()
        Me.txtCost_PPComorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV18orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV03orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV04orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV05orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV06orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV15orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV16orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV14orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV13orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV12orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV11orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV09orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV08orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV07orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV02orf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelServiceCost3orf = New System.Windows.Forms.Panel()
        Me.txtCost_CHARGE_SELForf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_CHARGE_RULEorf = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelServiceCostorf = New System.Windows.Forms.Panel()
        Me.btnAttachOprefer = New System.Windows.Forms.Button()
        Me.lblAttachOprefer = New System.Windows.Forms.Label()
        Me.lblLabRemark = New System.Windows.Forms.Label()
        Me.GroupBoxSubHmain_2 = New System.Windows.Forms.GroupBox()
        Me.btnReCalculate = New System.Windows.Forms.Button()
        Me.btnReCalculateF7 = New System.Windows.Forms.Button()
        Me.PanelServiceCost = New System.Windows.Forms.Panel()
        Me.PanelF1 = New System.Windows.Forms.Panel()
        Me.ECLAIMNODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HCODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAGNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAPNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CA_BREAST_NAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAFNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumnDose = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumnUNITNAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RATECABREASTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNITCABREASTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAPCODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CAGCODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdFindMedsup = New System.Windows.Forms.Button()
        Me.GovBox1 = New _eClaim.Framework.WinApp.GovBox()
        Me.cmdFindIcu = New System.Windows.Forms.Button()
        Me.lblSelectedMaininscl = New System.Windows.Forms.Label()
        Me.pnlNewRightInfo = New System.Windows.Forms.Panel()
        Me.pnlSSS = New System.Windows.Forms.Panel()
        Me.cboHtype = New System.Windows.Forms.ComboBox()
        Me.panelOpHeart = New System.Windows.Forms.Panel()
        Me.lblCmv = New System.Windows.Forms.Label()
        Me.lblHosConfig = New System.Windows.Forms.Label()
        Me.lblHmain = New System.Windows.Forms.Label()
        Me.lblHC08 = New System.Windows.Forms.Label()
        Me.cmdSev15 = New System.Windows.Forms.Button()
        Me.cmdSev13 = New System.Windows.Forms.Button()
        Me.cmdSev12 = New System.Windows.Forms.Button()
        Me.cmdSev6 = New System.Windows.Forms.Button()
        Me.cmdSev7 = New System.Windows.Forms.Button()
        Me.cmdSev8 = New System.Windows.Forms.Button()
        Me.dgvPPCom = New System.Windows.Forms.DataGridView()
        Me.MPPCOMBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Label_txtHN = New System.Windows.Forms.Label()
        Label_cboIdType = New System.Windows.Forms.Label()
        Label_txtID_Card = New System.Windows.Forms.Label()
        Label_txtOtherCard = New System.Windows.Forms.Label()
        Label_cboTitle_Name = New System.Windows.Forms.Label()
        Label_txtFname = New System.Windows.Forms.Label()
        Label_txtLname = New System.Windows.Forms.Label()
        Label_txtSex = New System.Windows.Forms.Label()
        Label_dateBirth = New System.Windows.Forms.Label()
        Label_txtYear = New System.Windows.Forms.Label()
        Label_txtMonth = New System.Windows.Forms.Label()
        Label_cboStatus = New System.Windows.Forms.Label()
        Label_cboNation = New System.Windows.Forms.Label()
        Label_cboOccupa = New System.Windows.Forms.Label()
        Label_txtKgm = New System.Windows.Forms.Label()
        Label_cboMainInscl = New System.Windows.Forms.Label()
        Label_cboInscl = New System.Windows.Forms.Label()
        Label_cboProjects = New System.Windows.Forms.Label()
        Label_txtDocno = New System.Windows.Forms.Label()
        Label_cboHtype = New System.Windows.Forms.Label()
        Label_txtPid2 = New System.Windows.Forms.Label()
        Label_txtOwnName = New System.Windows.Forms.Label()
        Label_cboRelateInscl = New System.Windows.Forms.Label()
        Label_dateAdmit = New System.Windows.Forms.Label()
        Label_txtTimeAdmit = New System.Windows.Forms.Label()
        Label_cboAE = New System.Windows.Forms.Label()
        Label_txtClaimCode = New System.Windows.Forms.Label()
        Label_txtReferCode = New System.Windows.Forms.Label()
        Label_txtHmainRef = New System.Windows.Forms.Label()
        Label_txtHmainRece = New System.Windows.Forms.Label()
        Label_cboAppealType = New System.Windows.Forms.Label()
        Label_txtHC01_1 = New System.Windows.Forms.Label()
        Label_txtCost_HC02 = New System.Windows.Forms.Label()
        Label_txtCost_HC03 = New System.Windows.Forms.Label()
        Label_txtCost_HC06 = New System.Windows.Forms.Label()
        Label_txtCost_HC05 = New System.Windows.Forms.Label()
        Label_txtHC07_1 = New System.Windows.Forms.Label()
        Label_cboOpenHeart = New System.Windows.Forms.Label()
        Label_txtCost_OpenHeart = New System.Windows.Forms.Label()
        Label_txtSUMS_HC = New System.Windows.Forms.Label()
        Label_cboCaGroup = New System.Windows.Forms.Label()
        Label_txtCaFormula = New System.Windows.Forms.Label()
        Label_txtCAFNAME = New System.Windows.Forms.Label()
        Label_txtCaGroup = New System.Windows.Forms.Label()
        Label_txtCagName = New System.Windows.Forms.Label()
        Label_txtCaProtocol = New System.Windows.Forms.Label()
        Label_txtCapName = New System.Windows.Forms.Label()
        Label_cboCaDose = New System.Windows.Forms.Label()
        Label_txtSTRENGTH = New System.Windows.Forms.Label()
        Label_txtSTRENGTH_UNIT = New System.Windows.Forms.Label()
        Label_txtTOTDOSE = New System.Windows.Forms.Label()
        Label_txtCaQty = New System.Windows.Forms.Label()
        Label_txtCA_Unit = New System.Windows.Forms.Label()
        Label_txtCACost = New System.Windows.Forms.Label()
        Label_txtCaRateCost = New System.Windows.Forms.Label()
        Label_txtCARCode = New System.Windows.Forms.Label()
        Label_txtCARName = New System.Windows.Forms.Label()
        Label_txtCar_Unit = New System.Windows.Forms.Label()
        Label_txtCar_Cost = New System.Windows.Forms.Label()
        Label_txtRadAmount = New System.Windows.Forms.Label()
        Label_txtRadCost = New System.Windows.Forms.Label()
        Label_txtSumCa = New System.Windows.Forms.Label()
        Label_txtSumRadio = New System.Windows.Forms.Label()
        Label_txtSumCaOther = New System.Windows.Forms.Label()
        Label_txtSumCaRadio = New System.Windows.Forms.Label()
        Label_cboLeukemiaType = New System.Windows.Forms.Label()
        Label_cboLeukemiaProtocol = New System.Windows.Forms.Label()
        Label_txtLLCycle = New System.Windows.Forms.Label()
        Label_txtLLPrice = New System.Windows.Forms.Label()
        Label_cboPPP = New System.Windows.Forms.Label()
        Label_cboPPPDetail = New System.Windows.Forms.Label()
        Label_txtNums_PP = New System.Windows.Forms.Label()
        Label_txtCost_PP = New System.Windows.Forms.Label()
        Label_DateChildDob = New System.Windows.Forms.Label()
        Label_DateGnant = New System.Windows.Forms.Label()
        Label_txt_numANC = New System.Windows.Forms.Label()
        Label_txt_ageANC = New System.Windows.Forms.Label()
        Label_txtcheckstatus = New System.Windows.Forms.Label()
        Label_DateLMP = New System.Windows.Forms.Label()
        Label_txtTotal_PPCom = New System.Windows.Forms.Label()
        Label_txtCost_SEV01 = New System.Windows.Forms.Label()
        Label_txtCost_SEV02 = New System.Windows.Forms.Label()
        Label_txtCost_SEV03 = New System.Windows.Forms.Label()
        Label_txtCost_SEV04 = New System.Windows.Forms.Label()
        Label_txtCost_SEV05 = New System.Windows.Forms.Label()
        Label_txtCost_SEV06 = New System.Windows.Forms.Label()
        Label_txtCost_SEV07 = New System.Windows.Forms.Label()
        Label_txtCost_SEV08 = New System.Windows.Forms.Label()
        Label_txtCost_SEV09 = New System.Windows.Forms.Label()
        Label_txtCost_SEV10 = New System.Windows.Forms.Label()
        Label_txtCost_SEV11 = New System.Windows.Forms.Label()
        Label_txtCost_SEV12 = New System.Windows.Forms.Label()
        Label_txtCost_SEV13 = New System.Windows.Forms.Label()
        Label_txtCost_SEV14 = New System.Windows.Forms.Label()
        Label_txtCost_SEV15 = New System.Windows.Forms.Label()
        Label_txtCost_SEV16 = New System.Windows.Forms.Label()
        Label_txtCost_SEV17 = New System.Windows.Forms.Label()
        Label_txtCost_SEV18 = New System.Windows.Forms.Label()
        Label_txtCost_SEV19 = New System.Windows.Forms.Label()
        Label_txtCost_PPCom = New System.Windows.Forms.Label()
        Label_txtCost_SUMSALL = New System.Windows.Forms.Label()
        Label_txtCost_HC = New System.Windows.Forms.Label()
        Label_txtCost_CHARGE_RULE = New System.Windows.Forms.Label()
        Label_txtCost_CHARGE_SELF = New System.Windows.Forms.Label()
        Label_txtCost_SEV01orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV02orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV03orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV04orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV05orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV06orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV07orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV08orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV09orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV10orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV11orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV12orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV13orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV14orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV15orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV16orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV17orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV18orf = New System.Windows.Forms.Label()
        Label_txtCost_SEV19orf = New System.Windows.Forms.Label()
        Label_txtCost_PPComorf = New System.Windows.Forms.Label()
        Label_txtCost_SUMSALLorf = New System.Windows.Forms.Label()
        Label_txtCost_HCorf = New System.Windows.Forms.Label()
        Label_txtCost_CHARGE_RULEorf = New System.Windows.Forms.Label()
        Label_txtCost_CHARGE_SELForf = New System.Windows.Forms.Label()
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCaSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRadioSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MHCCABREASTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvRadioList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCAlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPPCom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MPPCOMBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.PanelOPD.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelHmain.SuspendLayout()
        Me.PanelData.SuspendLayout()
        Me.PanelType.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPageService.SuspendLayout()
        Me.PanelHC.SuspendLayout()
        Me.PanelPPCOM.SuspendLayout()
        Me.PanelServiceCost3.SuspendLayout()
        Me.PanelServiceCost1.SuspendLayout()
        Me.PanelServiceCost2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlLab.SuspendLayout()
        Me.flpLab.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPageF5.SuspendLayout()
        Me.pnlTabCA.SuspendLayout()
        Me.panelCA4.SuspendLayout()
        Me.panelCA2.SuspendLayout()
        Me.panelCA1.SuspendLayout()
        Me.panelLL.SuspendLayout()
        Me.TabPageORFService.SuspendLayout()
        Me.PanelServiceCost2orf.SuspendLayout()
        Me.PanelServiceCost1orf.SuspendLayout()
        Me.pnlSpdF8_2.SuspendLayout()
        Me.pnlSpdF8_1.SuspendLayout()
        Me.PanelServiceCost3orf.SuspendLayout()
        Me.PanelServiceCostorf.SuspendLayout()
        Me.GroupBoxSubHmain_2.SuspendLayout()
        Me.PanelServiceCost.SuspendLayout()
        Me.PanelF1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlNewRightInfo.SuspendLayout()
        Me.pnlSSS.SuspendLayout()
        Me.panelOpHeart.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.PanelOPD)
        Me.PanelMain.Controls.Add(Me.ExplorerBar1)
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1200, 780)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'PanelOPD
        '
        Me.PanelOPD.Controls.Add(Me.lblHN)
        Me.PanelOPD.Controls.Add(Me.lblFirstName)
        Me.PanelOPD.Controls.Add(Me.lblLastName)
        Me.PanelOPD.Controls.Add(Me.lblSelectedMaininscl)
        Me.PanelOPD.Controls.Add(Me.cmdDisplayValidationResult)
        Me.PanelOPD.Controls.Add(Me.cmdAdd)
        Me.PanelOPD.Controls.Add(Me.cmdEdit)
        Me.PanelOPD.Controls.Add(Me.cmdSave)
        Me.PanelOPD.Controls.Add(Me.cmdCancel)
        Me.PanelOPD.Controls.Add(Me.cmdClose)
        Me.PanelOPD.Controls.Add(Me.GroupBox1)
        Me.PanelOPD.Controls.Add(Me.PanelQuickNav)
        Me.PanelOPD.Controls.Add(Me.TabControl1)
        Me.PanelOPD.Name = "PanelOPD"
        Me.PanelOPD.TabIndex = 0
        Me.PanelOPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOPD.AutoScroll = True
        '
        'lblHN
        '
        Me.lblHN.Location = New System.Drawing.Point(8, 8)
        Me.lblHN.Name = "lblHN"
        Me.lblHN.Size = New System.Drawing.Size(150, 20)
        Me.lblHN.TabIndex = 0
        Me.lblHN.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(170, 8)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(200, 20)
        Me.lblFirstName.TabIndex = 1
        Me.lblFirstName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(382, 8)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(200, 20)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = ""
        '
        'lblSelectedMaininscl
        '
        Me.lblSelectedMaininscl.Location = New System.Drawing.Point(594, 8)
        Me.lblSelectedMaininscl.Name = "lblSelectedMaininscl"
        Me.lblSelectedMaininscl.Size = New System.Drawing.Size(120, 36)
        Me.lblSelectedMaininscl.TabIndex = 3
        Me.lblSelectedMaininscl.Text = ""
        '
        'cmdDisplayValidationResult
        '
        Me.cmdDisplayValidationResult.Location = New System.Drawing.Point(726, 8)
        Me.cmdDisplayValidationResult.Name = "cmdDisplayValidationResult"
        Me.cmdDisplayValidationResult.Size = New System.Drawing.Size(120, 26)
        Me.cmdDisplayValidationResult.TabIndex = 4
        Me.cmdDisplayValidationResult.Text = "ผลการตรวจสอบ"
        Me.cmdDisplayValidationResult.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(8, 50)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(120, 26)
        Me.cmdAdd.TabIndex = 5
        Me.cmdAdd.Text = "เพิ่ม"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(140, 50)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(120, 26)
        Me.cmdEdit.TabIndex = 6
        Me.cmdEdit.Text = "แก้ไข"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(272, 50)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(120, 26)
        Me.cmdSave.TabIndex = 7
        Me.cmdSave.Text = "บันทึก"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(404, 50)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(120, 26)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(536, 50)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(120, 26)
        Me.cmdClose.TabIndex = 9
        Me.cmdClose.Text = "ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCountCData)
        Me.GroupBox1.Controls.Add(Me.lblCountNewData)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 82)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(390, 46)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.Text = "จำนวนข้อมูล"
        '
        'lblCountCData
        '
        Me.lblCountCData.Location = New System.Drawing.Point(6, 18)
        Me.lblCountCData.Name = "lblCountCData"
        Me.lblCountCData.Size = New System.Drawing.Size(180, 20)
        Me.lblCountCData.TabIndex = 0
        Me.lblCountCData.Text = ""
        '
        'lblCountNewData
        '
        Me.lblCountNewData.Location = New System.Drawing.Point(198, 18)
        Me.lblCountNewData.Name = "lblCountNewData"
        Me.lblCountNewData.Size = New System.Drawing.Size(180, 20)
        Me.lblCountNewData.TabIndex = 1
        Me.lblCountNewData.Text = ""
        '
        'PanelQuickNav
        '
        Me.PanelQuickNav.Location = New System.Drawing.Point(410, 82)
        Me.PanelQuickNav.Name = "PanelQuickNav"
        Me.PanelQuickNav.Size = New System.Drawing.Size(171, 101)
        Me.PanelQuickNav.TabIndex = 11
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPageF5)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPageService)
        Me.TabControl1.Controls.Add(Me.TabPageORFService)
        Me.TabControl1.Location = New System.Drawing.Point(0, 189)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(990, 587)
        Me.TabControl1.TabIndex = 12
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PanelF1)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลผู้ป่วย (F1)"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PanelF1
        '
        Me.PanelF1.Controls.Add(Me.dvgDisplayHmainRece)
        Me.PanelF1.Controls.Add(Me.dvgDisplayHmainRef)
        Me.PanelF1.Controls.Add(Me.dvgDisplayHmain)
        Me.PanelF1.Controls.Add(Me.dvgDisplayHcode)
        Me.PanelF1.Controls.Add(Me.PanelData)
        Me.PanelF1.Controls.Add(Me.PanelHmain)
        Me.PanelF1.Controls.Add(Me.pnlSSS)
        Me.PanelF1.Controls.Add(Me.pnlNewRightInfo)
        Me.PanelF1.Controls.Add(Me.PanelType)
        Me.PanelF1.Controls.Add(Me.GroupBoxSubHmain_2)
        Me.PanelF1.Controls.Add(Me.pnlAppeal)
        Me.PanelF1.Name = "PanelF1"
        Me.PanelF1.TabIndex = 0
        Me.PanelF1.AutoScroll = True
        Me.PanelF1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'dvgDisplayHmainRece
        '
        Me.dvgDisplayHmainRece.Location = New System.Drawing.Point(96, 796)
        Me.dvgDisplayHmainRece.Name = "dvgDisplayHmainRece"
        Me.dvgDisplayHmainRece.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHmainRece.TabIndex = 0
        Me.dvgDisplayHmainRece.Visible = False
        '
        'dvgDisplayHmainRef
        '
        Me.dvgDisplayHmainRef.Location = New System.Drawing.Point(96, 768)
        Me.dvgDisplayHmainRef.Name = "dvgDisplayHmainRef"
        Me.dvgDisplayHmainRef.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHmainRef.TabIndex = 1
        Me.dvgDisplayHmainRef.Visible = False
        '
        'dvgDisplayHmain
        '
        Me.dvgDisplayHmain.Location = New System.Drawing.Point(168, 368)
        Me.dvgDisplayHmain.Name = "dvgDisplayHmain"
        Me.dvgDisplayHmain.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHmain.TabIndex = 2
        Me.dvgDisplayHmain.Visible = False
        '
        'dvgDisplayHcode
        '
        Me.dvgDisplayHcode.Location = New System.Drawing.Point(168, 314)
        Me.dvgDisplayHcode.Name = "dvgDisplayHcode"
        Me.dvgDisplayHcode.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHcode.TabIndex = 3
        Me.dvgDisplayHcode.Visible = False
        '
        'PanelData
        '
        Me.PanelData.Controls.Add(Label_txtHN)
        Me.PanelData.Controls.Add(Me.txtHN)
        Me.PanelData.Controls.Add(Label_cboIdType)
        Me.PanelData.Controls.Add(Me.cboIdType)
        Me.PanelData.Controls.Add(Label_txtID_Card)
        Me.PanelData.Controls.Add(Me.txtID_Card)
        Me.PanelData.Controls.Add(Label_txtOtherCard)
        Me.PanelData.Controls.Add(Me.txtOtherCard)
        Me.PanelData.Controls.Add(Label_cboTitle_Name)
        Me.PanelData.Controls.Add(Me.cboTitle_Name)
        Me.PanelData.Controls.Add(Label_txtFname)
        Me.PanelData.Controls.Add(Me.txtFname)
        Me.PanelData.Controls.Add(Label_txtLname)
        Me.PanelData.Controls.Add(Me.txtLname)
        Me.PanelData.Controls.Add(Label_txtSex)
        Me.PanelData.Controls.Add(Me.txtSex)
        Me.PanelData.Controls.Add(Label_dateBirth)
        Me.PanelData.Controls.Add(Me.dateBirth)
        Me.PanelData.Controls.Add(Label_txtYear)
        Me.PanelData.Controls.Add(Me.txtYear)
        Me.PanelData.Controls.Add(Label_txtMonth)
        Me.PanelData.Controls.Add(Me.txtMonth)
        Me.PanelData.Controls.Add(Label_cboStatus)
        Me.PanelData.Controls.Add(Me.cboStatus)
        Me.PanelData.Controls.Add(Label_cboNation)
        Me.PanelData.Controls.Add(Me.cboNation)
        Me.PanelData.Controls.Add(Label_cboOccupa)
        Me.PanelData.Controls.Add(Me.cboOccupa)
        Me.PanelData.Controls.Add(Label_txtKgm)
        Me.PanelData.Controls.Add(Me.txtKgm)
        Me.PanelData.Location = New System.Drawing.Point(8, 8)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(944, 184)
        Me.PanelData.TabIndex = 4
        Me.PanelData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtHN
        '
        Label_txtHN.Location = New System.Drawing.Point(6, 7)
        Label_txtHN.Name = "Label_txtHN"
        Label_txtHN.Size = New System.Drawing.Size(56, 18)
        Label_txtHN.Text = "HN"
        '
        'txtHN
        '
        Me.txtHN.Location = New System.Drawing.Point(66, 4)
        Me.txtHN.Name = "txtHN"
        Me.txtHN.Tag = "เลขที่ HN"
        Me.txtHN.Size = New System.Drawing.Size(130, 22)
        Me.txtHN.TabIndex = 0
        '
        'Label_cboIdType
        '
        Label_cboIdType.Location = New System.Drawing.Point(208, 7)
        Label_cboIdType.Name = "Label_cboIdType"
        Label_cboIdType.Size = New System.Drawing.Size(86, 18)
        Label_cboIdType.Text = "ประเภทบัตร"
        '
        'cboIdType
        '
        Me.cboIdType.Location = New System.Drawing.Point(298, 4)
        Me.cboIdType.Name = "cboIdType"
        Me.cboIdType.Size = New System.Drawing.Size(220, 24)
        Me.cboIdType.TabIndex = 1
        '
        'Label_txtID_Card
        '
        Label_txtID_Card.Location = New System.Drawing.Point(530, 7)
        Label_txtID_Card.Name = "Label_txtID_Card"
        Label_txtID_Card.Size = New System.Drawing.Size(62, 18)
        Label_txtID_Card.Text = "เลขบัตร"
        '
        'txtID_Card
        '
        Me.txtID_Card.Location = New System.Drawing.Point(596, 4)
        Me.txtID_Card.Name = "txtID_Card"
        Me.txtID_Card.Size = New System.Drawing.Size(110, 22)
        Me.txtID_Card.TabIndex = 2
        '
        'Label_txtOtherCard
        '
        Label_txtOtherCard.Location = New System.Drawing.Point(6, 37)
        Label_txtOtherCard.Name = "Label_txtOtherCard"
        Label_txtOtherCard.Size = New System.Drawing.Size(110, 18)
        Label_txtOtherCard.Text = "เลขเอกสารอื่น"
        '
        'txtOtherCard
        '
        Me.txtOtherCard.Location = New System.Drawing.Point(120, 34)
        Me.txtOtherCard.Name = "txtOtherCard"
        Me.txtOtherCard.Size = New System.Drawing.Size(130, 22)
        Me.txtOtherCard.TabIndex = 3
        '
        'Label_cboTitle_Name
        '
        Label_cboTitle_Name.Location = New System.Drawing.Point(6, 65)
        Label_cboTitle_Name.Name = "Label_cboTitle_Name"
        Label_cboTitle_Name.Size = New System.Drawing.Size(70, 18)
        Label_cboTitle_Name.Text = "คำนำหน้า"
        '
        'cboTitle_Name
        '
        Me.cboTitle_Name.Location = New System.Drawing.Point(80, 62)
        Me.cboTitle_Name.Name = "cboTitle_Name"
        Me.cboTitle_Name.Size = New System.Drawing.Size(220, 24)
        Me.cboTitle_Name.TabIndex = 4
        '
        'Label_txtFname
        '
        Label_txtFname.Location = New System.Drawing.Point(312, 65)
        Label_txtFname.Name = "Label_txtFname"
        Label_txtFname.Size = New System.Drawing.Size(56, 18)
        Label_txtFname.Text = "ชื่อ"
        '
        'txtFname
        '
        Me.txtFname.Location = New System.Drawing.Point(372, 62)
        Me.txtFname.Name = "txtFname"
        Me.txtFname.Size = New System.Drawing.Size(130, 22)
        Me.txtFname.TabIndex = 5
        '
        'Label_txtLname
        '
        Label_txtLname.Location = New System.Drawing.Point(514, 65)
        Label_txtLname.Name = "Label_txtLname"
        Label_txtLname.Size = New System.Drawing.Size(62, 18)
        Label_txtLname.Text = "นามสกุล"
        '
        'txtLname
        '
        Me.txtLname.Location = New System.Drawing.Point(580, 62)
        Me.txtLname.Name = "txtLname"
        Me.txtLname.Size = New System.Drawing.Size(130, 22)
        Me.txtLname.TabIndex = 6
        '
        'Label_txtSex
        '
        Label_txtSex.Location = New System.Drawing.Point(6, 95)
        Label_txtSex.Name = "Label_txtSex"
        Label_txtSex.Size = New System.Drawing.Size(56, 18)
        Label_txtSex.Text = "เพศ"
        '
        'txtSex
        '
        Me.txtSex.Location = New System.Drawing.Point(66, 92)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(90, 22)
        Me.txtSex.TabIndex = 7
        Me.txtSex.UseUpDownAsTab = True
        '
        'Label_dateBirth
        '
        Label_dateBirth.Location = New System.Drawing.Point(168, 95)
        Label_dateBirth.Name = "Label_dateBirth"
        Label_dateBirth.Size = New System.Drawing.Size(62, 18)
        Label_dateBirth.Text = "วันเกิด"
        '
        'dateBirth
        '
        Me.dateBirth.Location = New System.Drawing.Point(234, 92)
        Me.dateBirth.Name = "dateBirth"
        Me.dateBirth.Size = New System.Drawing.Size(110, 22)
        Me.dateBirth.TabIndex = 8
        Me.dateBirth.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateBirth.DropDownCalendar.Name = ""
        Me.dateBirth.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateBirth.DropDownCalendar.TabIndex = 0
        Me.dateBirth.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateBirth.ShowNullButton = True
        '
        'Label_txtYear
        '
        Label_txtYear.Location = New System.Drawing.Point(356, 95)
        Label_txtYear.Name = "Label_txtYear"
        Label_txtYear.Size = New System.Drawing.Size(78, 18)
        Label_txtYear.Text = "อายุ (ปี)"
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(438, 92)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(130, 22)
        Me.txtYear.TabIndex = 9
        '
        'Label_txtMonth
        '
        Label_txtMonth.Location = New System.Drawing.Point(580, 95)
        Label_txtMonth.Name = "Label_txtMonth"
        Label_txtMonth.Size = New System.Drawing.Size(56, 18)
        Label_txtMonth.Text = "เดือน"
        '
        'txtMonth
        '
        Me.txtMonth.Location = New System.Drawing.Point(640, 92)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(90, 22)
        Me.txtMonth.TabIndex = 10
        Me.txtMonth.UseUpDownAsTab = True
        '
        'Label_cboStatus
        '
        Label_cboStatus.Location = New System.Drawing.Point(6, 123)
        Label_cboStatus.Name = "Label_cboStatus"
        Label_cboStatus.Size = New System.Drawing.Size(62, 18)
        Label_cboStatus.Text = "สถานภาพ"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(72, 120)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(220, 24)
        Me.cboStatus.TabIndex = 11
        '
        'Label_cboNation
        '
        Label_cboNation.Location = New System.Drawing.Point(304, 123)
        Label_cboNation.Name = "Label_cboNation"
        Label_cboNation.Size = New System.Drawing.Size(62, 18)
        Label_cboNation.Text = "สัญชาติ"
        '
        'cboNation
        '
        Me.cboNation.Location = New System.Drawing.Point(370, 120)
        Me.cboNation.Name = "cboNation"
        Me.cboNation.Size = New System.Drawing.Size(220, 24)
        Me.cboNation.TabIndex = 12
        '
        'Label_cboOccupa
        '
        Label_cboOccupa.Location = New System.Drawing.Point(602, 123)
        Label_cboOccupa.Name = "Label_cboOccupa"
        Label_cboOccupa.Size = New System.Drawing.Size(56, 18)
        Label_cboOccupa.Text = "อาชีพ"
        '
        'cboOccupa
        '
        Me.cboOccupa.Location = New System.Drawing.Point(662, 120)
        Me.cboOccupa.Name = "cboOccupa"
        Me.cboOccupa.Size = New System.Drawing.Size(220, 24)
        Me.cboOccupa.TabIndex = 13
        '
        'Label_txtKgm
        '
        Label_txtKgm.Location = New System.Drawing.Point(6, 153)
        Label_txtKgm.Name = "Label_txtKgm"
        Label_txtKgm.Size = New System.Drawing.Size(110, 18)
        Label_txtKgm.Text = "น้ำหนัก (กก.)"
        '
        'txtKgm
        '
        Me.txtKgm.Location = New System.Drawing.Point(120, 150)
        Me.txtKgm.Name = "txtKgm"
        Me.txtKgm.Size = New System.Drawing.Size(130, 22)
        Me.txtKgm.TabIndex = 14
        '
        'PanelHmain
        '
        Me.PanelHmain.Controls.Add(Label_cboMainInscl)
        Me.PanelHmain.Controls.Add(Me.cboMainInscl)
        Me.PanelHmain.Controls.Add(Me.rdUUC1)
        Me.PanelHmain.Controls.Add(Me.rdUUC2)
        Me.PanelHmain.Controls.Add(Label_cboInscl)
        Me.PanelHmain.Controls.Add(Me.cboInscl)
        Me.PanelHmain.Controls.Add(Label_cboProjects)
        Me.PanelHmain.Controls.Add(Me.cboProjects)
        Me.PanelHmain.Controls.Add(Label_txtDocno)
        Me.PanelHmain.Controls.Add(Me.txtDocno)
        Me.PanelHmain.Controls.Add(Me.lblHosConfig)
        Me.PanelHmain.Controls.Add(Me.txtHcode)
        Me.PanelHmain.Controls.Add(Me.txtHcodeName)
        Me.PanelHmain.Controls.Add(Me.lblHcodeName)
        Me.PanelHmain.Controls.Add(Me.lblHmain)
        Me.PanelHmain.Controls.Add(Me.txtHmain)
        Me.PanelHmain.Controls.Add(Me.txtHmainName)
        Me.PanelHmain.Controls.Add(Me.lblProvinceHmain)
        Me.PanelHmain.Controls.Add(Me.txtProvinceHmain)
        Me.PanelHmain.Controls.Add(Me.lblHmainZone)
        Me.PanelHmain.Controls.Add(Me.txtHmainZone)
        Me.PanelHmain.Controls.Add(Me.GovBox1)
        Me.PanelHmain.Location = New System.Drawing.Point(8, 198)
        Me.PanelHmain.Name = "PanelHmain"
        Me.PanelHmain.Size = New System.Drawing.Size(944, 244)
        Me.PanelHmain.TabIndex = 5
        Me.PanelHmain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_cboMainInscl
        '
        Label_cboMainInscl.Location = New System.Drawing.Point(6, 7)
        Label_cboMainInscl.Name = "Label_cboMainInscl"
        Label_cboMainInscl.Size = New System.Drawing.Size(78, 18)
        Label_cboMainInscl.Text = "สิทธิหลัก"
        '
        'cboMainInscl
        '
        Me.cboMainInscl.Location = New System.Drawing.Point(88, 4)
        Me.cboMainInscl.Name = "cboMainInscl"
        Me.cboMainInscl.Size = New System.Drawing.Size(220, 24)
        Me.cboMainInscl.TabIndex = 0
        '
        'rdUUC1
        '
        Me.rdUUC1.Location = New System.Drawing.Point(320, 4)
        Me.rdUUC1.Name = "rdUUC1"
        Me.rdUUC1.Size = New System.Drawing.Size(150, 22)
        Me.rdUUC1.TabIndex = 1
        Me.rdUUC1.Text = "ใช้สิทธิ"
        Me.rdUUC1.UseVisualStyleBackColor = True
        '
        'rdUUC2
        '
        Me.rdUUC2.Location = New System.Drawing.Point(482, 4)
        Me.rdUUC2.Name = "rdUUC2"
        Me.rdUUC2.Size = New System.Drawing.Size(150, 22)
        Me.rdUUC2.TabIndex = 2
        Me.rdUUC2.Text = "ไม่ใช้สิทธิ"
        Me.rdUUC2.UseVisualStyleBackColor = True
        '
        'Label_cboInscl
        '
        Label_cboInscl.Location = New System.Drawing.Point(6, 37)
        Label_cboInscl.Name = "Label_cboInscl"
        Label_cboInscl.Size = New System.Drawing.Size(78, 18)
        Label_cboInscl.Text = "สิทธิย่อย"
        '
        'cboInscl
        '
        Me.cboInscl.Location = New System.Drawing.Point(88, 34)
        Me.cboInscl.Name = "cboInscl"
        Me.cboInscl.Size = New System.Drawing.Size(220, 24)
        Me.cboInscl.TabIndex = 3
        '
        'Label_cboProjects
        '
        Label_cboProjects.Location = New System.Drawing.Point(6, 67)
        Label_cboProjects.Name = "Label_cboProjects"
        Label_cboProjects.Size = New System.Drawing.Size(102, 18)
        Label_cboProjects.Text = "โครงการพิเศษ"
        '
        'cboProjects
        '
        Me.cboProjects.Location = New System.Drawing.Point(112, 64)
        Me.cboProjects.Name = "cboProjects"
        Me.cboProjects.Size = New System.Drawing.Size(220, 24)
        Me.cboProjects.TabIndex = 4
        '
        'Label_txtDocno
        '
        Label_txtDocno.Location = New System.Drawing.Point(344, 67)
        Label_txtDocno.Name = "Label_txtDocno"
        Label_txtDocno.Size = New System.Drawing.Size(102, 18)
        Label_txtDocno.Text = "เลขที่เอกสาร"
        '
        'txtDocno
        '
        Me.txtDocno.Location = New System.Drawing.Point(450, 64)
        Me.txtDocno.Name = "txtDocno"
        Me.txtDocno.Size = New System.Drawing.Size(130, 22)
        Me.txtDocno.TabIndex = 5
        '
        'lblHosConfig
        '
        Me.lblHosConfig.Location = New System.Drawing.Point(6, 94)
        Me.lblHosConfig.Name = "lblHosConfig"
        Me.lblHosConfig.Size = New System.Drawing.Size(150, 20)
        Me.lblHosConfig.TabIndex = 6
        Me.lblHosConfig.Text = "หน่วยบริการที่รักษา :"
        '
        'txtHcode
        '
        Me.txtHcode.Location = New System.Drawing.Point(160, 94)
        Me.txtHcode.Name = "txtHcode"
        Me.txtHcode.Size = New System.Drawing.Size(130, 22)
        Me.txtHcode.TabIndex = 7
        '
        'txtHcodeName
        '
        Me.txtHcodeName.Location = New System.Drawing.Point(294, 94)
        Me.txtHcodeName.Name = "txtHcodeName"
        Me.txtHcodeName.Size = New System.Drawing.Size(330, 22)
        Me.txtHcodeName.TabIndex = 8
        '
        'lblHcodeName
        '
        Me.lblHcodeName.Location = New System.Drawing.Point(6, 122)
        Me.lblHcodeName.Name = "lblHcodeName"
        Me.lblHcodeName.Size = New System.Drawing.Size(420, 20)
        Me.lblHcodeName.TabIndex = 9
        Me.lblHcodeName.Text = ""
        '
        'lblHmain
        '
        Me.lblHmain.Location = New System.Drawing.Point(6, 148)
        Me.lblHmain.Name = "lblHmain"
        Me.lblHmain.Size = New System.Drawing.Size(150, 20)
        Me.lblHmain.TabIndex = 10
        Me.lblHmain.Text = "หน่วยบริการหลัก :"
        '
        'txtHmain
        '
        Me.txtHmain.Location = New System.Drawing.Point(160, 148)
        Me.txtHmain.Name = "txtHmain"
        Me.txtHmain.Size = New System.Drawing.Size(130, 22)
        Me.txtHmain.TabIndex = 11
        '
        'txtHmainName
        '
        Me.txtHmainName.Location = New System.Drawing.Point(294, 148)
        Me.txtHmainName.Name = "txtHmainName"
        Me.txtHmainName.Size = New System.Drawing.Size(330, 22)
        Me.txtHmainName.TabIndex = 12
        '
        'lblProvinceHmain
        '
        Me.lblProvinceHmain.Location = New System.Drawing.Point(6, 176)
        Me.lblProvinceHmain.Name = "lblProvinceHmain"
        Me.lblProvinceHmain.Size = New System.Drawing.Size(60, 20)
        Me.lblProvinceHmain.TabIndex = 13
        Me.lblProvinceHmain.Text = "ProvinceHmain"
        '
        'txtProvinceHmain
        '
        Me.txtProvinceHmain.Location = New System.Drawing.Point(70, 176)
        Me.txtProvinceHmain.Name = "txtProvinceHmain"
        Me.txtProvinceHmain.Size = New System.Drawing.Size(130, 22)
        Me.txtProvinceHmain.TabIndex = 14
        '
        'lblHmainZone
        '
        Me.lblHmainZone.Location = New System.Drawing.Point(204, 176)
        Me.lblHmainZone.Name = "lblHmainZone"
        Me.lblHmainZone.Size = New System.Drawing.Size(60, 20)
        Me.lblHmainZone.TabIndex = 15
        Me.lblHmainZone.Text = "HmainZone"
        '
        'txtHmainZone
        '
        Me.txtHmainZone.Location = New System.Drawing.Point(268, 176)
        Me.txtHmainZone.Name = "txtHmainZone"
        Me.txtHmainZone.Size = New System.Drawing.Size(130, 22)
        Me.txtHmainZone.TabIndex = 16
        '
        'GovBox1
        '
        Me.GovBox1.Location = New System.Drawing.Point(6, 204)
        Me.GovBox1.Name = "GovBox1"
        Me.GovBox1.Size = New System.Drawing.Size(470, 28)
        Me.GovBox1.TabIndex = 17
        '
        'pnlSSS
        '
        Me.pnlSSS.Controls.Add(Label_cboHtype)
        Me.pnlSSS.Controls.Add(Me.cboHtype)
        Me.pnlSSS.Location = New System.Drawing.Point(8, 448)
        Me.pnlSSS.Name = "pnlSSS"
        Me.pnlSSS.Size = New System.Drawing.Size(944, 40)
        Me.pnlSSS.TabIndex = 6
        Me.pnlSSS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_cboHtype
        '
        Label_cboHtype.Location = New System.Drawing.Point(6, 7)
        Label_cboHtype.Name = "Label_cboHtype"
        Label_cboHtype.Size = New System.Drawing.Size(134, 18)
        Label_cboHtype.Text = "ประเภทสถานพยาบาล"
        '
        'cboHtype
        '
        Me.cboHtype.Location = New System.Drawing.Point(144, 4)
        Me.cboHtype.Name = "cboHtype"
        Me.cboHtype.Size = New System.Drawing.Size(220, 24)
        Me.cboHtype.TabIndex = 0
        '
        'pnlNewRightInfo
        '
        Me.pnlNewRightInfo.Controls.Add(Label_txtPid2)
        Me.pnlNewRightInfo.Controls.Add(Me.txtPid2)
        Me.pnlNewRightInfo.Controls.Add(Label_txtOwnName)
        Me.pnlNewRightInfo.Controls.Add(Me.txtOwnName)
        Me.pnlNewRightInfo.Controls.Add(Label_cboRelateInscl)
        Me.pnlNewRightInfo.Controls.Add(Me.cboRelateInscl)
        Me.pnlNewRightInfo.Location = New System.Drawing.Point(8, 494)
        Me.pnlNewRightInfo.Name = "pnlNewRightInfo"
        Me.pnlNewRightInfo.Size = New System.Drawing.Size(944, 68)
        Me.pnlNewRightInfo.TabIndex = 7
        Me.pnlNewRightInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtPid2
        '
        Label_txtPid2.Location = New System.Drawing.Point(6, 7)
        Label_txtPid2.Name = "Label_txtPid2"
        Label_txtPid2.Size = New System.Drawing.Size(158, 18)
        Label_txtPid2.Text = "เลขบัตรเจ้าของสิทธิ"
        '
        'txtPid2
        '
        Me.txtPid2.Location = New System.Drawing.Point(168, 4)
        Me.txtPid2.Name = "txtPid2"
        Me.txtPid2.Size = New System.Drawing.Size(110, 22)
        Me.txtPid2.TabIndex = 0
        '
        'Label_txtOwnName
        '
        Label_txtOwnName.Location = New System.Drawing.Point(290, 7)
        Label_txtOwnName.Name = "Label_txtOwnName"
        Label_txtOwnName.Size = New System.Drawing.Size(134, 18)
        Label_txtOwnName.Text = "ชื่อเจ้าของสิทธิ"
        '
        'txtOwnName
        '
        Me.txtOwnName.Location = New System.Drawing.Point(428, 4)
        Me.txtOwnName.Name = "txtOwnName"
        Me.txtOwnName.Size = New System.Drawing.Size(250, 22)
        Me.txtOwnName.TabIndex = 1
        '
        'Label_cboRelateInscl
        '
        Label_cboRelateInscl.Location = New System.Drawing.Point(6, 35)
        Label_cboRelateInscl.Name = "Label_cboRelateInscl"
        Label_cboRelateInscl.Size = New System.Drawing.Size(102, 18)
        Label_cboRelateInscl.Text = "ความสัมพันธ์"
        '
        'cboRelateInscl
        '
        Me.cboRelateInscl.Location = New System.Drawing.Point(112, 32)
        Me.cboRelateInscl.Name = "cboRelateInscl"
        Me.cboRelateInscl.Size = New System.Drawing.Size(250, 24)
        Me.cboRelateInscl.TabIndex = 2
        '
        'PanelType
        '
        Me.PanelType.Controls.Add(Label_dateAdmit)
        Me.PanelType.Controls.Add(Me.dateAdmit)
        Me.PanelType.Controls.Add(Label_txtTimeAdmit)
        Me.PanelType.Controls.Add(Me.txtTimeAdmit)
        Me.PanelType.Controls.Add(Label_cboAE)
        Me.PanelType.Controls.Add(Me.cboAE)
        Me.PanelType.Controls.Add(Label_txtClaimCode)
        Me.PanelType.Controls.Add(Me.txtClaimCode)
        Me.PanelType.Controls.Add(Me.chkRefer)
        Me.PanelType.Controls.Add(Label_txtReferCode)
        Me.PanelType.Controls.Add(Me.txtReferCode)
        Me.PanelType.Controls.Add(Me.chkRef_1)
        Me.PanelType.Controls.Add(Me.chkRef_2)
        Me.PanelType.Controls.Add(Me.chkRef_3)
        Me.PanelType.Controls.Add(Me.chkRef_4)
        Me.PanelType.Controls.Add(Me.chkRef_5)
        Me.PanelType.Controls.Add(Me.chkRef_6)
        Me.PanelType.Controls.Add(Me.chkRef_7)
        Me.PanelType.Controls.Add(Me.chkRef_8)
        Me.PanelType.Location = New System.Drawing.Point(8, 568)
        Me.PanelType.Name = "PanelType"
        Me.PanelType.Size = New System.Drawing.Size(944, 152)
        Me.PanelType.TabIndex = 8
        Me.PanelType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_dateAdmit
        '
        Label_dateAdmit.Location = New System.Drawing.Point(6, 7)
        Label_dateAdmit.Name = "Label_dateAdmit"
        Label_dateAdmit.Size = New System.Drawing.Size(126, 18)
        Label_dateAdmit.Text = "วันที่รับบริการ"
        '
        'dateAdmit
        '
        Me.dateAdmit.Location = New System.Drawing.Point(136, 4)
        Me.dateAdmit.Name = "dateAdmit"
        Me.dateAdmit.Size = New System.Drawing.Size(110, 22)
        Me.dateAdmit.TabIndex = 0
        Me.dateAdmit.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAdmit.DropDownCalendar.Name = ""
        Me.dateAdmit.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAdmit.DropDownCalendar.TabIndex = 0
        Me.dateAdmit.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateAdmit.ShowNullButton = True
        '
        'Label_txtTimeAdmit
        '
        Label_txtTimeAdmit.Location = New System.Drawing.Point(258, 7)
        Label_txtTimeAdmit.Name = "Label_txtTimeAdmit"
        Label_txtTimeAdmit.Size = New System.Drawing.Size(56, 18)
        Label_txtTimeAdmit.Text = "เวลา"
        '
        'txtTimeAdmit
        '
        Me.txtTimeAdmit.Location = New System.Drawing.Point(318, 4)
        Me.txtTimeAdmit.Name = "txtTimeAdmit"
        Me.txtTimeAdmit.Size = New System.Drawing.Size(110, 22)
        Me.txtTimeAdmit.TabIndex = 1
        '
        'Label_cboAE
        '
        Label_cboAE.Location = New System.Drawing.Point(440, 7)
        Label_cboAE.Name = "Label_cboAE"
        Label_cboAE.Size = New System.Drawing.Size(150, 18)
        Label_cboAE.Text = "ประเภทการรับบริการ"
        '
        'cboAE
        '
        Me.cboAE.Location = New System.Drawing.Point(594, 4)
        Me.cboAE.Name = "cboAE"
        Me.cboAE.Size = New System.Drawing.Size(220, 24)
        Me.cboAE.TabIndex = 2
        '
        'Label_txtClaimCode
        '
        Label_txtClaimCode.Location = New System.Drawing.Point(6, 37)
        Label_txtClaimCode.Name = "Label_txtClaimCode"
        Label_txtClaimCode.Size = New System.Drawing.Size(86, 18)
        Label_txtClaimCode.Text = "Claim Code"
        '
        'txtClaimCode
        '
        Me.txtClaimCode.Location = New System.Drawing.Point(96, 34)
        Me.txtClaimCode.Name = "txtClaimCode"
        Me.txtClaimCode.Size = New System.Drawing.Size(130, 22)
        Me.txtClaimCode.TabIndex = 3
        '
        'chkRefer
        '
        Me.chkRefer.Location = New System.Drawing.Point(6, 62)
        Me.chkRefer.Name = "chkRefer"
        Me.chkRefer.Size = New System.Drawing.Size(190, 22)
        Me.chkRefer.TabIndex = 4
        Me.chkRefer.Text = "Refer"
        '
        'Label_txtReferCode
        '
        Label_txtReferCode.Location = New System.Drawing.Point(208, 65)
        Label_txtReferCode.Name = "Label_txtReferCode"
        Label_txtReferCode.Size = New System.Drawing.Size(102, 18)
        Label_txtReferCode.Text = "เลขที่ Refer"
        '
        'txtReferCode
        '
        Me.txtReferCode.Location = New System.Drawing.Point(314, 62)
        Me.txtReferCode.Name = "txtReferCode"
        Me.txtReferCode.Size = New System.Drawing.Size(130, 22)
        Me.txtReferCode.TabIndex = 5
        '
        'chkRef_1
        '
        Me.chkRef_1.Location = New System.Drawing.Point(6, 90)
        Me.chkRef_1.Name = "chkRef_1"
        Me.chkRef_1.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_1.TabIndex = 6
        Me.chkRef_1.Text = "วัตถุประสงค์ 1"
        '
        'chkRef_2
        '
        Me.chkRef_2.Location = New System.Drawing.Point(208, 90)
        Me.chkRef_2.Name = "chkRef_2"
        Me.chkRef_2.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_2.TabIndex = 7
        Me.chkRef_2.Text = "วัตถุประสงค์ 2"
        '
        'chkRef_3
        '
        Me.chkRef_3.Location = New System.Drawing.Point(410, 90)
        Me.chkRef_3.Name = "chkRef_3"
        Me.chkRef_3.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_3.TabIndex = 8
        Me.chkRef_3.Text = "วัตถุประสงค์ 3"
        '
        'chkRef_4
        '
        Me.chkRef_4.Location = New System.Drawing.Point(612, 90)
        Me.chkRef_4.Name = "chkRef_4"
        Me.chkRef_4.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_4.TabIndex = 9
        Me.chkRef_4.Text = "วัตถุประสงค์ 4"
        '
        'chkRef_5
        '
        Me.chkRef_5.Location = New System.Drawing.Point(6, 118)
        Me.chkRef_5.Name = "chkRef_5"
        Me.chkRef_5.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_5.TabIndex = 10
        Me.chkRef_5.Text = "ส่งต่อ 5"
        '
        'chkRef_6
        '
        Me.chkRef_6.Location = New System.Drawing.Point(208, 118)
        Me.chkRef_6.Name = "chkRef_6"
        Me.chkRef_6.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_6.TabIndex = 11
        Me.chkRef_6.Text = "ส่งต่อ 6"
        '
        'chkRef_7
        '
        Me.chkRef_7.Location = New System.Drawing.Point(410, 118)
        Me.chkRef_7.Name = "chkRef_7"
        Me.chkRef_7.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_7.TabIndex = 12
        Me.chkRef_7.Text = "ส่งต่อ 7"
        '
        'chkRef_8
        '
        Me.chkRef_8.Location = New System.Drawing.Point(612, 118)
        Me.chkRef_8.Name = "chkRef_8"
        Me.chkRef_8.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_8.TabIndex = 13
        Me.chkRef_8.Text = "ส่งต่อ 8"
        '
        'GroupBoxSubHmain_2
        '
        Me.GroupBoxSubHmain_2.Controls.Add(Label_txtHmainRef)
        Me.GroupBoxSubHmain_2.Controls.Add(Me.txtHmainRef)
        Me.GroupBoxSubHmain_2.Controls.Add(Me.txtHmainNameRef)
        Me.GroupBoxSubHmain_2.Controls.Add(Label_txtHmainRece)
        Me.GroupBoxSubHmain_2.Controls.Add(Me.txtHmainRece)
        Me.GroupBoxSubHmain_2.Controls.Add(Me.txtHmainNameRece)
        Me.GroupBoxSubHmain_2.Controls.Add(Me.btnAttachOprefer)
        Me.GroupBoxSubHmain_2.Controls.Add(Me.lblAttachOprefer)
        Me.GroupBoxSubHmain_2.Location = New System.Drawing.Point(8, 726)
        Me.GroupBoxSubHmain_2.Name = "GroupBoxSubHmain_2"
        Me.GroupBoxSubHmain_2.Size = New System.Drawing.Size(944, 114)
        Me.GroupBoxSubHmain_2.TabIndex = 9
        Me.GroupBoxSubHmain_2.Text = "การส่งต่อ (Refer)"
        '
        'Label_txtHmainRef
        '
        Label_txtHmainRef.Location = New System.Drawing.Point(6, 23)
        Label_txtHmainRef.Name = "Label_txtHmainRef"
        Label_txtHmainRef.Size = New System.Drawing.Size(78, 18)
        Label_txtHmainRef.Text = "ส่งต่อจาก"
        '
        'txtHmainRef
        '
        Me.txtHmainRef.Location = New System.Drawing.Point(88, 20)
        Me.txtHmainRef.Name = "txtHmainRef"
        Me.txtHmainRef.Size = New System.Drawing.Size(130, 22)
        Me.txtHmainRef.TabIndex = 0
        '
        'txtHmainNameRef
        '
        Me.txtHmainNameRef.Location = New System.Drawing.Point(222, 20)
        Me.txtHmainNameRef.Name = "txtHmainNameRef"
        Me.txtHmainNameRef.Size = New System.Drawing.Size(330, 22)
        Me.txtHmainNameRef.TabIndex = 1
        '
        'Label_txtHmainRece
        '
        Label_txtHmainRece.Location = New System.Drawing.Point(6, 51)
        Label_txtHmainRece.Name = "Label_txtHmainRece"
        Label_txtHmainRece.Size = New System.Drawing.Size(78, 18)
        Label_txtHmainRece.Text = "รับส่งต่อ"
        '
        'txtHmainRece
        '
        Me.txtHmainRece.Location = New System.Drawing.Point(88, 48)
        Me.txtHmainRece.Name = "txtHmainRece"
        Me.txtHmainRece.Size = New System.Drawing.Size(130, 22)
        Me.txtHmainRece.TabIndex = 2
        '
        'txtHmainNameRece
        '
        Me.txtHmainNameRece.Location = New System.Drawing.Point(222, 48)
        Me.txtHmainNameRece.Name = "txtHmainNameRece"
        Me.txtHmainNameRece.Size = New System.Drawing.Size(330, 22)
        Me.txtHmainNameRece.TabIndex = 3
        '
        'btnAttachOprefer
        '
        Me.btnAttachOprefer.Location = New System.Drawing.Point(6, 76)
        Me.btnAttachOprefer.Name = "btnAttachOprefer"
        Me.btnAttachOprefer.Size = New System.Drawing.Size(120, 26)
        Me.btnAttachOprefer.TabIndex = 4
        Me.btnAttachOprefer.Text = "แนบไฟล์"
        Me.btnAttachOprefer.UseVisualStyleBackColor = True
        '
        'lblAttachOprefer
        '
        Me.lblAttachOprefer.Location = New System.Drawing.Point(138, 76)
        Me.lblAttachOprefer.Name = "lblAttachOprefer"
        Me.lblAttachOprefer.Size = New System.Drawing.Size(200, 20)
        Me.lblAttachOprefer.TabIndex = 5
        Me.lblAttachOprefer.Text = ""
        '
        'pnlAppeal
        '
        Me.pnlAppeal.Controls.Add(Label_cboAppealType)
        Me.pnlAppeal.Controls.Add(Me.cboAppealType)
        Me.pnlAppeal.Controls.Add(Me.lblAppealType)
        Me.pnlAppeal.Controls.Add(Me.btnAttach)
        Me.pnlAppeal.Controls.Add(Me.lblAttach)
        Me.pnlAppeal.Location = New System.Drawing.Point(8, 846)
        Me.pnlAppeal.Name = "pnlAppeal"
        Me.pnlAppeal.Size = New System.Drawing.Size(944, 42)
        Me.pnlAppeal.TabIndex = 10
        Me.pnlAppeal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_cboAppealType
        '
        Label_cboAppealType.Location = New System.Drawing.Point(6, 7)
        Label_cboAppealType.Name = "Label_cboAppealType"
        Label_cboAppealType.Size = New System.Drawing.Size(110, 18)
        Label_cboAppealType.Text = "ประเภทอุทธรณ์"
        '
        'cboAppealType
        '
        Me.cboAppealType.Location = New System.Drawing.Point(120, 4)
        Me.cboAppealType.Name = "cboAppealType"
        Me.cboAppealType.Size = New System.Drawing.Size(220, 24)
        Me.cboAppealType.TabIndex = 0
        '
        'lblAppealType
        '
        Me.lblAppealType.Location = New System.Drawing.Point(352, 4)
        Me.lblAppealType.Name = "lblAppealType"
        Me.lblAppealType.Size = New System.Drawing.Size(150, 20)
        Me.lblAppealType.TabIndex = 1
        Me.lblAppealType.Text = "AppealType"
        '
        'btnAttach
        '
        Me.btnAttach.Location = New System.Drawing.Point(514, 4)
        Me.btnAttach.Name = "btnAttach"
        Me.btnAttach.Size = New System.Drawing.Size(120, 26)
        Me.btnAttach.TabIndex = 2
        Me.btnAttach.Text = "Attach"
        Me.btnAttach.UseVisualStyleBackColor = True
        '
        'lblAttach
        '
        Me.lblAttach.Location = New System.Drawing.Point(646, 4)
        Me.lblAttach.Name = "lblAttach"
        Me.lblAttach.Size = New System.Drawing.Size(200, 20)
        Me.lblAttach.TabIndex = 3
        Me.lblAttach.Text = "Attach"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PanelICD10)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ICD-10 (F2)"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PanelICD10
        '
        Me.PanelICD10.Location = New System.Drawing.Point(0, 0)
        Me.PanelICD10.Name = "PanelICD10"
        Me.PanelICD10.Size = New System.Drawing.Size(770, 440)
        Me.PanelICD10.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PanelICDCM)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ICD-9-CM (F3)"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PanelICDCM
        '
        Me.PanelICDCM.Location = New System.Drawing.Point(0, 0)
        Me.PanelICDCM.Name = "PanelICDCM"
        Me.PanelICDCM.Size = New System.Drawing.Size(770, 404)
        Me.PanelICDCM.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.PanelHC)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "HC (F4)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'PanelHC
        '
        Me.PanelHC.Controls.Add(Label_txtHC01_1)
        Me.PanelHC.Controls.Add(Me.txtHC01_1)
        Me.PanelHC.Controls.Add(Me.txtHC01_2)
        Me.PanelHC.Controls.Add(Me.txtHC01_3)
        Me.PanelHC.Controls.Add(Me.txtHC01_4)
        Me.PanelHC.Controls.Add(Me.txtCost_HC01)
        Me.PanelHC.Controls.Add(Label_txtCost_HC02)
        Me.PanelHC.Controls.Add(Me.txtCost_HC02)
        Me.PanelHC.Controls.Add(Label_txtCost_HC03)
        Me.PanelHC.Controls.Add(Me.txtCost_HC03)
        Me.PanelHC.Controls.Add(Me.lblCmv)
        Me.PanelHC.Controls.Add(Me.cboCMV)
        Me.PanelHC.Controls.Add(Label_txtCost_HC06)
        Me.PanelHC.Controls.Add(Me.txtCost_HC06)
        Me.PanelHC.Controls.Add(Label_txtCost_HC05)
        Me.PanelHC.Controls.Add(Me.txtCost_HC05)
        Me.PanelHC.Controls.Add(Label_txtHC07_1)
        Me.PanelHC.Controls.Add(Me.txtHC07_1)
        Me.PanelHC.Controls.Add(Me.txtHC07_2)
        Me.PanelHC.Controls.Add(Me.txtCost_HC07)
        Me.PanelHC.Controls.Add(Me.lblMTTMonth)
        Me.PanelHC.Controls.Add(Me.lblHC08)
        Me.PanelHC.Controls.Add(Me.txtHC08_1)
        Me.PanelHC.Controls.Add(Me.txtHC08_2)
        Me.PanelHC.Controls.Add(Me.txtCost_HC08)
        Me.PanelHC.Controls.Add(Me.panelOpHeart)
        Me.PanelHC.Controls.Add(Me.line1)
        Me.PanelHC.Controls.Add(Label_txtSUMS_HC)
        Me.PanelHC.Controls.Add(Me.txtSUMS_HC)
        Me.PanelHC.Name = "PanelHC"
        Me.PanelHC.TabIndex = 0
        Me.PanelHC.AutoScroll = True
        Me.PanelHC.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'Label_txtHC01_1
        '
        Label_txtHC01_1.Location = New System.Drawing.Point(8, 11)
        Label_txtHC01_1.Name = "Label_txtHC01_1"
        Label_txtHC01_1.Size = New System.Drawing.Size(56, 18)
        Label_txtHC01_1.Text = "HC01"
        '
        'txtHC01_1
        '
        Me.txtHC01_1.Location = New System.Drawing.Point(68, 8)
        Me.txtHC01_1.Name = "txtHC01_1"
        Me.txtHC01_1.Size = New System.Drawing.Size(90, 22)
        Me.txtHC01_1.TabIndex = 0
        Me.txtHC01_1.UseUpDownAsTab = True
        '
        'txtHC01_2
        '
        Me.txtHC01_2.Location = New System.Drawing.Point(162, 8)
        Me.txtHC01_2.Name = "txtHC01_2"
        Me.txtHC01_2.Size = New System.Drawing.Size(90, 22)
        Me.txtHC01_2.TabIndex = 1
        Me.txtHC01_2.UseUpDownAsTab = True
        '
        'txtHC01_3
        '
        Me.txtHC01_3.Location = New System.Drawing.Point(256, 8)
        Me.txtHC01_3.Name = "txtHC01_3"
        Me.txtHC01_3.Size = New System.Drawing.Size(90, 22)
        Me.txtHC01_3.TabIndex = 2
        Me.txtHC01_3.UseUpDownAsTab = True
        '
        'txtHC01_4
        '
        Me.txtHC01_4.Location = New System.Drawing.Point(350, 8)
        Me.txtHC01_4.Name = "txtHC01_4"
        Me.txtHC01_4.Size = New System.Drawing.Size(90, 22)
        Me.txtHC01_4.TabIndex = 3
        Me.txtHC01_4.UseUpDownAsTab = True
        '
        'txtCost_HC01
        '
        Me.txtCost_HC01.Location = New System.Drawing.Point(444, 8)
        Me.txtCost_HC01.Name = "txtCost_HC01"
        Me.txtCost_HC01.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC01.TabIndex = 4
        Me.txtCost_HC01.UseUpDownAsTab = True
        '
        'Label_txtCost_HC02
        '
        Label_txtCost_HC02.Location = New System.Drawing.Point(8, 39)
        Label_txtCost_HC02.Name = "Label_txtCost_HC02"
        Label_txtCost_HC02.Size = New System.Drawing.Size(166, 18)
        Label_txtCost_HC02.Text = "HC02 เคมีบำบัด/รังสี อื่นๆ"
        '
        'txtCost_HC02
        '
        Me.txtCost_HC02.Location = New System.Drawing.Point(178, 36)
        Me.txtCost_HC02.Name = "txtCost_HC02"
        Me.txtCost_HC02.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC02.TabIndex = 5
        Me.txtCost_HC02.UseUpDownAsTab = True
        '
        'Label_txtCost_HC03
        '
        Label_txtCost_HC03.Location = New System.Drawing.Point(280, 39)
        Label_txtCost_HC03.Name = "Label_txtCost_HC03"
        Label_txtCost_HC03.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_HC03.Text = "HC04"
        '
        'txtCost_HC03
        '
        Me.txtCost_HC03.Location = New System.Drawing.Point(340, 36)
        Me.txtCost_HC03.Name = "txtCost_HC03"
        Me.txtCost_HC03.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC03.TabIndex = 6
        Me.txtCost_HC03.UseUpDownAsTab = True
        '
        'lblCmv
        '
        Me.lblCmv.Location = New System.Drawing.Point(8, 64)
        Me.lblCmv.Name = "lblCmv"
        Me.lblCmv.Size = New System.Drawing.Size(60, 20)
        Me.lblCmv.TabIndex = 7
        Me.lblCmv.Text = "CMV"
        '
        'cboCMV
        '
        Me.cboCMV.Location = New System.Drawing.Point(72, 64)
        Me.cboCMV.Name = "cboCMV"
        Me.cboCMV.Size = New System.Drawing.Size(220, 24)
        Me.cboCMV.TabIndex = 8
        Me.cboCMV.Items.AddRange(New Object() {"-", "1 สัปดาห์", "2 สัปดาห์"})
        '
        'Label_txtCost_HC06
        '
        Label_txtCost_HC06.Location = New System.Drawing.Point(304, 67)
        Label_txtCost_HC06.Name = "Label_txtCost_HC06"
        Label_txtCost_HC06.Size = New System.Drawing.Size(70, 18)
        Label_txtCost_HC06.Text = "HC05 CMV"
        '
        'txtCost_HC06
        '
        Me.txtCost_HC06.Location = New System.Drawing.Point(378, 64)
        Me.txtCost_HC06.Name = "txtCost_HC06"
        Me.txtCost_HC06.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC06.TabIndex = 9
        Me.txtCost_HC06.UseUpDownAsTab = True
        '
        'Label_txtCost_HC05
        '
        Label_txtCost_HC05.Location = New System.Drawing.Point(480, 67)
        Label_txtCost_HC05.Name = "Label_txtCost_HC05"
        Label_txtCost_HC05.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_HC05.Text = "HC06"
        '
        'txtCost_HC05
        '
        Me.txtCost_HC05.Location = New System.Drawing.Point(540, 64)
        Me.txtCost_HC05.Name = "txtCost_HC05"
        Me.txtCost_HC05.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC05.TabIndex = 10
        Me.txtCost_HC05.UseUpDownAsTab = True
        '
        'Label_txtHC07_1
        '
        Label_txtHC07_1.Location = New System.Drawing.Point(8, 97)
        Label_txtHC07_1.Name = "Label_txtHC07_1"
        Label_txtHC07_1.Size = New System.Drawing.Size(56, 18)
        Label_txtHC07_1.Text = "HC07"
        '
        'txtHC07_1
        '
        Me.txtHC07_1.Location = New System.Drawing.Point(68, 94)
        Me.txtHC07_1.Name = "txtHC07_1"
        Me.txtHC07_1.Size = New System.Drawing.Size(90, 22)
        Me.txtHC07_1.TabIndex = 11
        Me.txtHC07_1.UseUpDownAsTab = True
        '
        'txtHC07_2
        '
        Me.txtHC07_2.Location = New System.Drawing.Point(162, 94)
        Me.txtHC07_2.Name = "txtHC07_2"
        Me.txtHC07_2.Size = New System.Drawing.Size(90, 22)
        Me.txtHC07_2.TabIndex = 12
        Me.txtHC07_2.UseUpDownAsTab = True
        '
        'txtCost_HC07
        '
        Me.txtCost_HC07.Location = New System.Drawing.Point(256, 94)
        Me.txtCost_HC07.Name = "txtCost_HC07"
        Me.txtCost_HC07.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC07.TabIndex = 13
        Me.txtCost_HC07.UseUpDownAsTab = True
        '
        'lblMTTMonth
        '
        Me.lblMTTMonth.Location = New System.Drawing.Point(358, 94)
        Me.lblMTTMonth.Name = "lblMTTMonth"
        Me.lblMTTMonth.Size = New System.Drawing.Size(120, 20)
        Me.lblMTTMonth.TabIndex = 14
        Me.lblMTTMonth.Text = ""
        '
        'lblHC08
        '
        Me.lblHC08.Location = New System.Drawing.Point(8, 122)
        Me.lblHC08.Name = "lblHC08"
        Me.lblHC08.Size = New System.Drawing.Size(60, 20)
        Me.lblHC08.TabIndex = 15
        Me.lblHC08.Text = "HC08"
        '
        'txtHC08_1
        '
        Me.txtHC08_1.Location = New System.Drawing.Point(72, 122)
        Me.txtHC08_1.Name = "txtHC08_1"
        Me.txtHC08_1.Size = New System.Drawing.Size(90, 22)
        Me.txtHC08_1.TabIndex = 16
        Me.txtHC08_1.UseUpDownAsTab = True
        '
        'txtHC08_2
        '
        Me.txtHC08_2.Location = New System.Drawing.Point(166, 122)
        Me.txtHC08_2.Name = "txtHC08_2"
        Me.txtHC08_2.Size = New System.Drawing.Size(90, 22)
        Me.txtHC08_2.TabIndex = 17
        Me.txtHC08_2.UseUpDownAsTab = True
        '
        'txtCost_HC08
        '
        Me.txtCost_HC08.Location = New System.Drawing.Point(260, 122)
        Me.txtCost_HC08.Name = "txtCost_HC08"
        Me.txtCost_HC08.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC08.TabIndex = 18
        Me.txtCost_HC08.UseUpDownAsTab = True
        '
        'panelOpHeart
        '
        Me.panelOpHeart.Controls.Add(Label_cboOpenHeart)
        Me.panelOpHeart.Controls.Add(Me.cboOpenHeart)
        Me.panelOpHeart.Controls.Add(Label_txtCost_OpenHeart)
        Me.panelOpHeart.Controls.Add(Me.txtCost_OpenHeart)
        Me.panelOpHeart.Controls.Add(Me.cmdCal_OpenHeart)
        Me.panelOpHeart.Controls.Add(Me.cmdAdd_OpenHeart)
        Me.panelOpHeart.Controls.Add(Me.cmdDel_OpenHeart)
        Me.panelOpHeart.Controls.Add(Me.lsvOPHeart)
        Me.panelOpHeart.Location = New System.Drawing.Point(8, 150)
        Me.panelOpHeart.Name = "panelOpHeart"
        Me.panelOpHeart.Size = New System.Drawing.Size(944, 200)
        Me.panelOpHeart.TabIndex = 19
        Me.panelOpHeart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_cboOpenHeart
        '
        Label_cboOpenHeart.Location = New System.Drawing.Point(6, 7)
        Label_cboOpenHeart.Name = "Label_cboOpenHeart"
        Label_cboOpenHeart.Size = New System.Drawing.Size(150, 18)
        Label_cboOpenHeart.Text = "ผ่าตัดหัวใจแบบเปิด"
        '
        'cboOpenHeart
        '
        Me.cboOpenHeart.Location = New System.Drawing.Point(160, 4)
        Me.cboOpenHeart.Name = "cboOpenHeart"
        Me.cboOpenHeart.Size = New System.Drawing.Size(350, 24)
        Me.cboOpenHeart.TabIndex = 0
        '
        'Label_txtCost_OpenHeart
        '
        Label_txtCost_OpenHeart.Location = New System.Drawing.Point(522, 7)
        Label_txtCost_OpenHeart.Name = "Label_txtCost_OpenHeart"
        Label_txtCost_OpenHeart.Size = New System.Drawing.Size(86, 18)
        Label_txtCost_OpenHeart.Text = "ค่าใช้จ่าย"
        '
        'txtCost_OpenHeart
        '
        Me.txtCost_OpenHeart.Location = New System.Drawing.Point(612, 4)
        Me.txtCost_OpenHeart.Name = "txtCost_OpenHeart"
        Me.txtCost_OpenHeart.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_OpenHeart.TabIndex = 1
        Me.txtCost_OpenHeart.UseUpDownAsTab = True
        '
        'cmdCal_OpenHeart
        '
        Me.cmdCal_OpenHeart.Location = New System.Drawing.Point(714, 4)
        Me.cmdCal_OpenHeart.Name = "cmdCal_OpenHeart"
        Me.cmdCal_OpenHeart.Size = New System.Drawing.Size(120, 26)
        Me.cmdCal_OpenHeart.TabIndex = 2
        Me.cmdCal_OpenHeart.Text = "คำนวณ"
        Me.cmdCal_OpenHeart.UseVisualStyleBackColor = True
        '
        'cmdAdd_OpenHeart
        '
        Me.cmdAdd_OpenHeart.Location = New System.Drawing.Point(6, 36)
        Me.cmdAdd_OpenHeart.Name = "cmdAdd_OpenHeart"
        Me.cmdAdd_OpenHeart.Size = New System.Drawing.Size(120, 26)
        Me.cmdAdd_OpenHeart.TabIndex = 3
        Me.cmdAdd_OpenHeart.Text = "เพิ่ม"
        Me.cmdAdd_OpenHeart.UseVisualStyleBackColor = True
        '
        'cmdDel_OpenHeart
        '
        Me.cmdDel_OpenHeart.Location = New System.Drawing.Point(138, 36)
        Me.cmdDel_OpenHeart.Name = "cmdDel_OpenHeart"
        Me.cmdDel_OpenHeart.Size = New System.Drawing.Size(120, 26)
        Me.cmdDel_OpenHeart.TabIndex = 4
        Me.cmdDel_OpenHeart.Text = "ลบ"
        Me.cmdDel_OpenHeart.UseVisualStyleBackColor = True
        '
        'lsvOPHeart
        '
        Me.lsvOPHeart.Location = New System.Drawing.Point(6, 68)
        Me.lsvOPHeart.Name = "lsvOPHeart"
        Me.lsvOPHeart.Size = New System.Drawing.Size(500, 120)
        Me.lsvOPHeart.TabIndex = 5
        Me.lsvOPHeart.FullRowSelect = True
        Me.lsvOPHeart.GridLines = True
        Me.lsvOPHeart.View = System.Windows.Forms.View.Details
        Me.lsvOPHeart.Columns.Add("รหัส", 250)
        Me.lsvOPHeart.Columns.Add("ค่าใช้จ่าย", 120)
        '
        'line1
        '
        Me.line1.Location = New System.Drawing.Point(8, 356)
        Me.line1.Name = "line1"
        Me.line1.Size = New System.Drawing.Size(10, 20)
        Me.line1.TabIndex = 20
        Me.line1.Text = ""
        '
        'Label_txtSUMS_HC
        '
        Label_txtSUMS_HC.Location = New System.Drawing.Point(8, 385)
        Label_txtSUMS_HC.Name = "Label_txtSUMS_HC"
        Label_txtSUMS_HC.Size = New System.Drawing.Size(56, 18)
        Label_txtSUMS_HC.Text = "รวม HC"
        '
        'txtSUMS_HC
        '
        Me.txtSUMS_HC.Location = New System.Drawing.Point(68, 382)
        Me.txtSUMS_HC.Name = "txtSUMS_HC"
        Me.txtSUMS_HC.Size = New System.Drawing.Size(90, 22)
        Me.txtSUMS_HC.TabIndex = 21
        Me.txtSUMS_HC.UseUpDownAsTab = True
        '
        'TabPageF5
        '
        Me.TabPageF5.Controls.Add(Me.pnlTabCA)
        Me.TabPageF5.Name = "TabPageF5"
        Me.TabPageF5.TabIndex = 4
        Me.TabPageF5.Text = "CA/LL (F5)"
        Me.TabPageF5.UseVisualStyleBackColor = True
        '
        'pnlTabCA
        '
        Me.pnlTabCA.Controls.Add(Me.dgvRadioSearch)
        Me.pnlTabCA.Controls.Add(Me.dgvCaSearch)
        Me.pnlTabCA.Controls.Add(Me.panelCA1)
        Me.pnlTabCA.Controls.Add(Me.panelCA2)
        Me.pnlTabCA.Controls.Add(Me.panelCA4)
        Me.pnlTabCA.Controls.Add(Me.panelLL)
        Me.pnlTabCA.Name = "pnlTabCA"
        Me.pnlTabCA.TabIndex = 0
        Me.pnlTabCA.AutoScroll = True
        Me.pnlTabCA.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'dgvRadioSearch
        '
        Me.dgvRadioSearch.Location = New System.Drawing.Point(136, 442)
        Me.dgvRadioSearch.Name = "dgvRadioSearch"
        Me.dgvRadioSearch.Size = New System.Drawing.Size(700, 150)
        Me.dgvRadioSearch.TabIndex = 0
        Me.dgvRadioSearch.Visible = False
        Me.dgvRadioSearch.AllowUserToAddRows = False
        Me.dgvRadioSearch.AllowUserToDeleteRows = False
        Me.dgvRadioSearch.ReadOnly = True
        Me.dgvRadioSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRadioSearch.MultiSelect = False
        '
        'dgvCaSearch
        '
        Me.dgvCaSearch.Location = New System.Drawing.Point(96, 64)
        Me.dgvCaSearch.Name = "dgvCaSearch"
        Me.dgvCaSearch.Size = New System.Drawing.Size(700, 150)
        Me.dgvCaSearch.TabIndex = 1
        Me.dgvCaSearch.Visible = False
        Me.dgvCaSearch.AllowUserToAddRows = False
        Me.dgvCaSearch.AllowUserToDeleteRows = False
        Me.dgvCaSearch.ReadOnly = True
        Me.dgvCaSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCaSearch.MultiSelect = False
        '
        'panelCA1
        '
        Me.panelCA1.Controls.Add(Label_cboCaGroup)
        Me.panelCA1.Controls.Add(Me.cboCaGroup)
        Me.panelCA1.Controls.Add(Label_txtCaFormula)
        Me.panelCA1.Controls.Add(Me.txtCaFormula)
        Me.panelCA1.Controls.Add(Me.btnCASearch)
        Me.panelCA1.Controls.Add(Label_txtCAFNAME)
        Me.panelCA1.Controls.Add(Me.txtCAFNAME)
        Me.panelCA1.Controls.Add(Label_txtCaGroup)
        Me.panelCA1.Controls.Add(Me.txtCaGroup)
        Me.panelCA1.Controls.Add(Label_txtCagName)
        Me.panelCA1.Controls.Add(Me.txtCagName)
        Me.panelCA1.Controls.Add(Label_txtCaProtocol)
        Me.panelCA1.Controls.Add(Me.txtCaProtocol)
        Me.panelCA1.Controls.Add(Label_txtCapName)
        Me.panelCA1.Controls.Add(Me.txtCapName)
        Me.panelCA1.Controls.Add(Label_cboCaDose)
        Me.panelCA1.Controls.Add(Me.cboCaDose)
        Me.panelCA1.Controls.Add(Label_txtSTRENGTH)
        Me.panelCA1.Controls.Add(Me.txtSTRENGTH)
        Me.panelCA1.Controls.Add(Label_txtSTRENGTH_UNIT)
        Me.panelCA1.Controls.Add(Me.txtSTRENGTH_UNIT)
        Me.panelCA1.Controls.Add(Label_txtTOTDOSE)
        Me.panelCA1.Controls.Add(Me.txtTOTDOSE)
        Me.panelCA1.Controls.Add(Label_txtCaQty)
        Me.panelCA1.Controls.Add(Me.txtCaQty)
        Me.panelCA1.Controls.Add(Label_txtCA_Unit)
        Me.panelCA1.Controls.Add(Me.txtCA_Unit)
        Me.panelCA1.Controls.Add(Label_txtCACost)
        Me.panelCA1.Controls.Add(Me.txtCACost)
        Me.panelCA1.Controls.Add(Label_txtCaRateCost)
        Me.panelCA1.Controls.Add(Me.txtCaRateCost)
        Me.panelCA1.Controls.Add(Me.btnCaAdd)
        Me.panelCA1.Controls.Add(Me.btnCaEdit)
        Me.panelCA1.Controls.Add(Me.btnCaDel)
        Me.panelCA1.Controls.Add(Me.dgvCAlist)
        Me.panelCA1.Location = New System.Drawing.Point(8, 8)
        Me.panelCA1.Name = "panelCA1"
        Me.panelCA1.Size = New System.Drawing.Size(944, 402)
        Me.panelCA1.TabIndex = 2
        Me.panelCA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_cboCaGroup
        '
        Label_cboCaGroup.Location = New System.Drawing.Point(6, 7)
        Label_cboCaGroup.Name = "Label_cboCaGroup"
        Label_cboCaGroup.Size = New System.Drawing.Size(62, 18)
        Label_cboCaGroup.Text = "ชนิด CA"
        '
        'cboCaGroup
        '
        Me.cboCaGroup.Location = New System.Drawing.Point(72, 4)
        Me.cboCaGroup.Name = "cboCaGroup"
        Me.cboCaGroup.Size = New System.Drawing.Size(450, 24)
        Me.cboCaGroup.TabIndex = 0
        '
        'Label_txtCaFormula
        '
        Label_txtCaFormula.Location = New System.Drawing.Point(6, 37)
        Label_txtCaFormula.Name = "Label_txtCaFormula"
        Label_txtCaFormula.Size = New System.Drawing.Size(78, 18)
        Label_txtCaFormula.Text = "สูตรยา CA"
        '
        'txtCaFormula
        '
        Me.txtCaFormula.Location = New System.Drawing.Point(88, 34)
        Me.txtCaFormula.Name = "txtCaFormula"
        Me.txtCaFormula.Size = New System.Drawing.Size(90, 22)
        Me.txtCaFormula.TabIndex = 1
        Me.txtCaFormula.UseUpDownAsTab = True
        '
        'btnCASearch
        '
        Me.btnCASearch.Location = New System.Drawing.Point(190, 34)
        Me.btnCASearch.Name = "btnCASearch"
        Me.btnCASearch.Size = New System.Drawing.Size(120, 26)
        Me.btnCASearch.TabIndex = 2
        Me.btnCASearch.Text = "ค้นหาสูตร"
        Me.btnCASearch.UseVisualStyleBackColor = True
        '
        'Label_txtCAFNAME
        '
        Label_txtCAFNAME.Location = New System.Drawing.Point(322, 37)
        Label_txtCAFNAME.Name = "Label_txtCAFNAME"
        Label_txtCAFNAME.Size = New System.Drawing.Size(70, 18)
        Label_txtCAFNAME.Text = "ชื่อสูตร"
        '
        'txtCAFNAME
        '
        Me.txtCAFNAME.Location = New System.Drawing.Point(396, 34)
        Me.txtCAFNAME.Name = "txtCAFNAME"
        Me.txtCAFNAME.Size = New System.Drawing.Size(400, 22)
        Me.txtCAFNAME.TabIndex = 3
        '
        'Label_txtCaGroup
        '
        Label_txtCaGroup.Location = New System.Drawing.Point(6, 69)
        Label_txtCaGroup.Name = "Label_txtCaGroup"
        Label_txtCaGroup.Size = New System.Drawing.Size(56, 18)
        Label_txtCaGroup.Text = "กลุ่ม"
        '
        'txtCaGroup
        '
        Me.txtCaGroup.Location = New System.Drawing.Point(66, 66)
        Me.txtCaGroup.Name = "txtCaGroup"
        Me.txtCaGroup.Size = New System.Drawing.Size(90, 22)
        Me.txtCaGroup.TabIndex = 4
        Me.txtCaGroup.UseUpDownAsTab = True
        '
        'Label_txtCagName
        '
        Label_txtCagName.Location = New System.Drawing.Point(168, 69)
        Label_txtCagName.Name = "Label_txtCagName"
        Label_txtCagName.Size = New System.Drawing.Size(78, 18)
        Label_txtCagName.Text = "ชื่อกลุ่ม"
        '
        'txtCagName
        '
        Me.txtCagName.Location = New System.Drawing.Point(250, 66)
        Me.txtCagName.Name = "txtCagName"
        Me.txtCagName.Size = New System.Drawing.Size(250, 22)
        Me.txtCagName.TabIndex = 5
        '
        'Label_txtCaProtocol
        '
        Label_txtCaProtocol.Location = New System.Drawing.Point(512, 69)
        Label_txtCaProtocol.Name = "Label_txtCaProtocol"
        Label_txtCaProtocol.Size = New System.Drawing.Size(70, 18)
        Label_txtCaProtocol.Text = "Protocol"
        '
        'txtCaProtocol
        '
        Me.txtCaProtocol.Location = New System.Drawing.Point(586, 66)
        Me.txtCaProtocol.Name = "txtCaProtocol"
        Me.txtCaProtocol.Size = New System.Drawing.Size(90, 22)
        Me.txtCaProtocol.TabIndex = 6
        Me.txtCaProtocol.UseUpDownAsTab = True
        '
        'Label_txtCapName
        '
        Label_txtCapName.Location = New System.Drawing.Point(6, 97)
        Label_txtCapName.Name = "Label_txtCapName"
        Label_txtCapName.Size = New System.Drawing.Size(110, 18)
        Label_txtCapName.Text = "ชื่อ Protocol"
        '
        'txtCapName
        '
        Me.txtCapName.Location = New System.Drawing.Point(120, 94)
        Me.txtCapName.Name = "txtCapName"
        Me.txtCapName.Size = New System.Drawing.Size(250, 22)
        Me.txtCapName.TabIndex = 7
        '
        'Label_cboCaDose
        '
        Label_cboCaDose.Location = New System.Drawing.Point(6, 125)
        Label_cboCaDose.Name = "Label_cboCaDose"
        Label_cboCaDose.Size = New System.Drawing.Size(56, 18)
        Label_cboCaDose.Text = "Dose"
        '
        'cboCaDose
        '
        Me.cboCaDose.Location = New System.Drawing.Point(66, 122)
        Me.cboCaDose.Name = "cboCaDose"
        Me.cboCaDose.Size = New System.Drawing.Size(220, 24)
        Me.cboCaDose.TabIndex = 8
        '
        'Label_txtSTRENGTH
        '
        Label_txtSTRENGTH.Location = New System.Drawing.Point(298, 125)
        Label_txtSTRENGTH.Name = "Label_txtSTRENGTH"
        Label_txtSTRENGTH.Size = New System.Drawing.Size(70, 18)
        Label_txtSTRENGTH.Text = "Strength"
        '
        'txtSTRENGTH
        '
        Me.txtSTRENGTH.Location = New System.Drawing.Point(372, 122)
        Me.txtSTRENGTH.Name = "txtSTRENGTH"
        Me.txtSTRENGTH.Size = New System.Drawing.Size(130, 22)
        Me.txtSTRENGTH.TabIndex = 9
        '
        'Label_txtSTRENGTH_UNIT
        '
        Label_txtSTRENGTH_UNIT.Location = New System.Drawing.Point(514, 125)
        Label_txtSTRENGTH_UNIT.Name = "Label_txtSTRENGTH_UNIT"
        Label_txtSTRENGTH_UNIT.Size = New System.Drawing.Size(56, 18)
        Label_txtSTRENGTH_UNIT.Text = "หน่วย"
        '
        'txtSTRENGTH_UNIT
        '
        Me.txtSTRENGTH_UNIT.Location = New System.Drawing.Point(574, 122)
        Me.txtSTRENGTH_UNIT.Name = "txtSTRENGTH_UNIT"
        Me.txtSTRENGTH_UNIT.Size = New System.Drawing.Size(130, 22)
        Me.txtSTRENGTH_UNIT.TabIndex = 10
        '
        'Label_txtTOTDOSE
        '
        Label_txtTOTDOSE.Location = New System.Drawing.Point(6, 155)
        Label_txtTOTDOSE.Name = "Label_txtTOTDOSE"
        Label_txtTOTDOSE.Size = New System.Drawing.Size(86, 18)
        Label_txtTOTDOSE.Text = "Total dose"
        '
        'txtTOTDOSE
        '
        Me.txtTOTDOSE.Location = New System.Drawing.Point(96, 152)
        Me.txtTOTDOSE.Name = "txtTOTDOSE"
        Me.txtTOTDOSE.Size = New System.Drawing.Size(130, 22)
        Me.txtTOTDOSE.TabIndex = 11
        '
        'Label_txtCaQty
        '
        Label_txtCaQty.Location = New System.Drawing.Point(6, 183)
        Label_txtCaQty.Name = "Label_txtCaQty"
        Label_txtCaQty.Size = New System.Drawing.Size(56, 18)
        Label_txtCaQty.Text = "จำนวน"
        '
        'txtCaQty
        '
        Me.txtCaQty.Location = New System.Drawing.Point(66, 180)
        Me.txtCaQty.Name = "txtCaQty"
        Me.txtCaQty.Size = New System.Drawing.Size(90, 22)
        Me.txtCaQty.TabIndex = 12
        Me.txtCaQty.UseUpDownAsTab = True
        '
        'Label_txtCA_Unit
        '
        Label_txtCA_Unit.Location = New System.Drawing.Point(168, 183)
        Label_txtCA_Unit.Name = "Label_txtCA_Unit"
        Label_txtCA_Unit.Size = New System.Drawing.Size(56, 18)
        Label_txtCA_Unit.Text = "หน่วย"
        '
        'txtCA_Unit
        '
        Me.txtCA_Unit.Location = New System.Drawing.Point(228, 180)
        Me.txtCA_Unit.Name = "txtCA_Unit"
        Me.txtCA_Unit.Size = New System.Drawing.Size(90, 22)
        Me.txtCA_Unit.TabIndex = 13
        Me.txtCA_Unit.UseUpDownAsTab = True
        '
        'Label_txtCACost
        '
        Label_txtCACost.Location = New System.Drawing.Point(330, 183)
        Label_txtCACost.Name = "Label_txtCACost"
        Label_txtCACost.Size = New System.Drawing.Size(102, 18)
        Label_txtCACost.Text = "ราคาต่อหน่วย"
        '
        'txtCACost
        '
        Me.txtCACost.Location = New System.Drawing.Point(436, 180)
        Me.txtCACost.Name = "txtCACost"
        Me.txtCACost.Size = New System.Drawing.Size(90, 22)
        Me.txtCACost.TabIndex = 14
        Me.txtCACost.UseUpDownAsTab = True
        '
        'Label_txtCaRateCost
        '
        Label_txtCaRateCost.Location = New System.Drawing.Point(538, 183)
        Label_txtCaRateCost.Name = "Label_txtCaRateCost"
        Label_txtCaRateCost.Size = New System.Drawing.Size(56, 18)
        Label_txtCaRateCost.Text = "ราคา"
        '
        'txtCaRateCost
        '
        Me.txtCaRateCost.Location = New System.Drawing.Point(598, 180)
        Me.txtCaRateCost.Name = "txtCaRateCost"
        Me.txtCaRateCost.Size = New System.Drawing.Size(90, 22)
        Me.txtCaRateCost.TabIndex = 15
        Me.txtCaRateCost.UseUpDownAsTab = True
        '
        'btnCaAdd
        '
        Me.btnCaAdd.Location = New System.Drawing.Point(6, 208)
        Me.btnCaAdd.Name = "btnCaAdd"
        Me.btnCaAdd.Size = New System.Drawing.Size(120, 26)
        Me.btnCaAdd.TabIndex = 16
        Me.btnCaAdd.Text = "เพิ่ม"
        Me.btnCaAdd.UseVisualStyleBackColor = True
        '
        'btnCaEdit
        '
        Me.btnCaEdit.Location = New System.Drawing.Point(138, 208)
        Me.btnCaEdit.Name = "btnCaEdit"
        Me.btnCaEdit.Size = New System.Drawing.Size(120, 26)
        Me.btnCaEdit.TabIndex = 17
        Me.btnCaEdit.Text = "      แก้ไข"
        Me.btnCaEdit.UseVisualStyleBackColor = True
        '
        'btnCaDel
        '
        Me.btnCaDel.Location = New System.Drawing.Point(270, 208)
        Me.btnCaDel.Name = "btnCaDel"
        Me.btnCaDel.Size = New System.Drawing.Size(120, 26)
        Me.btnCaDel.TabIndex = 18
        Me.btnCaDel.Text = "ลบ"
        Me.btnCaDel.UseVisualStyleBackColor = True
        '
        'dgvCAlist
        '
        Me.dgvCAlist.Location = New System.Drawing.Point(6, 240)
        Me.dgvCAlist.Name = "dgvCAlist"
        Me.dgvCAlist.Size = New System.Drawing.Size(930, 150)
        Me.dgvCAlist.TabIndex = 19
        Me.dgvCAlist.AutoGenerateColumns = False
        Me.dgvCAlist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ECLAIMNODataGridViewTextBoxColumn, Me.HCODEDataGridViewTextBoxColumn, Me.CAGNAMEDataGridViewTextBoxColumn, Me.CAPNAMEDataGridViewTextBoxColumn, Me.CAGCODEDataGridViewTextBoxColumn, Me.CA_BREAST_NAME, Me.CAFNAMEDataGridViewTextBoxColumn, Me.DataGridViewTextBoxColumnDose, Me.DataGridViewTextBoxColumnUNITNAME, Me.UNITCABREASTDataGridViewTextBoxColumn, Me.RATECABREASTDataGridViewTextBoxColumn, Me.COSTDataGridViewTextBoxColumn, Me.CAPCODEDataGridViewTextBoxColumn, Me.STRENGTH, Me.STRENGTH_UNIT, Me.TOTDOSE, Me.TOTDOSE_UNIT, Me.CATOTPAY})
        Me.dgvCAlist.AllowUserToAddRows = False
        Me.dgvCAlist.AllowUserToDeleteRows = False
        Me.dgvCAlist.ReadOnly = True
        Me.dgvCAlist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCAlist.MultiSelect = False
        '
        'panelCA2
        '
        Me.panelCA2.Controls.Add(Label_txtCARCode)
        Me.panelCA2.Controls.Add(Me.txtCARCode)
        Me.panelCA2.Controls.Add(Label_txtCARName)
        Me.panelCA2.Controls.Add(Me.txtCARName)
        Me.panelCA2.Controls.Add(Label_txtCar_Unit)
        Me.panelCA2.Controls.Add(Me.txtCar_Unit)
        Me.panelCA2.Controls.Add(Label_txtCar_Cost)
        Me.panelCA2.Controls.Add(Me.txtCar_Cost)
        Me.panelCA2.Controls.Add(Label_txtRadAmount)
        Me.panelCA2.Controls.Add(Me.txtRadAmount)
        Me.panelCA2.Controls.Add(Label_txtRadCost)
        Me.panelCA2.Controls.Add(Me.txtRadCost)
        Me.panelCA2.Controls.Add(Me.btnRadAdd)
        Me.panelCA2.Controls.Add(Me.btnRadEdit)
        Me.panelCA2.Controls.Add(Me.btnRadDel)
        Me.panelCA2.Controls.Add(Me.dgvRadioList)
        Me.panelCA2.Location = New System.Drawing.Point(8, 416)
        Me.panelCA2.Name = "panelCA2"
        Me.panelCA2.Size = New System.Drawing.Size(944, 206)
        Me.panelCA2.TabIndex = 3
        Me.panelCA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCARCode
        '
        Label_txtCARCode.Location = New System.Drawing.Point(6, 7)
        Label_txtCARCode.Name = "Label_txtCARCode"
        Label_txtCARCode.Size = New System.Drawing.Size(118, 18)
        Label_txtCARCode.Text = "รหัสรังสีรักษา"
        '
        'txtCARCode
        '
        Me.txtCARCode.Location = New System.Drawing.Point(128, 4)
        Me.txtCARCode.Name = "txtCARCode"
        Me.txtCARCode.Size = New System.Drawing.Size(90, 22)
        Me.txtCARCode.TabIndex = 0
        Me.txtCARCode.UseUpDownAsTab = True
        '
        'Label_txtCARName
        '
        Label_txtCARName.Location = New System.Drawing.Point(230, 7)
        Label_txtCARName.Name = "Label_txtCARName"
        Label_txtCARName.Size = New System.Drawing.Size(56, 18)
        Label_txtCARName.Text = "ชื่อ"
        '
        'txtCARName
        '
        Me.txtCARName.Location = New System.Drawing.Point(290, 4)
        Me.txtCARName.Name = "txtCARName"
        Me.txtCARName.Size = New System.Drawing.Size(300, 22)
        Me.txtCARName.TabIndex = 1
        '
        'Label_txtCar_Unit
        '
        Label_txtCar_Unit.Location = New System.Drawing.Point(602, 7)
        Label_txtCar_Unit.Name = "Label_txtCar_Unit"
        Label_txtCar_Unit.Size = New System.Drawing.Size(56, 18)
        Label_txtCar_Unit.Text = "หน่วย"
        '
        'txtCar_Unit
        '
        Me.txtCar_Unit.Location = New System.Drawing.Point(662, 4)
        Me.txtCar_Unit.Name = "txtCar_Unit"
        Me.txtCar_Unit.Size = New System.Drawing.Size(90, 22)
        Me.txtCar_Unit.TabIndex = 2
        Me.txtCar_Unit.UseUpDownAsTab = True
        '
        'Label_txtCar_Cost
        '
        Label_txtCar_Cost.Location = New System.Drawing.Point(764, 7)
        Label_txtCar_Cost.Name = "Label_txtCar_Cost"
        Label_txtCar_Cost.Size = New System.Drawing.Size(56, 18)
        Label_txtCar_Cost.Text = "ราคา"
        '
        'txtCar_Cost
        '
        Me.txtCar_Cost.Location = New System.Drawing.Point(824, 4)
        Me.txtCar_Cost.Name = "txtCar_Cost"
        Me.txtCar_Cost.Size = New System.Drawing.Size(90, 22)
        Me.txtCar_Cost.TabIndex = 3
        Me.txtCar_Cost.UseUpDownAsTab = True
        '
        'Label_txtRadAmount
        '
        Label_txtRadAmount.Location = New System.Drawing.Point(6, 35)
        Label_txtRadAmount.Name = "Label_txtRadAmount"
        Label_txtRadAmount.Size = New System.Drawing.Size(56, 18)
        Label_txtRadAmount.Text = "จำนวน"
        '
        'txtRadAmount
        '
        Me.txtRadAmount.Location = New System.Drawing.Point(66, 32)
        Me.txtRadAmount.Name = "txtRadAmount"
        Me.txtRadAmount.Size = New System.Drawing.Size(90, 22)
        Me.txtRadAmount.TabIndex = 4
        Me.txtRadAmount.UseUpDownAsTab = True
        '
        'Label_txtRadCost
        '
        Label_txtRadCost.Location = New System.Drawing.Point(168, 35)
        Label_txtRadCost.Name = "Label_txtRadCost"
        Label_txtRadCost.Size = New System.Drawing.Size(86, 18)
        Label_txtRadCost.Text = "ค่าใช้จ่าย"
        '
        'txtRadCost
        '
        Me.txtRadCost.Location = New System.Drawing.Point(258, 32)
        Me.txtRadCost.Name = "txtRadCost"
        Me.txtRadCost.Size = New System.Drawing.Size(90, 22)
        Me.txtRadCost.TabIndex = 5
        Me.txtRadCost.UseUpDownAsTab = True
        '
        'btnRadAdd
        '
        Me.btnRadAdd.Location = New System.Drawing.Point(360, 32)
        Me.btnRadAdd.Name = "btnRadAdd"
        Me.btnRadAdd.Size = New System.Drawing.Size(120, 26)
        Me.btnRadAdd.TabIndex = 6
        Me.btnRadAdd.Text = "เพิ่ม"
        Me.btnRadAdd.UseVisualStyleBackColor = True
        '
        'btnRadEdit
        '
        Me.btnRadEdit.Location = New System.Drawing.Point(492, 32)
        Me.btnRadEdit.Name = "btnRadEdit"
        Me.btnRadEdit.Size = New System.Drawing.Size(120, 26)
        Me.btnRadEdit.TabIndex = 7
        Me.btnRadEdit.Text = "      แก้ไข"
        Me.btnRadEdit.UseVisualStyleBackColor = True
        '
        'btnRadDel
        '
        Me.btnRadDel.Location = New System.Drawing.Point(624, 32)
        Me.btnRadDel.Name = "btnRadDel"
        Me.btnRadDel.Size = New System.Drawing.Size(120, 26)
        Me.btnRadDel.TabIndex = 8
        Me.btnRadDel.Text = "ลบ"
        Me.btnRadDel.UseVisualStyleBackColor = True
        '
        'dgvRadioList
        '
        Me.dgvRadioList.Location = New System.Drawing.Point(6, 64)
        Me.dgvRadioList.Name = "dgvRadioList"
        Me.dgvRadioList.Size = New System.Drawing.Size(930, 130)
        Me.dgvRadioList.TabIndex = 9
        Me.dgvRadioList.AutoGenerateColumns = False
        Me.dgvRadioList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.colRadioCode, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumnPAYRATE, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.dgvRadioList.AllowUserToAddRows = False
        Me.dgvRadioList.AllowUserToDeleteRows = False
        Me.dgvRadioList.ReadOnly = True
        Me.dgvRadioList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRadioList.MultiSelect = False
        '
        'panelCA4
        '
        Me.panelCA4.Controls.Add(Label_txtSumCa)
        Me.panelCA4.Controls.Add(Me.txtSumCa)
        Me.panelCA4.Controls.Add(Label_txtSumRadio)
        Me.panelCA4.Controls.Add(Me.txtSumRadio)
        Me.panelCA4.Controls.Add(Label_txtSumCaOther)
        Me.panelCA4.Controls.Add(Me.txtSumCaOther)
        Me.panelCA4.Controls.Add(Label_txtSumCaRadio)
        Me.panelCA4.Controls.Add(Me.txtSumCaRadio)
        Me.panelCA4.Location = New System.Drawing.Point(8, 628)
        Me.panelCA4.Name = "panelCA4"
        Me.panelCA4.Size = New System.Drawing.Size(944, 38)
        Me.panelCA4.TabIndex = 4
        Me.panelCA4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtSumCa
        '
        Label_txtSumCa.Location = New System.Drawing.Point(6, 7)
        Label_txtSumCa.Name = "Label_txtSumCa"
        Label_txtSumCa.Size = New System.Drawing.Size(102, 18)
        Label_txtSumCa.Text = "รวมเคมีบำบัด"
        '
        'txtSumCa
        '
        Me.txtSumCa.Location = New System.Drawing.Point(112, 4)
        Me.txtSumCa.Name = "txtSumCa"
        Me.txtSumCa.Size = New System.Drawing.Size(90, 22)
        Me.txtSumCa.TabIndex = 0
        Me.txtSumCa.UseUpDownAsTab = True
        '
        'Label_txtSumRadio
        '
        Label_txtSumRadio.Location = New System.Drawing.Point(214, 7)
        Label_txtSumRadio.Name = "Label_txtSumRadio"
        Label_txtSumRadio.Size = New System.Drawing.Size(110, 18)
        Label_txtSumRadio.Text = "รวมรังสีรักษา"
        '
        'txtSumRadio
        '
        Me.txtSumRadio.Location = New System.Drawing.Point(328, 4)
        Me.txtSumRadio.Name = "txtSumRadio"
        Me.txtSumRadio.Size = New System.Drawing.Size(90, 22)
        Me.txtSumRadio.TabIndex = 1
        Me.txtSumRadio.UseUpDownAsTab = True
        '
        'Label_txtSumCaOther
        '
        Label_txtSumCaOther.Location = New System.Drawing.Point(430, 7)
        Label_txtSumCaOther.Name = "Label_txtSumCaOther"
        Label_txtSumCaOther.Size = New System.Drawing.Size(56, 18)
        Label_txtSumCaOther.Text = "อื่นๆ"
        '
        'txtSumCaOther
        '
        Me.txtSumCaOther.Location = New System.Drawing.Point(490, 4)
        Me.txtSumCaOther.Name = "txtSumCaOther"
        Me.txtSumCaOther.Size = New System.Drawing.Size(90, 22)
        Me.txtSumCaOther.TabIndex = 2
        Me.txtSumCaOther.UseUpDownAsTab = True
        '
        'Label_txtSumCaRadio
        '
        Label_txtSumCaRadio.Location = New System.Drawing.Point(592, 7)
        Label_txtSumCaRadio.Name = "Label_txtSumCaRadio"
        Label_txtSumCaRadio.Size = New System.Drawing.Size(86, 18)
        Label_txtSumCaRadio.Text = "รวมทั้งหมด"
        '
        'txtSumCaRadio
        '
        Me.txtSumCaRadio.Location = New System.Drawing.Point(682, 4)
        Me.txtSumCaRadio.Name = "txtSumCaRadio"
        Me.txtSumCaRadio.Size = New System.Drawing.Size(90, 22)
        Me.txtSumCaRadio.TabIndex = 3
        Me.txtSumCaRadio.UseUpDownAsTab = True
        '
        'panelLL
        '
        Me.panelLL.Controls.Add(Label_cboLeukemiaType)
        Me.panelLL.Controls.Add(Me.cboLeukemiaType)
        Me.panelLL.Controls.Add(Label_cboLeukemiaProtocol)
        Me.panelLL.Controls.Add(Me.cboLeukemiaProtocol)
        Me.panelLL.Controls.Add(Label_txtLLCycle)
        Me.panelLL.Controls.Add(Me.txtLLCycle)
        Me.panelLL.Controls.Add(Label_txtLLPrice)
        Me.panelLL.Controls.Add(Me.txtLLPrice)
        Me.panelLL.Location = New System.Drawing.Point(8, 672)
        Me.panelLL.Name = "panelLL"
        Me.panelLL.Size = New System.Drawing.Size(944, 68)
        Me.panelLL.TabIndex = 5
        Me.panelLL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_cboLeukemiaType
        '
        Label_cboLeukemiaType.Location = New System.Drawing.Point(6, 7)
        Label_cboLeukemiaType.Name = "Label_cboLeukemiaType"
        Label_cboLeukemiaType.Size = New System.Drawing.Size(142, 18)
        Label_cboLeukemiaType.Text = "Lymphoma/Leukemia"
        '
        'cboLeukemiaType
        '
        Me.cboLeukemiaType.Location = New System.Drawing.Point(152, 4)
        Me.cboLeukemiaType.Name = "cboLeukemiaType"
        Me.cboLeukemiaType.Size = New System.Drawing.Size(220, 24)
        Me.cboLeukemiaType.TabIndex = 0
        '
        'Label_cboLeukemiaProtocol
        '
        Label_cboLeukemiaProtocol.Location = New System.Drawing.Point(384, 7)
        Label_cboLeukemiaProtocol.Name = "Label_cboLeukemiaProtocol"
        Label_cboLeukemiaProtocol.Size = New System.Drawing.Size(70, 18)
        Label_cboLeukemiaProtocol.Text = "Protocol"
        '
        'cboLeukemiaProtocol
        '
        Me.cboLeukemiaProtocol.Location = New System.Drawing.Point(458, 4)
        Me.cboLeukemiaProtocol.Name = "cboLeukemiaProtocol"
        Me.cboLeukemiaProtocol.Size = New System.Drawing.Size(220, 24)
        Me.cboLeukemiaProtocol.TabIndex = 1
        '
        'Label_txtLLCycle
        '
        Label_txtLLCycle.Location = New System.Drawing.Point(690, 7)
        Label_txtLLCycle.Name = "Label_txtLLCycle"
        Label_txtLLCycle.Size = New System.Drawing.Size(94, 18)
        Label_txtLLCycle.Text = "จำนวน Cycle"
        '
        'txtLLCycle
        '
        Me.txtLLCycle.Location = New System.Drawing.Point(788, 4)
        Me.txtLLCycle.Name = "txtLLCycle"
        Me.txtLLCycle.Size = New System.Drawing.Size(90, 22)
        Me.txtLLCycle.TabIndex = 2
        Me.txtLLCycle.UseUpDownAsTab = True
        '
        'Label_txtLLPrice
        '
        Label_txtLLPrice.Location = New System.Drawing.Point(6, 37)
        Label_txtLLPrice.Name = "Label_txtLLPrice"
        Label_txtLLPrice.Size = New System.Drawing.Size(86, 18)
        Label_txtLLPrice.Text = "ราคา/Cycle"
        '
        'txtLLPrice
        '
        Me.txtLLPrice.Location = New System.Drawing.Point(96, 34)
        Me.txtLLPrice.Name = "txtLLPrice"
        Me.txtLLPrice.Size = New System.Drawing.Size(90, 22)
        Me.txtLLPrice.TabIndex = 3
        Me.txtLLPrice.UseUpDownAsTab = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.PanelPPCOM)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.TabIndex = 5
        Me.TabPage5.Text = "PP (F6)"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'PanelPPCOM
        '
        Me.PanelPPCOM.Controls.Add(Label_cboPPP)
        Me.PanelPPCOM.Controls.Add(Me.cboPPP)
        Me.PanelPPCOM.Controls.Add(Label_cboPPPDetail)
        Me.PanelPPCOM.Controls.Add(Me.cboPPPDetail)
        Me.PanelPPCOM.Controls.Add(Label_txtNums_PP)
        Me.PanelPPCOM.Controls.Add(Me.txtNums_PP)
        Me.PanelPPCOM.Controls.Add(Label_txtCost_PP)
        Me.PanelPPCOM.Controls.Add(Me.txtCost_PP)
        Me.PanelPPCOM.Controls.Add(Me.Panel1)
        Me.PanelPPCOM.Controls.Add(Label_DateGnant)
        Me.PanelPPCOM.Controls.Add(Me.DateGnant)
        Me.PanelPPCOM.Controls.Add(Me.Label207)
        Me.PanelPPCOM.Controls.Add(Label_txt_numANC)
        Me.PanelPPCOM.Controls.Add(Me.txt_numANC)
        Me.PanelPPCOM.Controls.Add(Me.Label208)
        Me.PanelPPCOM.Controls.Add(Label_txt_ageANC)
        Me.PanelPPCOM.Controls.Add(Me.txt_ageANC)
        Me.PanelPPCOM.Controls.Add(Me.Label133)
        Me.PanelPPCOM.Controls.Add(Me.rdStatus1)
        Me.PanelPPCOM.Controls.Add(Me.rdStatus2)
        Me.PanelPPCOM.Controls.Add(Label_txtcheckstatus)
        Me.PanelPPCOM.Controls.Add(Me.txtcheckstatus)
        Me.PanelPPCOM.Controls.Add(Label_DateLMP)
        Me.PanelPPCOM.Controls.Add(Me.DateLMP)
        Me.PanelPPCOM.Controls.Add(Me.cmdAdd_PPP)
        Me.PanelPPCOM.Controls.Add(Me.cmdDel_PPP)
        Me.PanelPPCOM.Controls.Add(Me.btnPPEdit)
        Me.PanelPPCOM.Controls.Add(Me.btnPPUpdate)
        Me.PanelPPCOM.Controls.Add(Me.dgvPPCom)
        Me.PanelPPCOM.Controls.Add(Label_txtTotal_PPCom)
        Me.PanelPPCOM.Controls.Add(Me.txtTotal_PPCom)
        Me.PanelPPCOM.Controls.Add(Me.pnlLab)
        Me.PanelPPCOM.Name = "PanelPPCOM"
        Me.PanelPPCOM.TabIndex = 0
        Me.PanelPPCOM.AutoScroll = True
        Me.PanelPPCOM.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'Label_cboPPP
        '
        Label_cboPPP.Location = New System.Drawing.Point(8, 11)
        Label_cboPPP.Name = "Label_cboPPP"
        Label_cboPPP.Size = New System.Drawing.Size(118, 18)
        Label_cboPPP.Text = "กลุ่มบริการ PP"
        '
        'cboPPP
        '
        Me.cboPPP.Location = New System.Drawing.Point(130, 8)
        Me.cboPPP.Name = "cboPPP"
        Me.cboPPP.Size = New System.Drawing.Size(350, 24)
        Me.cboPPP.TabIndex = 0
        '
        'Label_cboPPPDetail
        '
        Label_cboPPPDetail.Location = New System.Drawing.Point(8, 41)
        Label_cboPPPDetail.Name = "Label_cboPPPDetail"
        Label_cboPPPDetail.Size = New System.Drawing.Size(56, 18)
        Label_cboPPPDetail.Text = "รายการ"
        '
        'cboPPPDetail
        '
        Me.cboPPPDetail.Location = New System.Drawing.Point(68, 38)
        Me.cboPPPDetail.Name = "cboPPPDetail"
        Me.cboPPPDetail.Size = New System.Drawing.Size(450, 24)
        Me.cboPPPDetail.TabIndex = 1
        '
        'Label_txtNums_PP
        '
        Label_txtNums_PP.Location = New System.Drawing.Point(8, 71)
        Label_txtNums_PP.Name = "Label_txtNums_PP"
        Label_txtNums_PP.Size = New System.Drawing.Size(56, 18)
        Label_txtNums_PP.Text = "จำนวน"
        '
        'txtNums_PP
        '
        Me.txtNums_PP.Location = New System.Drawing.Point(68, 68)
        Me.txtNums_PP.Name = "txtNums_PP"
        Me.txtNums_PP.Size = New System.Drawing.Size(90, 22)
        Me.txtNums_PP.TabIndex = 2
        Me.txtNums_PP.UseUpDownAsTab = True
        '
        'Label_txtCost_PP
        '
        Label_txtCost_PP.Location = New System.Drawing.Point(170, 71)
        Label_txtCost_PP.Name = "Label_txtCost_PP"
        Label_txtCost_PP.Size = New System.Drawing.Size(86, 18)
        Label_txtCost_PP.Text = "ค่าใช้จ่าย"
        '
        'txtCost_PP
        '
        Me.txtCost_PP.Location = New System.Drawing.Point(260, 68)
        Me.txtCost_PP.Name = "txtCost_PP"
        Me.txtCost_PP.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_PP.TabIndex = 3
        Me.txtCost_PP.UseUpDownAsTab = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Label_DateChildDob)
        Me.Panel1.Controls.Add(Me.DateChildDob)
        Me.Panel1.Location = New System.Drawing.Point(8, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(944, 38)
        Me.Panel1.TabIndex = 4
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_DateChildDob
        '
        Label_DateChildDob.Location = New System.Drawing.Point(6, 7)
        Label_DateChildDob.Name = "Label_DateChildDob"
        Label_DateChildDob.Size = New System.Drawing.Size(94, 18)
        Label_DateChildDob.Text = "วันเกิดเด็ก"
        '
        'DateChildDob
        '
        Me.DateChildDob.Location = New System.Drawing.Point(104, 4)
        Me.DateChildDob.Name = "DateChildDob"
        Me.DateChildDob.Size = New System.Drawing.Size(110, 22)
        Me.DateChildDob.TabIndex = 0
        Me.DateChildDob.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateChildDob.DropDownCalendar.Name = ""
        Me.DateChildDob.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateChildDob.DropDownCalendar.TabIndex = 0
        Me.DateChildDob.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateChildDob.ShowNullButton = True
        '
        'Label_DateGnant
        '
        Label_DateGnant.Location = New System.Drawing.Point(8, 143)
        Label_DateGnant.Name = "Label_DateGnant"
        Label_DateGnant.Size = New System.Drawing.Size(126, 18)
        Label_DateGnant.Text = "วันที่ตรวจครรภ์"
        '
        'DateGnant
        '
        Me.DateGnant.Location = New System.Drawing.Point(138, 140)
        Me.DateGnant.Name = "DateGnant"
        Me.DateGnant.Size = New System.Drawing.Size(110, 22)
        Me.DateGnant.TabIndex = 5
        Me.DateGnant.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateGnant.DropDownCalendar.Name = ""
        Me.DateGnant.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateGnant.DropDownCalendar.TabIndex = 0
        Me.DateGnant.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateGnant.ShowNullButton = True
        '
        'Label207
        '
        Me.Label207.Location = New System.Drawing.Point(260, 140)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(60, 20)
        Me.Label207.TabIndex = 6
        Me.Label207.Text = "ครรภ์ที่"
        '
        'Label_txt_numANC
        '
        Label_txt_numANC.Location = New System.Drawing.Point(332, 143)
        Label_txt_numANC.Name = "Label_txt_numANC"
        Label_txt_numANC.Size = New System.Drawing.Size(70, 18)
        Label_txt_numANC.Text = "ครรภ์ที่"
        '
        'txt_numANC
        '
        Me.txt_numANC.Location = New System.Drawing.Point(406, 140)
        Me.txt_numANC.Name = "txt_numANC"
        Me.txt_numANC.Size = New System.Drawing.Size(90, 22)
        Me.txt_numANC.TabIndex = 7
        Me.txt_numANC.UseUpDownAsTab = True
        '
        'Label208
        '
        Me.Label208.Location = New System.Drawing.Point(508, 140)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(70, 20)
        Me.Label208.TabIndex = 8
        Me.Label208.Text = "อายุครรภ์"
        '
        'Label_txt_ageANC
        '
        Label_txt_ageANC.Location = New System.Drawing.Point(590, 143)
        Label_txt_ageANC.Name = "Label_txt_ageANC"
        Label_txt_ageANC.Size = New System.Drawing.Size(158, 18)
        Label_txt_ageANC.Text = "อายุครรภ์ (สัปดาห์)"
        '
        'txt_ageANC
        '
        Me.txt_ageANC.Location = New System.Drawing.Point(752, 140)
        Me.txt_ageANC.Name = "txt_ageANC"
        Me.txt_ageANC.Size = New System.Drawing.Size(90, 22)
        Me.txt_ageANC.TabIndex = 9
        Me.txt_ageANC.UseUpDownAsTab = True
        '
        'Label133
        '
        Me.Label133.Location = New System.Drawing.Point(8, 168)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(80, 20)
        Me.Label133.TabIndex = 10
        Me.Label133.Text = "ผลการตรวจ"
        '
        'rdStatus1
        '
        Me.rdStatus1.Location = New System.Drawing.Point(100, 168)
        Me.rdStatus1.Name = "rdStatus1"
        Me.rdStatus1.Size = New System.Drawing.Size(150, 22)
        Me.rdStatus1.TabIndex = 11
        Me.rdStatus1.Text = "ปกติ"
        Me.rdStatus1.UseVisualStyleBackColor = True
        '
        'rdStatus2
        '
        Me.rdStatus2.Location = New System.Drawing.Point(262, 168)
        Me.rdStatus2.Name = "rdStatus2"
        Me.rdStatus2.Size = New System.Drawing.Size(150, 22)
        Me.rdStatus2.TabIndex = 12
        Me.rdStatus2.Text = "ผิดปกติ"
        Me.rdStatus2.UseVisualStyleBackColor = True
        '
        'Label_txtcheckstatus
        '
        Label_txtcheckstatus.Location = New System.Drawing.Point(424, 171)
        Label_txtcheckstatus.Name = "Label_txtcheckstatus"
        Label_txtcheckstatus.Size = New System.Drawing.Size(56, 18)
        Label_txtcheckstatus.Text = "ผลตรวจ"
        '
        'txtcheckstatus
        '
        Me.txtcheckstatus.Location = New System.Drawing.Point(484, 168)
        Me.txtcheckstatus.Name = "txtcheckstatus"
        Me.txtcheckstatus.Size = New System.Drawing.Size(90, 22)
        Me.txtcheckstatus.TabIndex = 13
        Me.txtcheckstatus.UseUpDownAsTab = True
        '
        'Label_DateLMP
        '
        Label_DateLMP.Location = New System.Drawing.Point(586, 171)
        Label_DateLMP.Name = "Label_DateLMP"
        Label_DateLMP.Size = New System.Drawing.Size(56, 18)
        Label_DateLMP.Text = "LMP"
        '
        'DateLMP
        '
        Me.DateLMP.Location = New System.Drawing.Point(646, 168)
        Me.DateLMP.Name = "DateLMP"
        Me.DateLMP.Size = New System.Drawing.Size(110, 22)
        Me.DateLMP.TabIndex = 14
        Me.DateLMP.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateLMP.DropDownCalendar.Name = ""
        Me.DateLMP.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateLMP.DropDownCalendar.TabIndex = 0
        Me.DateLMP.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateLMP.ShowNullButton = True
        '
        'cmdAdd_PPP
        '
        Me.cmdAdd_PPP.Location = New System.Drawing.Point(8, 196)
        Me.cmdAdd_PPP.Name = "cmdAdd_PPP"
        Me.cmdAdd_PPP.Size = New System.Drawing.Size(120, 26)
        Me.cmdAdd_PPP.TabIndex = 15
        Me.cmdAdd_PPP.Text = "เพิ่ม"
        Me.cmdAdd_PPP.UseVisualStyleBackColor = True
        '
        'cmdDel_PPP
        '
        Me.cmdDel_PPP.Location = New System.Drawing.Point(140, 196)
        Me.cmdDel_PPP.Name = "cmdDel_PPP"
        Me.cmdDel_PPP.Size = New System.Drawing.Size(120, 26)
        Me.cmdDel_PPP.TabIndex = 16
        Me.cmdDel_PPP.Text = "ลบ"
        Me.cmdDel_PPP.UseVisualStyleBackColor = True
        '
        'btnPPEdit
        '
        Me.btnPPEdit.Location = New System.Drawing.Point(272, 196)
        Me.btnPPEdit.Name = "btnPPEdit"
        Me.btnPPEdit.Size = New System.Drawing.Size(120, 26)
        Me.btnPPEdit.TabIndex = 17
        Me.btnPPEdit.Text = "แก้ไข"
        Me.btnPPEdit.UseVisualStyleBackColor = True
        '
        'btnPPUpdate
        '
        Me.btnPPUpdate.Location = New System.Drawing.Point(404, 196)
        Me.btnPPUpdate.Name = "btnPPUpdate"
        Me.btnPPUpdate.Size = New System.Drawing.Size(120, 26)
        Me.btnPPUpdate.TabIndex = 18
        Me.btnPPUpdate.Text = "ปรับปรุง"
        Me.btnPPUpdate.UseVisualStyleBackColor = True
        '
        'dgvPPCom
        '
        Me.dgvPPCom.Location = New System.Drawing.Point(8, 228)
        Me.dgvPPCom.Name = "dgvPPCom"
        Me.dgvPPCom.Size = New System.Drawing.Size(930, 150)
        Me.dgvPPCom.TabIndex = 19
        Me.dgvPPCom.AutoGenerateColumns = False
        Me.dgvPPCom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GRITEMNAMEDataGridViewTextBoxColumn, Me.ITEMNAMEDataGridViewTextBoxColumn, Me.CHILD_DOB, Me.UNITDataGridViewTextBoxColumn, Me.COSTDataGridViewTextBoxColumn1, Me.numgnant, Me.agegnant, Me.CHECKSTATUS, Me.TOTPAY})
        Me.dgvPPCom.AllowUserToAddRows = False
        Me.dgvPPCom.AllowUserToDeleteRows = False
        Me.dgvPPCom.ReadOnly = True
        Me.dgvPPCom.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPPCom.MultiSelect = False
        '
        'Label_txtTotal_PPCom
        '
        Label_txtTotal_PPCom.Location = New System.Drawing.Point(8, 387)
        Label_txtTotal_PPCom.Name = "Label_txtTotal_PPCom"
        Label_txtTotal_PPCom.Size = New System.Drawing.Size(56, 18)
        Label_txtTotal_PPCom.Text = "รวม PP"
        '
        'txtTotal_PPCom
        '
        Me.txtTotal_PPCom.Location = New System.Drawing.Point(68, 384)
        Me.txtTotal_PPCom.Name = "txtTotal_PPCom"
        Me.txtTotal_PPCom.Size = New System.Drawing.Size(90, 22)
        Me.txtTotal_PPCom.TabIndex = 20
        Me.txtTotal_PPCom.UseUpDownAsTab = True
        '
        'pnlLab
        '
        Me.pnlLab.Controls.Add(Me.lblLabRemark)
        Me.pnlLab.Controls.Add(Me.flpLab)
        Me.pnlLab.Location = New System.Drawing.Point(8, 412)
        Me.pnlLab.Name = "pnlLab"
        Me.pnlLab.Size = New System.Drawing.Size(944, 122)
        Me.pnlLab.TabIndex = 21
        Me.pnlLab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'lblLabRemark
        '
        Me.lblLabRemark.Location = New System.Drawing.Point(6, 4)
        Me.lblLabRemark.Name = "lblLabRemark"
        Me.lblLabRemark.Size = New System.Drawing.Size(300, 20)
        Me.lblLabRemark.TabIndex = 0
        Me.lblLabRemark.Text = "ผล Lab"
        '
        'flpLab
        '
        Me.flpLab.Location = New System.Drawing.Point(6, 30)
        Me.flpLab.Name = "flpLab"
        Me.flpLab.Size = New System.Drawing.Size(900, 80)
        Me.flpLab.TabIndex = 1
        '
        'TabPageService
        '
        Me.TabPageService.Controls.Add(Me.PanelServiceCost)
        Me.TabPageService.Name = "TabPageService"
        Me.TabPageService.TabIndex = 6
        Me.TabPageService.Text = "ค่าใช้จ่าย (F7)"
        Me.TabPageService.UseVisualStyleBackColor = True
        '
        'PanelServiceCost
        '
        Me.PanelServiceCost.Controls.Add(Me.PanelServiceCost1)
        Me.PanelServiceCost.Controls.Add(Me.PanelServiceCost2)
        Me.PanelServiceCost.Controls.Add(Me.PanelServiceCost3)
        Me.PanelServiceCost.Controls.Add(Me.pnlDrugF7)
        Me.PanelServiceCost.Controls.Add(Me.cmdFindInstrument)
        Me.PanelServiceCost.Controls.Add(Me.cmdFindOth)
        Me.PanelServiceCost.Controls.Add(Me.cmdFindIcu)
        Me.PanelServiceCost.Controls.Add(Me.cmdFindMedsup)
        Me.PanelServiceCost.Controls.Add(Me.cmdSev6)
        Me.PanelServiceCost.Controls.Add(Me.cmdSev7)
        Me.PanelServiceCost.Controls.Add(Me.cmdSev8)
        Me.PanelServiceCost.Controls.Add(Me.cmdSev12)
        Me.PanelServiceCost.Controls.Add(Me.cmdSev13)
        Me.PanelServiceCost.Controls.Add(Me.cmdSev15)
        Me.PanelServiceCost.Controls.Add(Me.btnReCalculateF7)
        Me.PanelServiceCost.Controls.Add(Me.Panel3)
        Me.PanelServiceCost.Controls.Add(Me.Panel4)
        Me.PanelServiceCost.Controls.Add(Me.Panel9)
        Me.PanelServiceCost.Name = "PanelServiceCost"
        Me.PanelServiceCost.TabIndex = 0
        Me.PanelServiceCost.AutoScroll = True
        Me.PanelServiceCost.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'PanelServiceCost1
        '
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV01)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV01)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV01U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV02)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV02)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV02U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV03)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV03)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV03U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV04)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV04)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV04U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV05)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV05)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV05U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV06)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV06)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV06U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV07)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV07)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV07U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV08)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV08)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV08U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV09)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV09)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV09U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV10)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV10)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV10U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV11)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV11)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV11U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV12)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV12)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV12U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV13)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV13)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV13U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV14)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV14)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV14U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV15)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV15)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV15U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV16)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV16)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV16U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV17)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV17)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV17U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV18)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV18)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV18U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SEV19)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV19)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SEV19U)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_PPCom)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_PPCom)
        Me.PanelServiceCost1.Controls.Add(Label_txtCost_SUMSALL)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SUMSALL)
        Me.PanelServiceCost1.Controls.Add(Me.txtCost_SUMSALLU)
        Me.PanelServiceCost1.Location = New System.Drawing.Point(8, 8)
        Me.PanelServiceCost1.Name = "PanelServiceCost1"
        Me.PanelServiceCost1.Size = New System.Drawing.Size(944, 234)
        Me.PanelServiceCost1.TabIndex = 0
        Me.PanelServiceCost1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_SEV01
        '
        Label_txtCost_SEV01.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_SEV01.Name = "Label_txtCost_SEV01"
        Label_txtCost_SEV01.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV01.Text = "SEV01"
        '
        'txtCost_SEV01
        '
        Me.txtCost_SEV01.Location = New System.Drawing.Point(66, 4)
        Me.txtCost_SEV01.Name = "txtCost_SEV01"
        Me.txtCost_SEV01.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV01.TabIndex = 0
        Me.txtCost_SEV01.UseUpDownAsTab = True
        '
        'txtCost_SEV01U
        '
        Me.txtCost_SEV01U.Location = New System.Drawing.Point(160, 4)
        Me.txtCost_SEV01U.Name = "txtCost_SEV01U"
        Me.txtCost_SEV01U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV01U.TabIndex = 1
        Me.txtCost_SEV01U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV02
        '
        Label_txtCost_SEV02.Location = New System.Drawing.Point(262, 7)
        Label_txtCost_SEV02.Name = "Label_txtCost_SEV02"
        Label_txtCost_SEV02.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV02.Text = "SEV02"
        '
        'txtCost_SEV02
        '
        Me.txtCost_SEV02.Location = New System.Drawing.Point(322, 4)
        Me.txtCost_SEV02.Name = "txtCost_SEV02"
        Me.txtCost_SEV02.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV02.TabIndex = 2
        Me.txtCost_SEV02.UseUpDownAsTab = True
        '
        'txtCost_SEV02U
        '
        Me.txtCost_SEV02U.Location = New System.Drawing.Point(416, 4)
        Me.txtCost_SEV02U.Name = "txtCost_SEV02U"
        Me.txtCost_SEV02U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV02U.TabIndex = 3
        Me.txtCost_SEV02U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV03
        '
        Label_txtCost_SEV03.Location = New System.Drawing.Point(518, 7)
        Label_txtCost_SEV03.Name = "Label_txtCost_SEV03"
        Label_txtCost_SEV03.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV03.Text = "SEV03"
        '
        'txtCost_SEV03
        '
        Me.txtCost_SEV03.Location = New System.Drawing.Point(578, 4)
        Me.txtCost_SEV03.Name = "txtCost_SEV03"
        Me.txtCost_SEV03.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV03.TabIndex = 4
        Me.txtCost_SEV03.UseUpDownAsTab = True
        '
        'txtCost_SEV03U
        '
        Me.txtCost_SEV03U.Location = New System.Drawing.Point(672, 4)
        Me.txtCost_SEV03U.Name = "txtCost_SEV03U"
        Me.txtCost_SEV03U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV03U.TabIndex = 5
        Me.txtCost_SEV03U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV04
        '
        Label_txtCost_SEV04.Location = New System.Drawing.Point(6, 35)
        Label_txtCost_SEV04.Name = "Label_txtCost_SEV04"
        Label_txtCost_SEV04.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV04.Text = "SEV04"
        '
        'txtCost_SEV04
        '
        Me.txtCost_SEV04.Location = New System.Drawing.Point(66, 32)
        Me.txtCost_SEV04.Name = "txtCost_SEV04"
        Me.txtCost_SEV04.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV04.TabIndex = 6
        Me.txtCost_SEV04.UseUpDownAsTab = True
        '
        'txtCost_SEV04U
        '
        Me.txtCost_SEV04U.Location = New System.Drawing.Point(160, 32)
        Me.txtCost_SEV04U.Name = "txtCost_SEV04U"
        Me.txtCost_SEV04U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV04U.TabIndex = 7
        Me.txtCost_SEV04U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV05
        '
        Label_txtCost_SEV05.Location = New System.Drawing.Point(262, 35)
        Label_txtCost_SEV05.Name = "Label_txtCost_SEV05"
        Label_txtCost_SEV05.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV05.Text = "SEV05"
        '
        'txtCost_SEV05
        '
        Me.txtCost_SEV05.Location = New System.Drawing.Point(322, 32)
        Me.txtCost_SEV05.Name = "txtCost_SEV05"
        Me.txtCost_SEV05.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV05.TabIndex = 8
        Me.txtCost_SEV05.UseUpDownAsTab = True
        '
        'txtCost_SEV05U
        '
        Me.txtCost_SEV05U.Location = New System.Drawing.Point(416, 32)
        Me.txtCost_SEV05U.Name = "txtCost_SEV05U"
        Me.txtCost_SEV05U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV05U.TabIndex = 9
        Me.txtCost_SEV05U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV06
        '
        Label_txtCost_SEV06.Location = New System.Drawing.Point(518, 35)
        Label_txtCost_SEV06.Name = "Label_txtCost_SEV06"
        Label_txtCost_SEV06.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV06.Text = "SEV06"
        '
        'txtCost_SEV06
        '
        Me.txtCost_SEV06.Location = New System.Drawing.Point(578, 32)
        Me.txtCost_SEV06.Name = "txtCost_SEV06"
        Me.txtCost_SEV06.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV06.TabIndex = 10
        Me.txtCost_SEV06.UseUpDownAsTab = True
        '
        'txtCost_SEV06U
        '
        Me.txtCost_SEV06U.Location = New System.Drawing.Point(672, 32)
        Me.txtCost_SEV06U.Name = "txtCost_SEV06U"
        Me.txtCost_SEV06U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV06U.TabIndex = 11
        Me.txtCost_SEV06U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV07
        '
        Label_txtCost_SEV07.Location = New System.Drawing.Point(6, 63)
        Label_txtCost_SEV07.Name = "Label_txtCost_SEV07"
        Label_txtCost_SEV07.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV07.Text = "SEV07"
        '
        'txtCost_SEV07
        '
        Me.txtCost_SEV07.Location = New System.Drawing.Point(66, 60)
        Me.txtCost_SEV07.Name = "txtCost_SEV07"
        Me.txtCost_SEV07.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV07.TabIndex = 12
        Me.txtCost_SEV07.UseUpDownAsTab = True
        '
        'txtCost_SEV07U
        '
        Me.txtCost_SEV07U.Location = New System.Drawing.Point(160, 60)
        Me.txtCost_SEV07U.Name = "txtCost_SEV07U"
        Me.txtCost_SEV07U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV07U.TabIndex = 13
        Me.txtCost_SEV07U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV08
        '
        Label_txtCost_SEV08.Location = New System.Drawing.Point(262, 63)
        Label_txtCost_SEV08.Name = "Label_txtCost_SEV08"
        Label_txtCost_SEV08.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV08.Text = "SEV08"
        '
        'txtCost_SEV08
        '
        Me.txtCost_SEV08.Location = New System.Drawing.Point(322, 60)
        Me.txtCost_SEV08.Name = "txtCost_SEV08"
        Me.txtCost_SEV08.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV08.TabIndex = 14
        Me.txtCost_SEV08.UseUpDownAsTab = True
        '
        'txtCost_SEV08U
        '
        Me.txtCost_SEV08U.Location = New System.Drawing.Point(416, 60)
        Me.txtCost_SEV08U.Name = "txtCost_SEV08U"
        Me.txtCost_SEV08U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV08U.TabIndex = 15
        Me.txtCost_SEV08U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV09
        '
        Label_txtCost_SEV09.Location = New System.Drawing.Point(518, 63)
        Label_txtCost_SEV09.Name = "Label_txtCost_SEV09"
        Label_txtCost_SEV09.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV09.Text = "SEV09"
        '
        'txtCost_SEV09
        '
        Me.txtCost_SEV09.Location = New System.Drawing.Point(578, 60)
        Me.txtCost_SEV09.Name = "txtCost_SEV09"
        Me.txtCost_SEV09.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV09.TabIndex = 16
        Me.txtCost_SEV09.UseUpDownAsTab = True
        '
        'txtCost_SEV09U
        '
        Me.txtCost_SEV09U.Location = New System.Drawing.Point(672, 60)
        Me.txtCost_SEV09U.Name = "txtCost_SEV09U"
        Me.txtCost_SEV09U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV09U.TabIndex = 17
        Me.txtCost_SEV09U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV10
        '
        Label_txtCost_SEV10.Location = New System.Drawing.Point(6, 91)
        Label_txtCost_SEV10.Name = "Label_txtCost_SEV10"
        Label_txtCost_SEV10.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV10.Text = "SEV10"
        '
        'txtCost_SEV10
        '
        Me.txtCost_SEV10.Location = New System.Drawing.Point(66, 88)
        Me.txtCost_SEV10.Name = "txtCost_SEV10"
        Me.txtCost_SEV10.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV10.TabIndex = 18
        Me.txtCost_SEV10.UseUpDownAsTab = True
        '
        'txtCost_SEV10U
        '
        Me.txtCost_SEV10U.Location = New System.Drawing.Point(160, 88)
        Me.txtCost_SEV10U.Name = "txtCost_SEV10U"
        Me.txtCost_SEV10U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV10U.TabIndex = 19
        Me.txtCost_SEV10U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV11
        '
        Label_txtCost_SEV11.Location = New System.Drawing.Point(262, 91)
        Label_txtCost_SEV11.Name = "Label_txtCost_SEV11"
        Label_txtCost_SEV11.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV11.Text = "SEV11"
        '
        'txtCost_SEV11
        '
        Me.txtCost_SEV11.Location = New System.Drawing.Point(322, 88)
        Me.txtCost_SEV11.Name = "txtCost_SEV11"
        Me.txtCost_SEV11.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV11.TabIndex = 20
        Me.txtCost_SEV11.UseUpDownAsTab = True
        '
        'txtCost_SEV11U
        '
        Me.txtCost_SEV11U.Location = New System.Drawing.Point(416, 88)
        Me.txtCost_SEV11U.Name = "txtCost_SEV11U"
        Me.txtCost_SEV11U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV11U.TabIndex = 21
        Me.txtCost_SEV11U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV12
        '
        Label_txtCost_SEV12.Location = New System.Drawing.Point(518, 91)
        Label_txtCost_SEV12.Name = "Label_txtCost_SEV12"
        Label_txtCost_SEV12.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV12.Text = "SEV12"
        '
        'txtCost_SEV12
        '
        Me.txtCost_SEV12.Location = New System.Drawing.Point(578, 88)
        Me.txtCost_SEV12.Name = "txtCost_SEV12"
        Me.txtCost_SEV12.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV12.TabIndex = 22
        Me.txtCost_SEV12.UseUpDownAsTab = True
        '
        'txtCost_SEV12U
        '
        Me.txtCost_SEV12U.Location = New System.Drawing.Point(672, 88)
        Me.txtCost_SEV12U.Name = "txtCost_SEV12U"
        Me.txtCost_SEV12U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV12U.TabIndex = 23
        Me.txtCost_SEV12U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV13
        '
        Label_txtCost_SEV13.Location = New System.Drawing.Point(6, 119)
        Label_txtCost_SEV13.Name = "Label_txtCost_SEV13"
        Label_txtCost_SEV13.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV13.Text = "SEV13"
        '
        'txtCost_SEV13
        '
        Me.txtCost_SEV13.Location = New System.Drawing.Point(66, 116)
        Me.txtCost_SEV13.Name = "txtCost_SEV13"
        Me.txtCost_SEV13.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV13.TabIndex = 24
        Me.txtCost_SEV13.UseUpDownAsTab = True
        '
        'txtCost_SEV13U
        '
        Me.txtCost_SEV13U.Location = New System.Drawing.Point(160, 116)
        Me.txtCost_SEV13U.Name = "txtCost_SEV13U"
        Me.txtCost_SEV13U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV13U.TabIndex = 25
        Me.txtCost_SEV13U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV14
        '
        Label_txtCost_SEV14.Location = New System.Drawing.Point(262, 119)
        Label_txtCost_SEV14.Name = "Label_txtCost_SEV14"
        Label_txtCost_SEV14.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV14.Text = "SEV14"
        '
        'txtCost_SEV14
        '
        Me.txtCost_SEV14.Location = New System.Drawing.Point(322, 116)
        Me.txtCost_SEV14.Name = "txtCost_SEV14"
        Me.txtCost_SEV14.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV14.TabIndex = 26
        Me.txtCost_SEV14.UseUpDownAsTab = True
        '
        'txtCost_SEV14U
        '
        Me.txtCost_SEV14U.Location = New System.Drawing.Point(416, 116)
        Me.txtCost_SEV14U.Name = "txtCost_SEV14U"
        Me.txtCost_SEV14U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV14U.TabIndex = 27
        Me.txtCost_SEV14U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV15
        '
        Label_txtCost_SEV15.Location = New System.Drawing.Point(518, 119)
        Label_txtCost_SEV15.Name = "Label_txtCost_SEV15"
        Label_txtCost_SEV15.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV15.Text = "SEV15"
        '
        'txtCost_SEV15
        '
        Me.txtCost_SEV15.Location = New System.Drawing.Point(578, 116)
        Me.txtCost_SEV15.Name = "txtCost_SEV15"
        Me.txtCost_SEV15.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV15.TabIndex = 28
        Me.txtCost_SEV15.UseUpDownAsTab = True
        '
        'txtCost_SEV15U
        '
        Me.txtCost_SEV15U.Location = New System.Drawing.Point(672, 116)
        Me.txtCost_SEV15U.Name = "txtCost_SEV15U"
        Me.txtCost_SEV15U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV15U.TabIndex = 29
        Me.txtCost_SEV15U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV16
        '
        Label_txtCost_SEV16.Location = New System.Drawing.Point(6, 147)
        Label_txtCost_SEV16.Name = "Label_txtCost_SEV16"
        Label_txtCost_SEV16.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV16.Text = "SEV16"
        '
        'txtCost_SEV16
        '
        Me.txtCost_SEV16.Location = New System.Drawing.Point(66, 144)
        Me.txtCost_SEV16.Name = "txtCost_SEV16"
        Me.txtCost_SEV16.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV16.TabIndex = 30
        Me.txtCost_SEV16.UseUpDownAsTab = True
        '
        'txtCost_SEV16U
        '
        Me.txtCost_SEV16U.Location = New System.Drawing.Point(160, 144)
        Me.txtCost_SEV16U.Name = "txtCost_SEV16U"
        Me.txtCost_SEV16U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV16U.TabIndex = 31
        Me.txtCost_SEV16U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV17
        '
        Label_txtCost_SEV17.Location = New System.Drawing.Point(262, 147)
        Label_txtCost_SEV17.Name = "Label_txtCost_SEV17"
        Label_txtCost_SEV17.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV17.Text = "SEV17"
        '
        'txtCost_SEV17
        '
        Me.txtCost_SEV17.Location = New System.Drawing.Point(322, 144)
        Me.txtCost_SEV17.Name = "txtCost_SEV17"
        Me.txtCost_SEV17.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV17.TabIndex = 32
        Me.txtCost_SEV17.UseUpDownAsTab = True
        '
        'txtCost_SEV17U
        '
        Me.txtCost_SEV17U.Location = New System.Drawing.Point(416, 144)
        Me.txtCost_SEV17U.Name = "txtCost_SEV17U"
        Me.txtCost_SEV17U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV17U.TabIndex = 33
        Me.txtCost_SEV17U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV18
        '
        Label_txtCost_SEV18.Location = New System.Drawing.Point(518, 147)
        Label_txtCost_SEV18.Name = "Label_txtCost_SEV18"
        Label_txtCost_SEV18.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV18.Text = "SEV18"
        '
        'txtCost_SEV18
        '
        Me.txtCost_SEV18.Location = New System.Drawing.Point(578, 144)
        Me.txtCost_SEV18.Name = "txtCost_SEV18"
        Me.txtCost_SEV18.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV18.TabIndex = 34
        Me.txtCost_SEV18.UseUpDownAsTab = True
        '
        'txtCost_SEV18U
        '
        Me.txtCost_SEV18U.Location = New System.Drawing.Point(672, 144)
        Me.txtCost_SEV18U.Name = "txtCost_SEV18U"
        Me.txtCost_SEV18U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV18U.TabIndex = 35
        Me.txtCost_SEV18U.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV19
        '
        Label_txtCost_SEV19.Location = New System.Drawing.Point(6, 175)
        Label_txtCost_SEV19.Name = "Label_txtCost_SEV19"
        Label_txtCost_SEV19.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV19.Text = "SEV19"
        '
        'txtCost_SEV19
        '
        Me.txtCost_SEV19.Location = New System.Drawing.Point(66, 172)
        Me.txtCost_SEV19.Name = "txtCost_SEV19"
        Me.txtCost_SEV19.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV19.TabIndex = 36
        Me.txtCost_SEV19.UseUpDownAsTab = True
        '
        'txtCost_SEV19U
        '
        Me.txtCost_SEV19U.Location = New System.Drawing.Point(160, 172)
        Me.txtCost_SEV19U.Name = "txtCost_SEV19U"
        Me.txtCost_SEV19U.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV19U.TabIndex = 37
        Me.txtCost_SEV19U.UseUpDownAsTab = True
        '
        'Label_txtCost_PPCom
        '
        Label_txtCost_PPCom.Location = New System.Drawing.Point(6, 203)
        Label_txtCost_PPCom.Name = "Label_txtCost_PPCom"
        Label_txtCost_PPCom.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_PPCom.Text = "PP"
        '
        'txtCost_PPCom
        '
        Me.txtCost_PPCom.Location = New System.Drawing.Point(66, 200)
        Me.txtCost_PPCom.Name = "txtCost_PPCom"
        Me.txtCost_PPCom.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_PPCom.TabIndex = 38
        Me.txtCost_PPCom.UseUpDownAsTab = True
        '
        'Label_txtCost_SUMSALL
        '
        Label_txtCost_SUMSALL.Location = New System.Drawing.Point(168, 203)
        Label_txtCost_SUMSALL.Name = "Label_txtCost_SUMSALL"
        Label_txtCost_SUMSALL.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SUMSALL.Text = "รวม"
        '
        'txtCost_SUMSALL
        '
        Me.txtCost_SUMSALL.Location = New System.Drawing.Point(228, 200)
        Me.txtCost_SUMSALL.Name = "txtCost_SUMSALL"
        Me.txtCost_SUMSALL.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SUMSALL.TabIndex = 39
        Me.txtCost_SUMSALL.UseUpDownAsTab = True
        '
        'txtCost_SUMSALLU
        '
        Me.txtCost_SUMSALLU.Location = New System.Drawing.Point(322, 200)
        Me.txtCost_SUMSALLU.Name = "txtCost_SUMSALLU"
        Me.txtCost_SUMSALLU.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SUMSALLU.TabIndex = 40
        Me.txtCost_SUMSALLU.UseUpDownAsTab = True
        '
        'PanelServiceCost2
        '
        Me.PanelServiceCost2.Controls.Add(Label_txtCost_HC)
        Me.PanelServiceCost2.Controls.Add(Me.txtCost_HC)
        Me.PanelServiceCost2.Controls.Add(Me.txtCost_HCU)
        Me.PanelServiceCost2.Location = New System.Drawing.Point(8, 248)
        Me.PanelServiceCost2.Name = "PanelServiceCost2"
        Me.PanelServiceCost2.Size = New System.Drawing.Size(944, 38)
        Me.PanelServiceCost2.TabIndex = 1
        Me.PanelServiceCost2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_HC
        '
        Label_txtCost_HC.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_HC.Name = "Label_txtCost_HC"
        Label_txtCost_HC.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_HC.Text = "HC"
        '
        'txtCost_HC
        '
        Me.txtCost_HC.Location = New System.Drawing.Point(66, 4)
        Me.txtCost_HC.Name = "txtCost_HC"
        Me.txtCost_HC.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC.TabIndex = 0
        Me.txtCost_HC.UseUpDownAsTab = True
        '
        'txtCost_HCU
        '
        Me.txtCost_HCU.Location = New System.Drawing.Point(160, 4)
        Me.txtCost_HCU.Name = "txtCost_HCU"
        Me.txtCost_HCU.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HCU.TabIndex = 1
        Me.txtCost_HCU.UseUpDownAsTab = True
        '
        'PanelServiceCost3
        '
        Me.PanelServiceCost3.Controls.Add(Label_txtCost_CHARGE_RULE)
        Me.PanelServiceCost3.Controls.Add(Me.txtCost_CHARGE_RULE)
        Me.PanelServiceCost3.Controls.Add(Label_txtCost_CHARGE_SELF)
        Me.PanelServiceCost3.Controls.Add(Me.txtCost_CHARGE_SELF)
        Me.PanelServiceCost3.Location = New System.Drawing.Point(8, 292)
        Me.PanelServiceCost3.Name = "PanelServiceCost3"
        Me.PanelServiceCost3.Size = New System.Drawing.Size(944, 38)
        Me.PanelServiceCost3.TabIndex = 2
        Me.PanelServiceCost3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_CHARGE_RULE
        '
        Label_txtCost_CHARGE_RULE.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_CHARGE_RULE.Name = "Label_txtCost_CHARGE_RULE"
        Label_txtCost_CHARGE_RULE.Size = New System.Drawing.Size(134, 18)
        Label_txtCost_CHARGE_RULE.Text = "ส่วนเกินตามเกณฑ์"
        '
        'txtCost_CHARGE_RULE
        '
        Me.txtCost_CHARGE_RULE.Location = New System.Drawing.Point(144, 4)
        Me.txtCost_CHARGE_RULE.Name = "txtCost_CHARGE_RULE"
        Me.txtCost_CHARGE_RULE.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_CHARGE_RULE.TabIndex = 0
        Me.txtCost_CHARGE_RULE.UseUpDownAsTab = True
        '
        'Label_txtCost_CHARGE_SELF
        '
        Label_txtCost_CHARGE_SELF.Location = New System.Drawing.Point(246, 7)
        Label_txtCost_CHARGE_SELF.Name = "Label_txtCost_CHARGE_SELF"
        Label_txtCost_CHARGE_SELF.Size = New System.Drawing.Size(118, 18)
        Label_txtCost_CHARGE_SELF.Text = "ผู้ป่วยจ่ายเอง"
        '
        'txtCost_CHARGE_SELF
        '
        Me.txtCost_CHARGE_SELF.Location = New System.Drawing.Point(368, 4)
        Me.txtCost_CHARGE_SELF.Name = "txtCost_CHARGE_SELF"
        Me.txtCost_CHARGE_SELF.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_CHARGE_SELF.TabIndex = 1
        Me.txtCost_CHARGE_SELF.UseUpDownAsTab = True
        '
        'pnlDrugF7
        '
        Me.pnlDrugF7.Controls.Add(Me.cmdFindDrug)
        Me.pnlDrugF7.Location = New System.Drawing.Point(8, 336)
        Me.pnlDrugF7.Name = "pnlDrugF7"
        Me.pnlDrugF7.Size = New System.Drawing.Size(944, 42)
        Me.pnlDrugF7.TabIndex = 3
        Me.pnlDrugF7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'cmdFindDrug
        '
        Me.cmdFindDrug.Location = New System.Drawing.Point(6, 4)
        Me.cmdFindDrug.Name = "cmdFindDrug"
        Me.cmdFindDrug.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindDrug.TabIndex = 0
        Me.cmdFindDrug.Text = "ยา"
        Me.cmdFindDrug.UseVisualStyleBackColor = True
        '
        'cmdFindInstrument
        '
        Me.cmdFindInstrument.Location = New System.Drawing.Point(8, 384)
        Me.cmdFindInstrument.Name = "cmdFindInstrument"
        Me.cmdFindInstrument.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindInstrument.TabIndex = 4
        Me.cmdFindInstrument.Text = "อวัยวะเทียม"
        Me.cmdFindInstrument.UseVisualStyleBackColor = True
        '
        'cmdFindOth
        '
        Me.cmdFindOth.Location = New System.Drawing.Point(140, 384)
        Me.cmdFindOth.Name = "cmdFindOth"
        Me.cmdFindOth.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindOth.TabIndex = 5
        Me.cmdFindOth.Text = "บริการอื่น"
        Me.cmdFindOth.UseVisualStyleBackColor = True
        '
        'cmdFindIcu
        '
        Me.cmdFindIcu.Location = New System.Drawing.Point(272, 384)
        Me.cmdFindIcu.Name = "cmdFindIcu"
        Me.cmdFindIcu.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindIcu.TabIndex = 6
        Me.cmdFindIcu.Text = "ICU/Hotel"
        Me.cmdFindIcu.UseVisualStyleBackColor = True
        '
        'cmdFindMedsup
        '
        Me.cmdFindMedsup.Location = New System.Drawing.Point(404, 384)
        Me.cmdFindMedsup.Name = "cmdFindMedsup"
        Me.cmdFindMedsup.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindMedsup.TabIndex = 7
        Me.cmdFindMedsup.Text = "เวชภัณฑ์"
        Me.cmdFindMedsup.UseVisualStyleBackColor = True
        '
        'cmdSev6
        '
        Me.cmdSev6.Location = New System.Drawing.Point(8, 416)
        Me.cmdSev6.Name = "cmdSev6"
        Me.cmdSev6.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev6.TabIndex = 8
        Me.cmdSev6.Text = "SEV06"
        Me.cmdSev6.UseVisualStyleBackColor = True
        '
        'cmdSev7
        '
        Me.cmdSev7.Location = New System.Drawing.Point(140, 416)
        Me.cmdSev7.Name = "cmdSev7"
        Me.cmdSev7.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev7.TabIndex = 9
        Me.cmdSev7.Text = "SEV07"
        Me.cmdSev7.UseVisualStyleBackColor = True
        '
        'cmdSev8
        '
        Me.cmdSev8.Location = New System.Drawing.Point(272, 416)
        Me.cmdSev8.Name = "cmdSev8"
        Me.cmdSev8.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev8.TabIndex = 10
        Me.cmdSev8.Text = "SEV08"
        Me.cmdSev8.UseVisualStyleBackColor = True
        '
        'cmdSev12
        '
        Me.cmdSev12.Location = New System.Drawing.Point(404, 416)
        Me.cmdSev12.Name = "cmdSev12"
        Me.cmdSev12.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev12.TabIndex = 11
        Me.cmdSev12.Text = "SEV12"
        Me.cmdSev12.UseVisualStyleBackColor = True
        '
        'cmdSev13
        '
        Me.cmdSev13.Location = New System.Drawing.Point(536, 416)
        Me.cmdSev13.Name = "cmdSev13"
        Me.cmdSev13.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev13.TabIndex = 12
        Me.cmdSev13.Text = "SEV13"
        Me.cmdSev13.UseVisualStyleBackColor = True
        '
        'cmdSev15
        '
        Me.cmdSev15.Location = New System.Drawing.Point(668, 416)
        Me.cmdSev15.Name = "cmdSev15"
        Me.cmdSev15.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev15.TabIndex = 13
        Me.cmdSev15.Text = "SEV15"
        Me.cmdSev15.UseVisualStyleBackColor = True
        '
        'btnReCalculateF7
        '
        Me.btnReCalculateF7.Location = New System.Drawing.Point(800, 416)
        Me.btnReCalculateF7.Name = "btnReCalculateF7"
        Me.btnReCalculateF7.Size = New System.Drawing.Size(120, 26)
        Me.btnReCalculateF7.TabIndex = 14
        Me.btnReCalculateF7.Text = "คำนวณใหม่"
        Me.btnReCalculateF7.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(8, 448)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 10)
        Me.Panel3.TabIndex = 15
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(30, 448)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10, 10)
        Me.Panel4.TabIndex = 16
        '
        'Panel9
        '
        Me.Panel9.Location = New System.Drawing.Point(52, 448)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(10, 10)
        Me.Panel9.TabIndex = 17
        '
        'TabPageORFService
        '
        Me.TabPageORFService.Controls.Add(Me.PanelServiceCostorf)
        Me.TabPageORFService.Name = "TabPageORFService"
        Me.TabPageORFService.TabIndex = 7
        Me.TabPageORFService.Text = "OP Refer (F8)"
        Me.TabPageORFService.UseVisualStyleBackColor = True
        '
        'PanelServiceCostorf
        '
        Me.PanelServiceCostorf.Controls.Add(Me.PanelServiceCost1orf)
        Me.PanelServiceCostorf.Controls.Add(Me.PanelServiceCost2orf)
        Me.PanelServiceCostorf.Controls.Add(Me.PanelServiceCost3orf)
        Me.PanelServiceCostorf.Controls.Add(Me.cmdFindDrug01)
        Me.PanelServiceCostorf.Controls.Add(Me.cmdFindorfSe7)
        Me.PanelServiceCostorf.Controls.Add(Me.cmdOrfSeroth)
        Me.PanelServiceCostorf.Controls.Add(Me.cmdOrfInstrument)
        Me.PanelServiceCostorf.Controls.Add(Me.cmdOrfFindIcu)
        Me.PanelServiceCostorf.Controls.Add(Me.btnReCalculate)
        Me.PanelServiceCostorf.Name = "PanelServiceCostorf"
        Me.PanelServiceCostorf.TabIndex = 0
        Me.PanelServiceCostorf.AutoScroll = True
        Me.PanelServiceCostorf.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'PanelServiceCost1orf
        '
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV01orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV01orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV01Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV02orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV02orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV02Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV03orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV03orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV03Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV04orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV04orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV04Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV05orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV05orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV05Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV06orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV06orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV06Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV07orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV07orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV07Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV08orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV08orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV08Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV09orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV09orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV09Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV10orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV10orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV10Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV11orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV11orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV11Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV12orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV12orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV12Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV13orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV13orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV13Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV14orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV14orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV14Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV15orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV15orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV15Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV16orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV16orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV16Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV17orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV17orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV17Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV18orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV18orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV18Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SEV19orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV19orf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SEV19Uorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_PPComorf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_PPComorf)
        Me.PanelServiceCost1orf.Controls.Add(Label_txtCost_SUMSALLorf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SUMSALLorf)
        Me.PanelServiceCost1orf.Controls.Add(Me.txtCost_SUMSALLUorf)
        Me.PanelServiceCost1orf.Controls.Add(Me.pnlSpdF8_2)
        Me.PanelServiceCost1orf.Controls.Add(Me.pnlSpdF8_1)
        Me.PanelServiceCost1orf.Location = New System.Drawing.Point(8, 8)
        Me.PanelServiceCost1orf.Name = "PanelServiceCost1orf"
        Me.PanelServiceCost1orf.Size = New System.Drawing.Size(944, 598)
        Me.PanelServiceCost1orf.TabIndex = 0
        Me.PanelServiceCost1orf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_SEV01orf
        '
        Label_txtCost_SEV01orf.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_SEV01orf.Name = "Label_txtCost_SEV01orf"
        Label_txtCost_SEV01orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV01orf.Text = "SEV01"
        '
        'txtCost_SEV01orf
        '
        Me.txtCost_SEV01orf.Location = New System.Drawing.Point(66, 4)
        Me.txtCost_SEV01orf.Name = "txtCost_SEV01orf"
        Me.txtCost_SEV01orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV01orf.TabIndex = 0
        Me.txtCost_SEV01orf.UseUpDownAsTab = True
        '
        'txtCost_SEV01Uorf
        '
        Me.txtCost_SEV01Uorf.Location = New System.Drawing.Point(160, 4)
        Me.txtCost_SEV01Uorf.Name = "txtCost_SEV01Uorf"
        Me.txtCost_SEV01Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV01Uorf.TabIndex = 1
        Me.txtCost_SEV01Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV02orf
        '
        Label_txtCost_SEV02orf.Location = New System.Drawing.Point(6, 35)
        Label_txtCost_SEV02orf.Name = "Label_txtCost_SEV02orf"
        Label_txtCost_SEV02orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV02orf.Text = "SEV02"
        '
        'txtCost_SEV02orf
        '
        Me.txtCost_SEV02orf.Location = New System.Drawing.Point(66, 32)
        Me.txtCost_SEV02orf.Name = "txtCost_SEV02orf"
        Me.txtCost_SEV02orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV02orf.TabIndex = 2
        Me.txtCost_SEV02orf.UseUpDownAsTab = True
        '
        'txtCost_SEV02Uorf
        '
        Me.txtCost_SEV02Uorf.Location = New System.Drawing.Point(160, 32)
        Me.txtCost_SEV02Uorf.Name = "txtCost_SEV02Uorf"
        Me.txtCost_SEV02Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV02Uorf.TabIndex = 3
        Me.txtCost_SEV02Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV03orf
        '
        Label_txtCost_SEV03orf.Location = New System.Drawing.Point(6, 63)
        Label_txtCost_SEV03orf.Name = "Label_txtCost_SEV03orf"
        Label_txtCost_SEV03orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV03orf.Text = "SEV03"
        '
        'txtCost_SEV03orf
        '
        Me.txtCost_SEV03orf.Location = New System.Drawing.Point(66, 60)
        Me.txtCost_SEV03orf.Name = "txtCost_SEV03orf"
        Me.txtCost_SEV03orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV03orf.TabIndex = 4
        Me.txtCost_SEV03orf.UseUpDownAsTab = True
        '
        'txtCost_SEV03Uorf
        '
        Me.txtCost_SEV03Uorf.Location = New System.Drawing.Point(160, 60)
        Me.txtCost_SEV03Uorf.Name = "txtCost_SEV03Uorf"
        Me.txtCost_SEV03Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV03Uorf.TabIndex = 5
        Me.txtCost_SEV03Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV04orf
        '
        Label_txtCost_SEV04orf.Location = New System.Drawing.Point(6, 91)
        Label_txtCost_SEV04orf.Name = "Label_txtCost_SEV04orf"
        Label_txtCost_SEV04orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV04orf.Text = "SEV04"
        '
        'txtCost_SEV04orf
        '
        Me.txtCost_SEV04orf.Location = New System.Drawing.Point(66, 88)
        Me.txtCost_SEV04orf.Name = "txtCost_SEV04orf"
        Me.txtCost_SEV04orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV04orf.TabIndex = 6
        Me.txtCost_SEV04orf.UseUpDownAsTab = True
        '
        'txtCost_SEV04Uorf
        '
        Me.txtCost_SEV04Uorf.Location = New System.Drawing.Point(160, 88)
        Me.txtCost_SEV04Uorf.Name = "txtCost_SEV04Uorf"
        Me.txtCost_SEV04Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV04Uorf.TabIndex = 7
        Me.txtCost_SEV04Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV05orf
        '
        Label_txtCost_SEV05orf.Location = New System.Drawing.Point(6, 119)
        Label_txtCost_SEV05orf.Name = "Label_txtCost_SEV05orf"
        Label_txtCost_SEV05orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV05orf.Text = "SEV05"
        '
        'txtCost_SEV05orf
        '
        Me.txtCost_SEV05orf.Location = New System.Drawing.Point(66, 116)
        Me.txtCost_SEV05orf.Name = "txtCost_SEV05orf"
        Me.txtCost_SEV05orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV05orf.TabIndex = 8
        Me.txtCost_SEV05orf.UseUpDownAsTab = True
        '
        'txtCost_SEV05Uorf
        '
        Me.txtCost_SEV05Uorf.Location = New System.Drawing.Point(160, 116)
        Me.txtCost_SEV05Uorf.Name = "txtCost_SEV05Uorf"
        Me.txtCost_SEV05Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV05Uorf.TabIndex = 9
        Me.txtCost_SEV05Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV06orf
        '
        Label_txtCost_SEV06orf.Location = New System.Drawing.Point(6, 147)
        Label_txtCost_SEV06orf.Name = "Label_txtCost_SEV06orf"
        Label_txtCost_SEV06orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV06orf.Text = "SEV06"
        '
        'txtCost_SEV06orf
        '
        Me.txtCost_SEV06orf.Location = New System.Drawing.Point(66, 144)
        Me.txtCost_SEV06orf.Name = "txtCost_SEV06orf"
        Me.txtCost_SEV06orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV06orf.TabIndex = 10
        Me.txtCost_SEV06orf.UseUpDownAsTab = True
        '
        'txtCost_SEV06Uorf
        '
        Me.txtCost_SEV06Uorf.Location = New System.Drawing.Point(160, 144)
        Me.txtCost_SEV06Uorf.Name = "txtCost_SEV06Uorf"
        Me.txtCost_SEV06Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV06Uorf.TabIndex = 11
        Me.txtCost_SEV06Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV07orf
        '
        Label_txtCost_SEV07orf.Location = New System.Drawing.Point(6, 175)
        Label_txtCost_SEV07orf.Name = "Label_txtCost_SEV07orf"
        Label_txtCost_SEV07orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV07orf.Text = "SEV07"
        '
        'txtCost_SEV07orf
        '
        Me.txtCost_SEV07orf.Location = New System.Drawing.Point(66, 172)
        Me.txtCost_SEV07orf.Name = "txtCost_SEV07orf"
        Me.txtCost_SEV07orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV07orf.TabIndex = 12
        Me.txtCost_SEV07orf.UseUpDownAsTab = True
        '
        'txtCost_SEV07Uorf
        '
        Me.txtCost_SEV07Uorf.Location = New System.Drawing.Point(160, 172)
        Me.txtCost_SEV07Uorf.Name = "txtCost_SEV07Uorf"
        Me.txtCost_SEV07Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV07Uorf.TabIndex = 13
        Me.txtCost_SEV07Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV08orf
        '
        Label_txtCost_SEV08orf.Location = New System.Drawing.Point(6, 203)
        Label_txtCost_SEV08orf.Name = "Label_txtCost_SEV08orf"
        Label_txtCost_SEV08orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV08orf.Text = "SEV08"
        '
        'txtCost_SEV08orf
        '
        Me.txtCost_SEV08orf.Location = New System.Drawing.Point(66, 200)
        Me.txtCost_SEV08orf.Name = "txtCost_SEV08orf"
        Me.txtCost_SEV08orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV08orf.TabIndex = 14
        Me.txtCost_SEV08orf.UseUpDownAsTab = True
        '
        'txtCost_SEV08Uorf
        '
        Me.txtCost_SEV08Uorf.Location = New System.Drawing.Point(160, 200)
        Me.txtCost_SEV08Uorf.Name = "txtCost_SEV08Uorf"
        Me.txtCost_SEV08Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV08Uorf.TabIndex = 15
        Me.txtCost_SEV08Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV09orf
        '
        Label_txtCost_SEV09orf.Location = New System.Drawing.Point(6, 231)
        Label_txtCost_SEV09orf.Name = "Label_txtCost_SEV09orf"
        Label_txtCost_SEV09orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV09orf.Text = "SEV09"
        '
        'txtCost_SEV09orf
        '
        Me.txtCost_SEV09orf.Location = New System.Drawing.Point(66, 228)
        Me.txtCost_SEV09orf.Name = "txtCost_SEV09orf"
        Me.txtCost_SEV09orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV09orf.TabIndex = 16
        Me.txtCost_SEV09orf.UseUpDownAsTab = True
        '
        'txtCost_SEV09Uorf
        '
        Me.txtCost_SEV09Uorf.Location = New System.Drawing.Point(160, 228)
        Me.txtCost_SEV09Uorf.Name = "txtCost_SEV09Uorf"
        Me.txtCost_SEV09Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV09Uorf.TabIndex = 17
        Me.txtCost_SEV09Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV10orf
        '
        Label_txtCost_SEV10orf.Location = New System.Drawing.Point(6, 259)
        Label_txtCost_SEV10orf.Name = "Label_txtCost_SEV10orf"
        Label_txtCost_SEV10orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV10orf.Text = "SEV10"
        '
        'txtCost_SEV10orf
        '
        Me.txtCost_SEV10orf.Location = New System.Drawing.Point(66, 256)
        Me.txtCost_SEV10orf.Name = "txtCost_SEV10orf"
        Me.txtCost_SEV10orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV10orf.TabIndex = 18
        Me.txtCost_SEV10orf.UseUpDownAsTab = True
        '
        'txtCost_SEV10Uorf
        '
        Me.txtCost_SEV10Uorf.Location = New System.Drawing.Point(160, 256)
        Me.txtCost_SEV10Uorf.Name = "txtCost_SEV10Uorf"
        Me.txtCost_SEV10Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV10Uorf.TabIndex = 19
        Me.txtCost_SEV10Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV11orf
        '
        Label_txtCost_SEV11orf.Location = New System.Drawing.Point(6, 287)
        Label_txtCost_SEV11orf.Name = "Label_txtCost_SEV11orf"
        Label_txtCost_SEV11orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV11orf.Text = "SEV11"
        '
        'txtCost_SEV11orf
        '
        Me.txtCost_SEV11orf.Location = New System.Drawing.Point(66, 284)
        Me.txtCost_SEV11orf.Name = "txtCost_SEV11orf"
        Me.txtCost_SEV11orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV11orf.TabIndex = 20
        Me.txtCost_SEV11orf.UseUpDownAsTab = True
        '
        'txtCost_SEV11Uorf
        '
        Me.txtCost_SEV11Uorf.Location = New System.Drawing.Point(160, 284)
        Me.txtCost_SEV11Uorf.Name = "txtCost_SEV11Uorf"
        Me.txtCost_SEV11Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV11Uorf.TabIndex = 21
        Me.txtCost_SEV11Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV12orf
        '
        Label_txtCost_SEV12orf.Location = New System.Drawing.Point(6, 315)
        Label_txtCost_SEV12orf.Name = "Label_txtCost_SEV12orf"
        Label_txtCost_SEV12orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV12orf.Text = "SEV12"
        '
        'txtCost_SEV12orf
        '
        Me.txtCost_SEV12orf.Location = New System.Drawing.Point(66, 312)
        Me.txtCost_SEV12orf.Name = "txtCost_SEV12orf"
        Me.txtCost_SEV12orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV12orf.TabIndex = 22
        Me.txtCost_SEV12orf.UseUpDownAsTab = True
        '
        'txtCost_SEV12Uorf
        '
        Me.txtCost_SEV12Uorf.Location = New System.Drawing.Point(160, 312)
        Me.txtCost_SEV12Uorf.Name = "txtCost_SEV12Uorf"
        Me.txtCost_SEV12Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV12Uorf.TabIndex = 23
        Me.txtCost_SEV12Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV13orf
        '
        Label_txtCost_SEV13orf.Location = New System.Drawing.Point(6, 343)
        Label_txtCost_SEV13orf.Name = "Label_txtCost_SEV13orf"
        Label_txtCost_SEV13orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV13orf.Text = "SEV13"
        '
        'txtCost_SEV13orf
        '
        Me.txtCost_SEV13orf.Location = New System.Drawing.Point(66, 340)
        Me.txtCost_SEV13orf.Name = "txtCost_SEV13orf"
        Me.txtCost_SEV13orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV13orf.TabIndex = 24
        Me.txtCost_SEV13orf.UseUpDownAsTab = True
        '
        'txtCost_SEV13Uorf
        '
        Me.txtCost_SEV13Uorf.Location = New System.Drawing.Point(160, 340)
        Me.txtCost_SEV13Uorf.Name = "txtCost_SEV13Uorf"
        Me.txtCost_SEV13Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV13Uorf.TabIndex = 25
        Me.txtCost_SEV13Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV14orf
        '
        Label_txtCost_SEV14orf.Location = New System.Drawing.Point(6, 371)
        Label_txtCost_SEV14orf.Name = "Label_txtCost_SEV14orf"
        Label_txtCost_SEV14orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV14orf.Text = "SEV14"
        '
        'txtCost_SEV14orf
        '
        Me.txtCost_SEV14orf.Location = New System.Drawing.Point(66, 368)
        Me.txtCost_SEV14orf.Name = "txtCost_SEV14orf"
        Me.txtCost_SEV14orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV14orf.TabIndex = 26
        Me.txtCost_SEV14orf.UseUpDownAsTab = True
        '
        'txtCost_SEV14Uorf
        '
        Me.txtCost_SEV14Uorf.Location = New System.Drawing.Point(160, 368)
        Me.txtCost_SEV14Uorf.Name = "txtCost_SEV14Uorf"
        Me.txtCost_SEV14Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV14Uorf.TabIndex = 27
        Me.txtCost_SEV14Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV15orf
        '
        Label_txtCost_SEV15orf.Location = New System.Drawing.Point(6, 399)
        Label_txtCost_SEV15orf.Name = "Label_txtCost_SEV15orf"
        Label_txtCost_SEV15orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV15orf.Text = "SEV15"
        '
        'txtCost_SEV15orf
        '
        Me.txtCost_SEV15orf.Location = New System.Drawing.Point(66, 396)
        Me.txtCost_SEV15orf.Name = "txtCost_SEV15orf"
        Me.txtCost_SEV15orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV15orf.TabIndex = 28
        Me.txtCost_SEV15orf.UseUpDownAsTab = True
        '
        'txtCost_SEV15Uorf
        '
        Me.txtCost_SEV15Uorf.Location = New System.Drawing.Point(160, 396)
        Me.txtCost_SEV15Uorf.Name = "txtCost_SEV15Uorf"
        Me.txtCost_SEV15Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV15Uorf.TabIndex = 29
        Me.txtCost_SEV15Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV16orf
        '
        Label_txtCost_SEV16orf.Location = New System.Drawing.Point(6, 427)
        Label_txtCost_SEV16orf.Name = "Label_txtCost_SEV16orf"
        Label_txtCost_SEV16orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV16orf.Text = "SEV16"
        '
        'txtCost_SEV16orf
        '
        Me.txtCost_SEV16orf.Location = New System.Drawing.Point(66, 424)
        Me.txtCost_SEV16orf.Name = "txtCost_SEV16orf"
        Me.txtCost_SEV16orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV16orf.TabIndex = 30
        Me.txtCost_SEV16orf.UseUpDownAsTab = True
        '
        'txtCost_SEV16Uorf
        '
        Me.txtCost_SEV16Uorf.Location = New System.Drawing.Point(160, 424)
        Me.txtCost_SEV16Uorf.Name = "txtCost_SEV16Uorf"
        Me.txtCost_SEV16Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV16Uorf.TabIndex = 31
        Me.txtCost_SEV16Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV17orf
        '
        Label_txtCost_SEV17orf.Location = New System.Drawing.Point(6, 455)
        Label_txtCost_SEV17orf.Name = "Label_txtCost_SEV17orf"
        Label_txtCost_SEV17orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV17orf.Text = "SEV17"
        '
        'txtCost_SEV17orf
        '
        Me.txtCost_SEV17orf.Location = New System.Drawing.Point(66, 452)
        Me.txtCost_SEV17orf.Name = "txtCost_SEV17orf"
        Me.txtCost_SEV17orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV17orf.TabIndex = 32
        Me.txtCost_SEV17orf.UseUpDownAsTab = True
        '
        'txtCost_SEV17Uorf
        '
        Me.txtCost_SEV17Uorf.Location = New System.Drawing.Point(160, 452)
        Me.txtCost_SEV17Uorf.Name = "txtCost_SEV17Uorf"
        Me.txtCost_SEV17Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV17Uorf.TabIndex = 33
        Me.txtCost_SEV17Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV18orf
        '
        Label_txtCost_SEV18orf.Location = New System.Drawing.Point(6, 483)
        Label_txtCost_SEV18orf.Name = "Label_txtCost_SEV18orf"
        Label_txtCost_SEV18orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV18orf.Text = "SEV18"
        '
        'txtCost_SEV18orf
        '
        Me.txtCost_SEV18orf.Location = New System.Drawing.Point(66, 480)
        Me.txtCost_SEV18orf.Name = "txtCost_SEV18orf"
        Me.txtCost_SEV18orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV18orf.TabIndex = 34
        Me.txtCost_SEV18orf.UseUpDownAsTab = True
        '
        'txtCost_SEV18Uorf
        '
        Me.txtCost_SEV18Uorf.Location = New System.Drawing.Point(160, 480)
        Me.txtCost_SEV18Uorf.Name = "txtCost_SEV18Uorf"
        Me.txtCost_SEV18Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV18Uorf.TabIndex = 35
        Me.txtCost_SEV18Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SEV19orf
        '
        Label_txtCost_SEV19orf.Location = New System.Drawing.Point(6, 511)
        Label_txtCost_SEV19orf.Name = "Label_txtCost_SEV19orf"
        Label_txtCost_SEV19orf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SEV19orf.Text = "SEV19"
        '
        'txtCost_SEV19orf
        '
        Me.txtCost_SEV19orf.Location = New System.Drawing.Point(66, 508)
        Me.txtCost_SEV19orf.Name = "txtCost_SEV19orf"
        Me.txtCost_SEV19orf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV19orf.TabIndex = 36
        Me.txtCost_SEV19orf.UseUpDownAsTab = True
        '
        'txtCost_SEV19Uorf
        '
        Me.txtCost_SEV19Uorf.Location = New System.Drawing.Point(160, 508)
        Me.txtCost_SEV19Uorf.Name = "txtCost_SEV19Uorf"
        Me.txtCost_SEV19Uorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SEV19Uorf.TabIndex = 37
        Me.txtCost_SEV19Uorf.UseUpDownAsTab = True
        '
        'Label_txtCost_PPComorf
        '
        Label_txtCost_PPComorf.Location = New System.Drawing.Point(6, 539)
        Label_txtCost_PPComorf.Name = "Label_txtCost_PPComorf"
        Label_txtCost_PPComorf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_PPComorf.Text = "PP"
        '
        'txtCost_PPComorf
        '
        Me.txtCost_PPComorf.Location = New System.Drawing.Point(66, 536)
        Me.txtCost_PPComorf.Name = "txtCost_PPComorf"
        Me.txtCost_PPComorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_PPComorf.TabIndex = 38
        Me.txtCost_PPComorf.UseUpDownAsTab = True
        '
        'Label_txtCost_SUMSALLorf
        '
        Label_txtCost_SUMSALLorf.Location = New System.Drawing.Point(6, 567)
        Label_txtCost_SUMSALLorf.Name = "Label_txtCost_SUMSALLorf"
        Label_txtCost_SUMSALLorf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_SUMSALLorf.Text = "รวม"
        '
        'txtCost_SUMSALLorf
        '
        Me.txtCost_SUMSALLorf.Location = New System.Drawing.Point(66, 564)
        Me.txtCost_SUMSALLorf.Name = "txtCost_SUMSALLorf"
        Me.txtCost_SUMSALLorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SUMSALLorf.TabIndex = 39
        Me.txtCost_SUMSALLorf.UseUpDownAsTab = True
        '
        'txtCost_SUMSALLUorf
        '
        Me.txtCost_SUMSALLUorf.Location = New System.Drawing.Point(160, 564)
        Me.txtCost_SUMSALLUorf.Name = "txtCost_SUMSALLUorf"
        Me.txtCost_SUMSALLUorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SUMSALLUorf.TabIndex = 40
        Me.txtCost_SUMSALLUorf.UseUpDownAsTab = True
        '
        'pnlSpdF8_2
        '
        Me.pnlSpdF8_2.Controls.Add(Me.cmdFindSpdF8_2)
        Me.pnlSpdF8_2.Location = New System.Drawing.Point(302, 93)
        Me.pnlSpdF8_2.Name = "pnlSpdF8_2"
        Me.pnlSpdF8_2.Size = New System.Drawing.Size(75, 35)
        Me.pnlSpdF8_2.TabIndex = 41
        '
        'cmdFindSpdF8_2
        '
        Me.cmdFindSpdF8_2.Location = New System.Drawing.Point(2, 2)
        Me.cmdFindSpdF8_2.Name = "cmdFindSpdF8_2"
        Me.cmdFindSpdF8_2.Size = New System.Drawing.Size(69, 28)
        Me.cmdFindSpdF8_2.TabIndex = 0
        Me.cmdFindSpdF8_2.Text = "Special Diag"
        Me.cmdFindSpdF8_2.UseVisualStyleBackColor = True
        '
        'pnlSpdF8_1
        '
        Me.pnlSpdF8_1.Controls.Add(Me.cmdFindSpdF8_1)
        Me.pnlSpdF8_1.Location = New System.Drawing.Point(302, 128)
        Me.pnlSpdF8_1.Name = "pnlSpdF8_1"
        Me.pnlSpdF8_1.Size = New System.Drawing.Size(75, 54)
        Me.pnlSpdF8_1.TabIndex = 42
        '
        'cmdFindSpdF8_1
        '
        Me.cmdFindSpdF8_1.Location = New System.Drawing.Point(2, 2)
        Me.cmdFindSpdF8_1.Name = "cmdFindSpdF8_1"
        Me.cmdFindSpdF8_1.Size = New System.Drawing.Size(69, 28)
        Me.cmdFindSpdF8_1.TabIndex = 0
        Me.cmdFindSpdF8_1.Text = "Special Diag"
        Me.cmdFindSpdF8_1.UseVisualStyleBackColor = True
        '
        'PanelServiceCost2orf
        '
        Me.PanelServiceCost2orf.Controls.Add(Label_txtCost_HCorf)
        Me.PanelServiceCost2orf.Controls.Add(Me.txtCost_HCorf)
        Me.PanelServiceCost2orf.Controls.Add(Me.txtCost_HCUorf)
        Me.PanelServiceCost2orf.Location = New System.Drawing.Point(8, 612)
        Me.PanelServiceCost2orf.Name = "PanelServiceCost2orf"
        Me.PanelServiceCost2orf.Size = New System.Drawing.Size(944, 38)
        Me.PanelServiceCost2orf.TabIndex = 1
        Me.PanelServiceCost2orf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_HCorf
        '
        Label_txtCost_HCorf.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_HCorf.Name = "Label_txtCost_HCorf"
        Label_txtCost_HCorf.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_HCorf.Text = "HC"
        '
        'txtCost_HCorf
        '
        Me.txtCost_HCorf.Location = New System.Drawing.Point(66, 4)
        Me.txtCost_HCorf.Name = "txtCost_HCorf"
        Me.txtCost_HCorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HCorf.TabIndex = 0
        Me.txtCost_HCorf.UseUpDownAsTab = True
        '
        'txtCost_HCUorf
        '
        Me.txtCost_HCUorf.Location = New System.Drawing.Point(160, 4)
        Me.txtCost_HCUorf.Name = "txtCost_HCUorf"
        Me.txtCost_HCUorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HCUorf.TabIndex = 1
        Me.txtCost_HCUorf.UseUpDownAsTab = True
        '
        'PanelServiceCost3orf
        '
        Me.PanelServiceCost3orf.Controls.Add(Label_txtCost_CHARGE_RULEorf)
        Me.PanelServiceCost3orf.Controls.Add(Me.txtCost_CHARGE_RULEorf)
        Me.PanelServiceCost3orf.Controls.Add(Label_txtCost_CHARGE_SELForf)
        Me.PanelServiceCost3orf.Controls.Add(Me.txtCost_CHARGE_SELForf)
        Me.PanelServiceCost3orf.Location = New System.Drawing.Point(8, 656)
        Me.PanelServiceCost3orf.Name = "PanelServiceCost3orf"
        Me.PanelServiceCost3orf.Size = New System.Drawing.Size(944, 38)
        Me.PanelServiceCost3orf.TabIndex = 2
        Me.PanelServiceCost3orf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_CHARGE_RULEorf
        '
        Label_txtCost_CHARGE_RULEorf.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_CHARGE_RULEorf.Name = "Label_txtCost_CHARGE_RULEorf"
        Label_txtCost_CHARGE_RULEorf.Size = New System.Drawing.Size(134, 18)
        Label_txtCost_CHARGE_RULEorf.Text = "ส่วนเกินตามเกณฑ์"
        '
        'txtCost_CHARGE_RULEorf
        '
        Me.txtCost_CHARGE_RULEorf.Location = New System.Drawing.Point(144, 4)
        Me.txtCost_CHARGE_RULEorf.Name = "txtCost_CHARGE_RULEorf"
        Me.txtCost_CHARGE_RULEorf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_CHARGE_RULEorf.TabIndex = 0
        Me.txtCost_CHARGE_RULEorf.UseUpDownAsTab = True
        '
        'Label_txtCost_CHARGE_SELForf
        '
        Label_txtCost_CHARGE_SELForf.Location = New System.Drawing.Point(246, 7)
        Label_txtCost_CHARGE_SELForf.Name = "Label_txtCost_CHARGE_SELForf"
        Label_txtCost_CHARGE_SELForf.Size = New System.Drawing.Size(118, 18)
        Label_txtCost_CHARGE_SELForf.Text = "ผู้ป่วยจ่ายเอง"
        '
        'txtCost_CHARGE_SELForf
        '
        Me.txtCost_CHARGE_SELForf.Location = New System.Drawing.Point(368, 4)
        Me.txtCost_CHARGE_SELForf.Name = "txtCost_CHARGE_SELForf"
        Me.txtCost_CHARGE_SELForf.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_CHARGE_SELForf.TabIndex = 1
        Me.txtCost_CHARGE_SELForf.UseUpDownAsTab = True
        '
        'cmdFindDrug01
        '
        Me.cmdFindDrug01.Location = New System.Drawing.Point(8, 700)
        Me.cmdFindDrug01.Name = "cmdFindDrug01"
        Me.cmdFindDrug01.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindDrug01.TabIndex = 3
        Me.cmdFindDrug01.Text = "ยา"
        Me.cmdFindDrug01.UseVisualStyleBackColor = True
        '
        'cmdFindorfSe7
        '
        Me.cmdFindorfSe7.Location = New System.Drawing.Point(140, 700)
        Me.cmdFindorfSe7.Name = "cmdFindorfSe7"
        Me.cmdFindorfSe7.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindorfSe7.TabIndex = 4
        Me.cmdFindorfSe7.Text = "Lab (SEV07)"
        Me.cmdFindorfSe7.UseVisualStyleBackColor = True
        '
        'cmdOrfSeroth
        '
        Me.cmdOrfSeroth.Location = New System.Drawing.Point(272, 700)
        Me.cmdOrfSeroth.Name = "cmdOrfSeroth"
        Me.cmdOrfSeroth.Size = New System.Drawing.Size(120, 26)
        Me.cmdOrfSeroth.TabIndex = 5
        Me.cmdOrfSeroth.Text = "บริการอื่น"
        Me.cmdOrfSeroth.UseVisualStyleBackColor = True
        '
        'cmdOrfInstrument
        '
        Me.cmdOrfInstrument.Location = New System.Drawing.Point(404, 700)
        Me.cmdOrfInstrument.Name = "cmdOrfInstrument"
        Me.cmdOrfInstrument.Size = New System.Drawing.Size(120, 26)
        Me.cmdOrfInstrument.TabIndex = 6
        Me.cmdOrfInstrument.Text = "อวัยวะเทียม"
        Me.cmdOrfInstrument.UseVisualStyleBackColor = True
        '
        'cmdOrfFindIcu
        '
        Me.cmdOrfFindIcu.Location = New System.Drawing.Point(536, 700)
        Me.cmdOrfFindIcu.Name = "cmdOrfFindIcu"
        Me.cmdOrfFindIcu.Size = New System.Drawing.Size(120, 26)
        Me.cmdOrfFindIcu.TabIndex = 7
        Me.cmdOrfFindIcu.Text = "ICU/Hotel"
        Me.cmdOrfFindIcu.UseVisualStyleBackColor = True
        '
        'btnReCalculate
        '
        Me.btnReCalculate.Location = New System.Drawing.Point(668, 700)
        Me.btnReCalculate.Name = "btnReCalculate"
        Me.btnReCalculate.Size = New System.Drawing.Size(120, 26)
        Me.btnReCalculate.TabIndex = 8
        Me.btnReCalculate.Text = "คำนวณใหม่"
        Me.btnReCalculate.UseVisualStyleBackColor = True
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(180, 700)
        Me.ExplorerBar1.TabIndex = 1
        Me.ExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        '
        'ECLAIMNODataGridViewTextBoxColumn
        '
        Me.ECLAIMNODataGridViewTextBoxColumn.DataPropertyName = "ECLAIM_NO"
        Me.ECLAIMNODataGridViewTextBoxColumn.HeaderText = "ECLAIM_NO"
        Me.ECLAIMNODataGridViewTextBoxColumn.Name = "ECLAIMNODataGridViewTextBoxColumn"
        Me.ECLAIMNODataGridViewTextBoxColumn.Visible = False
        '
        'HCODEDataGridViewTextBoxColumn
        '
        Me.HCODEDataGridViewTextBoxColumn.DataPropertyName = "HCODE"
        Me.HCODEDataGridViewTextBoxColumn.HeaderText = "HCODE"
        Me.HCODEDataGridViewTextBoxColumn.Name = "HCODEDataGridViewTextBoxColumn"
        Me.HCODEDataGridViewTextBoxColumn.Visible = False
        '
        'CAGNAMEDataGridViewTextBoxColumn
        '
        Me.CAGNAMEDataGridViewTextBoxColumn.DataPropertyName = "CAGNAME"
        Me.CAGNAMEDataGridViewTextBoxColumn.HeaderText = "กลุ่ม"
        Me.CAGNAMEDataGridViewTextBoxColumn.Name = "CAGNAMEDataGridViewTextBoxColumn"
        '
        'CAPNAMEDataGridViewTextBoxColumn
        '
        Me.CAPNAMEDataGridViewTextBoxColumn.DataPropertyName = "CAPNAME"
        Me.CAPNAMEDataGridViewTextBoxColumn.HeaderText = "Protocol"
        Me.CAPNAMEDataGridViewTextBoxColumn.Name = "CAPNAMEDataGridViewTextBoxColumn"
        '
        'CAGCODEDataGridViewTextBoxColumn
        '
        Me.CAGCODEDataGridViewTextBoxColumn.DataPropertyName = "CAGCODE"
        Me.CAGCODEDataGridViewTextBoxColumn.HeaderText = "รหัสกลุ่ม"
        Me.CAGCODEDataGridViewTextBoxColumn.Name = "CAGCODEDataGridViewTextBoxColumn"
        '
        'CA_BREAST_NAME
        '
        Me.CA_BREAST_NAME.DataPropertyName = "CA_BREAST_NAME"
        Me.CA_BREAST_NAME.HeaderText = "สูตรยา"
        Me.CA_BREAST_NAME.Name = "CA_BREAST_NAME"
        '
        'CAFNAMEDataGridViewTextBoxColumn
        '
        Me.CAFNAMEDataGridViewTextBoxColumn.DataPropertyName = "CAFNAME"
        Me.CAFNAMEDataGridViewTextBoxColumn.HeaderText = "ชื่อสูตร"
        Me.CAFNAMEDataGridViewTextBoxColumn.Name = "CAFNAMEDataGridViewTextBoxColumn"
        '
        'DataGridViewTextBoxColumnDose
        '
        Me.DataGridViewTextBoxColumnDose.DataPropertyName = "Dose"
        Me.DataGridViewTextBoxColumnDose.HeaderText = "Dose"
        Me.DataGridViewTextBoxColumnDose.Name = "DataGridViewTextBoxColumnDose"
        '
        'DataGridViewTextBoxColumnUNITNAME
        '
        Me.DataGridViewTextBoxColumnUNITNAME.DataPropertyName = "UNITNAME"
        Me.DataGridViewTextBoxColumnUNITNAME.HeaderText = "หน่วย"
        Me.DataGridViewTextBoxColumnUNITNAME.Name = "DataGridViewTextBoxColumnUNITNAME"
        '
        'UNITCABREASTDataGridViewTextBoxColumn
        '
        Me.UNITCABREASTDataGridViewTextBoxColumn.DataPropertyName = "UNIT_CABREAST"
        Me.UNITCABREASTDataGridViewTextBoxColumn.HeaderText = "จำนวน"
        Me.UNITCABREASTDataGridViewTextBoxColumn.Name = "UNITCABREASTDataGridViewTextBoxColumn"
        '
        'RATECABREASTDataGridViewTextBoxColumn
        '
        Me.RATECABREASTDataGridViewTextBoxColumn.DataPropertyName = "PAYRATE"
        Me.RATECABREASTDataGridViewTextBoxColumn.HeaderText = "ราคาต่อหน่วย"
        Me.RATECABREASTDataGridViewTextBoxColumn.Name = "RATECABREASTDataGridViewTextBoxColumn"
        '
        'COSTDataGridViewTextBoxColumn
        '
        Me.COSTDataGridViewTextBoxColumn.DataPropertyName = "COST"
        Me.COSTDataGridViewTextBoxColumn.HeaderText = "ราคา"
        Me.COSTDataGridViewTextBoxColumn.Name = "COSTDataGridViewTextBoxColumn"
        '
        'CAPCODEDataGridViewTextBoxColumn
        '
        Me.CAPCODEDataGridViewTextBoxColumn.DataPropertyName = "CAPCODE"
        Me.CAPCODEDataGridViewTextBoxColumn.HeaderText = "รหัส Protocol"
        Me.CAPCODEDataGridViewTextBoxColumn.Name = "CAPCODEDataGridViewTextBoxColumn"
        '
        'STRENGTH
        '
        Me.STRENGTH.DataPropertyName = "STRENGTH"
        Me.STRENGTH.HeaderText = "Strength"
        Me.STRENGTH.Name = "STRENGTH"
        '
        'STRENGTH_UNIT
        '
        Me.STRENGTH_UNIT.DataPropertyName = "STRENGTH_UNIT"
        Me.STRENGTH_UNIT.HeaderText = "หน่วย"
        Me.STRENGTH_UNIT.Name = "STRENGTH_UNIT"
        '
        'TOTDOSE
        '
        Me.TOTDOSE.DataPropertyName = "TOTDOSE"
        Me.TOTDOSE.HeaderText = "Total dose"
        Me.TOTDOSE.Name = "TOTDOSE"
        '
        'TOTDOSE_UNIT
        '
        Me.TOTDOSE_UNIT.DataPropertyName = "TOTDOSE_UNIT"
        Me.TOTDOSE_UNIT.HeaderText = "หน่วย"
        Me.TOTDOSE_UNIT.Name = "TOTDOSE_UNIT"
        '
        'CATOTPAY
        '
        Me.CATOTPAY.DataPropertyName = "CATOTPAY"
        Me.CATOTPAY.HeaderText = "รวม"
        Me.CATOTPAY.Name = "CATOTPAY"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ECLAIM_NO"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ECLAIM_NO"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "HCODE"
        Me.DataGridViewTextBoxColumn2.HeaderText = "HCODE"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        '
        'colRadioCode
        '
        Me.colRadioCode.DataPropertyName = "CA_BREAST_NAME"
        Me.colRadioCode.HeaderText = "รหัสรังสีรักษา"
        Me.colRadioCode.Name = "colRadioCode"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "CAFNAME"
        Me.DataGridViewTextBoxColumn3.HeaderText = "ชื่อ"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "CAGNAME"
        Me.DataGridViewTextBoxColumn4.HeaderText = "กลุ่ม"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CAPNAME"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Protocol"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "UNITNAME"
        Me.DataGridViewTextBoxColumn7.HeaderText = "หน่วย"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "UNIT_CABREAST"
        Me.DataGridViewTextBoxColumn8.HeaderText = "จำนวน"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "RATE_CABREAST"
        Me.DataGridViewTextBoxColumn9.HeaderText = "ราคาต่อหน่วย"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumnPAYRATE
        '
        Me.DataGridViewTextBoxColumnPAYRATE.DataPropertyName = "PAYRATE"
        Me.DataGridViewTextBoxColumnPAYRATE.HeaderText = "อัตราจ่าย"
        Me.DataGridViewTextBoxColumnPAYRATE.Name = "DataGridViewTextBoxColumnPAYRATE"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "COST"
        Me.DataGridViewTextBoxColumn10.HeaderText = "ราคา"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "CAPCODE"
        Me.DataGridViewTextBoxColumn11.HeaderText = "CAPCODE"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "CAGCODE"
        Me.DataGridViewTextBoxColumn12.HeaderText = "CAGCODE"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Visible = False
        '
        'GRITEMNAMEDataGridViewTextBoxColumn
        '
        Me.GRITEMNAMEDataGridViewTextBoxColumn.DataPropertyName = "GR_ITEMNAME"
        Me.GRITEMNAMEDataGridViewTextBoxColumn.HeaderText = "กลุ่มบริการ"
        Me.GRITEMNAMEDataGridViewTextBoxColumn.Name = "GRITEMNAMEDataGridViewTextBoxColumn"
        '
        'ITEMNAMEDataGridViewTextBoxColumn
        '
        Me.ITEMNAMEDataGridViewTextBoxColumn.DataPropertyName = "ITEMNAME"
        Me.ITEMNAMEDataGridViewTextBoxColumn.HeaderText = "รายการ"
        Me.ITEMNAMEDataGridViewTextBoxColumn.Name = "ITEMNAMEDataGridViewTextBoxColumn"
        '
        'CHILD_DOB
        '
        Me.CHILD_DOB.DataPropertyName = "CHILD_DOB"
        Me.CHILD_DOB.HeaderText = "วันที่"
        Me.CHILD_DOB.Name = "CHILD_DOB"
        '
        'UNITDataGridViewTextBoxColumn
        '
        Me.UNITDataGridViewTextBoxColumn.DataPropertyName = "UNIT"
        Me.UNITDataGridViewTextBoxColumn.HeaderText = "จำนวน"
        Me.UNITDataGridViewTextBoxColumn.Name = "UNITDataGridViewTextBoxColumn"
        '
        'COSTDataGridViewTextBoxColumn1
        '
        Me.COSTDataGridViewTextBoxColumn1.DataPropertyName = "COST"
        Me.COSTDataGridViewTextBoxColumn1.HeaderText = "ราคา"
        Me.COSTDataGridViewTextBoxColumn1.Name = "COSTDataGridViewTextBoxColumn1"
        '
        'numgnant
        '
        Me.numgnant.DataPropertyName = "UNIT"
        Me.numgnant.HeaderText = "ครรภ์ที่"
        Me.numgnant.Name = "numgnant"
        '
        'agegnant
        '
        Me.agegnant.DataPropertyName = "COST"
        Me.agegnant.HeaderText = "อายุครรภ์"
        Me.agegnant.Name = "agegnant"
        '
        'CHECKSTATUS
        '
        Me.CHECKSTATUS.DataPropertyName = "CHECKSTATUS"
        Me.CHECKSTATUS.HeaderText = "ผลตรวจ"
        Me.CHECKSTATUS.Name = "CHECKSTATUS"
        '
        'TOTPAY
        '
        Me.TOTPAY.DataPropertyName = "TOTPAY"
        Me.TOTPAY.HeaderText = "รวม"
        Me.TOTPAY.Name = "TOTPAY"
        ExplorerBarGroup1.Items.Add(ExplorerBarItem1)
        ExplorerBarGroup1.Items.Add(ExplorerBarItem2)
        ExplorerBarGroup1.Items.Add(ExplorerBarItem3)
        ExplorerBarGroup1.Items.Add(ExplorerBarItem4)
        ExplorerBarGroup1.Items.Add(ExplorerBarItem5)
        Me.ExplorerBar1.Groups.Add(ExplorerBarGroup1)
        '
        'EclaimDS
        '
        Me.EclaimDS.DataSetName = "EclaimDS"
        Me.EclaimDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        '_eClaim_Panel1
        '
        '
        'MHCCABREASTBindingSource
        '
        '
        'MPPCOMBindingSource
        '
        '
        'frmRegis_OPD
        '
        Me.ClientSize = New System.Drawing.Size(1200, 780)
        Me.Controls.Add(Me.PanelMain)
        Me.Name = "frmRegis_OPD"
        Me.Text = "บันทึกข้อมูลผู้ป่วยนอก (OPD)"
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCaSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRadioSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MHCCABREASTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvRadioList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCAlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPPCom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MPPCOMBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelOPD.ResumeLayout(False)
        Me.PanelOPD.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.PanelHmain.ResumeLayout(False)
        Me.PanelHmain.PerformLayout()
        Me.PanelData.ResumeLayout(False)
        Me.PanelData.PerformLayout()
        Me.PanelType.ResumeLayout(False)
        Me.PanelType.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPageService.ResumeLayout(False)
        Me.TabPageService.PerformLayout()
        Me.PanelHC.ResumeLayout(False)
        Me.PanelHC.PerformLayout()
        Me.PanelPPCOM.ResumeLayout(False)
        Me.PanelPPCOM.PerformLayout()
        Me.PanelServiceCost3.ResumeLayout(False)
        Me.PanelServiceCost3.PerformLayout()
        Me.PanelServiceCost1.ResumeLayout(False)
        Me.PanelServiceCost1.PerformLayout()
        Me.PanelServiceCost2.ResumeLayout(False)
        Me.PanelServiceCost2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlLab.ResumeLayout(False)
        Me.pnlLab.PerformLayout()
        Me.flpLab.ResumeLayout(False)
        Me.flpLab.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPageF5.ResumeLayout(False)
        Me.TabPageF5.PerformLayout()
        Me.pnlTabCA.ResumeLayout(False)
        Me.pnlTabCA.PerformLayout()
        Me.panelCA4.ResumeLayout(False)
        Me.panelCA4.PerformLayout()
        Me.panelCA2.ResumeLayout(False)
        Me.panelCA2.PerformLayout()
        Me.panelCA1.ResumeLayout(False)
        Me.panelCA1.PerformLayout()
        Me.panelLL.ResumeLayout(False)
        Me.panelLL.PerformLayout()
        Me.TabPageORFService.ResumeLayout(False)
        Me.TabPageORFService.PerformLayout()
        Me.PanelServiceCost2orf.ResumeLayout(False)
        Me.PanelServiceCost2orf.PerformLayout()
        Me.PanelServiceCost1orf.ResumeLayout(False)
        Me.PanelServiceCost1orf.PerformLayout()
        Me.pnlSpdF8_2.ResumeLayout(False)
        Me.pnlSpdF8_2.PerformLayout()
        Me.pnlSpdF8_1.ResumeLayout(False)
        Me.pnlSpdF8_1.PerformLayout()
        Me.PanelServiceCost3orf.ResumeLayout(False)
        Me.PanelServiceCost3orf.PerformLayout()
        Me.PanelServiceCostorf.ResumeLayout(False)
        Me.PanelServiceCostorf.PerformLayout()
        Me.GroupBoxSubHmain_2.ResumeLayout(False)
        Me.GroupBoxSubHmain_2.PerformLayout()
        Me.PanelServiceCost.ResumeLayout(False)
        Me.PanelServiceCost.PerformLayout()
        Me.PanelF1.ResumeLayout(False)
        Me.PanelF1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlNewRightInfo.ResumeLayout(False)
        Me.pnlNewRightInfo.PerformLayout()
        Me.pnlSSS.ResumeLayout(False)
        Me.pnlSSS.PerformLayout()
        Me.panelOpHeart.ResumeLayout(False)
        Me.panelOpHeart.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
