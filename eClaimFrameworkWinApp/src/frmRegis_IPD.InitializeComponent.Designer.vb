Partial Class frmRegis_IPD
    Inherits PatientForm

    'Layout of the inpatient claim form: the controls declared in the frmRegis_IPD designer pieces and the
    'PatientForm controls, on the tabs the code switches to with F1-F5 (TabControl1.SelectedIndex 0-4).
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
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item1", "ผู้ป่วยใน")
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item2", "ค้นหาข้อมูลผู้ป่วยใน")
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item12", "ค้นหาจาก 16 แฟ้ม")
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup("Group1", "ค้นหาข้อมูล")
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item4", "จัดกลุ่ม DRG รายคน")
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem = New Janus.Windows.ExplorerBar.ExplorerBarItem("Item5", "จัดกลุ่ม DRG หลายราย")
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup = New Janus.Windows.ExplorerBar.ExplorerBarGroup("Group2", "ตรวจสอบ DRG")
        Dim Label_txtHN As System.Windows.Forms.Label
        Dim Label_txtAN As System.Windows.Forms.Label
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
        Dim Label_dateDsc As System.Windows.Forms.Label
        Dim Label_txtTimeDsc As System.Windows.Forms.Label
        Dim Label_txtLos As System.Windows.Forms.Label
        Dim Label_txtLeaveDay As System.Windows.Forms.Label
        Dim Label_cboDISCHS As System.Windows.Forms.Label
        Dim Label_cboDISCHT As System.Windows.Forms.Label
        Dim Label_cboSVCTYPE As System.Windows.Forms.Label
        Dim Label_txtClaimCode As System.Windows.Forms.Label
        Dim Label_cboAppealType As System.Windows.Forms.Label
        Dim Label_DateAEdate As System.Windows.Forms.Label
        Dim Label_txtAEtime As System.Windows.Forms.Label
        Dim Label_txtReferCode As System.Windows.Forms.Label
        Dim Label_txtHmainRef As System.Windows.Forms.Label
        Dim Label_txtHmainRece As System.Windows.Forms.Label
        Dim Label_cboAeStatus As System.Windows.Forms.Label
        Dim Label_dateAeNoticeDate As System.Windows.Forms.Label
        Dim Label_txtAeNoticeTime As System.Windows.Forms.Label
        Dim Label_cboLeukemiaType As System.Windows.Forms.Label
        Dim Label_cboLeukemiaProtocol As System.Windows.Forms.Label
        Dim Label_txtCost_HC02 As System.Windows.Forms.Label
        Dim Label_txtCost_HC03 As System.Windows.Forms.Label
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
        Dim Label_txtCost_CHARGE_RULE As System.Windows.Forms.Label
        Dim Label_txtCost_CHARGE_SELF As System.Windows.Forms.Label
        Dim Label_txtCost_CHARGE_RF As System.Windows.Forms.Label
        Dim Label_txtCost_CHARGE_OTHER As System.Windows.Forms.Label
        Dim Label_txtCost_HC As System.Windows.Forms.Label
        Dim Label_txtCost_SUMSALL_1 As System.Windows.Forms.Label
        Me.txtCost_HC03 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtCost_HC = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_HCU = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cboAeStatus = New System.Windows.Forms.ComboBox()
        Me.dateAeNoticeDate = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtAeNoticeTime = New System.Windows.Forms.MaskedTextBox()
        Me.lblHosConfig = New System.Windows.Forms.Label()
        Me.lblHmain = New System.Windows.Forms.Label()
        Me.panelAeSS = New System.Windows.Forms.Panel()
        Me.cmdSev12 = New System.Windows.Forms.Button()
        Me.cmdSev13 = New System.Windows.Forms.Button()
        Me.cmdSev15 = New System.Windows.Forms.Button()
        Me.cmdSev6 = New System.Windows.Forms.Button()
        Me.cmdSev7 = New System.Windows.Forms.Button()
        Me.cmdSev8 = New System.Windows.Forms.Button()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.ExplorerBar1 = New Janus.Windows.ExplorerBar.ExplorerBar()
        Me.PanelIPD = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelType = New System.Windows.Forms.Panel()
        Me.cboDISCHT = New System.Windows.Forms.ComboBox()
        Me.cboDISCHS = New System.Windows.Forms.ComboBox()
        Me.PanelHmain = New System.Windows.Forms.Panel()
        Me.cmdCalLos = New System.Windows.Forms.Button()
        Me.rdUUC2 = New System.Windows.Forms.RadioButton()
        Me.rdUUC1 = New System.Windows.Forms.RadioButton()
        Me.PanelData = New System.Windows.Forms.Panel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.PanelAE = New System.Windows.Forms.Panel()
        Me.PanelAE_3 = New System.Windows.Forms.Panel()
        Me.PanelAE_2 = New System.Windows.Forms.Panel()
        Me.rdDEMAND_CLAIM_IPD_3 = New System.Windows.Forms.RadioButton()
        Me.rdDEMAND_CLAIM_IPD_2 = New System.Windows.Forms.RadioButton()
        Me.rdDEMAND_CLAIM_IPD_1 = New System.Windows.Forms.RadioButton()
        Me.PanelAE_1 = New System.Windows.Forms.Panel()
        Me.chkAEtype_O = New System.Windows.Forms.CheckBox()
        Me.chkAEtype_V = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PanelServiceItem = New System.Windows.Forms.Panel()
        Me.PanelServiceCost4 = New System.Windows.Forms.Panel()
        Me.lblHcodeName = New System.Windows.Forms.Label()
        Me.dateBirth = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtTimeDsc = New System.Windows.Forms.MaskedTextBox()
        Me.dateDsc = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtKgm = New System.Windows.Forms.TextBox()
        Me.cboOccupa = New System.Windows.Forms.ComboBox()
        Me.DateAEdate = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtAEtime = New System.Windows.Forms.MaskedTextBox()
        Me.txtCost_CHARGE_RF = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_CHARGE_OTHER = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtAN = New System.Windows.Forms.TextBox()
        Me.PanelServiceCost1 = New System.Windows.Forms.Panel()
        Me.cmdFindInstrument = New System.Windows.Forms.Button()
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
        Me.cmdFindOth = New System.Windows.Forms.Button()
        Me.txtCost_SEV19 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_PPCom = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV18 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelServiceCost3 = New System.Windows.Forms.Panel()
        Me.txtCost_CHARGE_RULE = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtClaimCode = New System.Windows.Forms.TextBox()
        Me.cboSVCTYPE = New System.Windows.Forms.ComboBox()
        Me.txtReferCode = New System.Windows.Forms.TextBox()
        Me.chkRef_4 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_3 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_2 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_1 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_8 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_7 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_6 = New Janus.Windows.EditControls.UICheckBox()
        Me.chkRef_5 = New Janus.Windows.EditControls.UICheckBox()
        Me.BindingSourceHmain = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceHmainRece = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingSourceHmainRef = New System.Windows.Forms.BindingSource(Me.components)
        Me.ChkAccident = New System.Windows.Forms.CheckBox()
        Me.ChkEmergency = New System.Windows.Forms.CheckBox()
        Me.rdTotalCost = New System.Windows.Forms.RadioButton()
        Me.rdDetailsCost = New System.Windows.Forms.RadioButton()
        Me.txtCost_SEV17 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SUMSALL = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_CHARGE_SELF = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SUMSALL_1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtLos = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV02U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost_SEV01U = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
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
        Me.txtLeaveDay = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmdDisplayValidationResult = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblCountNewData = New System.Windows.Forms.Label()
        Me.lblCountCData = New System.Windows.Forms.Label()
        Me.lblHN = New System.Windows.Forms.Label()
        Me.lblAN = New System.Windows.Forms.Label()
        Me.lblLastName = New System.Windows.Forms.Label()
        Me.lblFirstName = New System.Windows.Forms.Label()
        Me.panelLL = New System.Windows.Forms.Panel()
        Me.cboLeukemiaType = New System.Windows.Forms.ComboBox()
        Me.cboLeukemiaProtocol = New System.Windows.Forms.ComboBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.btnReCalculate = New System.Windows.Forms.Button()
        Me.PanelF1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdFindMedsup = New System.Windows.Forms.Button()
        Me.GovBox1 = New _eClaim.Framework.WinApp.GovBox()
        Me.lblSelectedMaininscl = New System.Windows.Forms.Label()
        Me.cmdFindIcu = New System.Windows.Forms.Button()
        Me.pnlNewRightInfo = New System.Windows.Forms.Panel()
        Me.pnlSSS = New System.Windows.Forms.Panel()
        Me.cboHtype = New System.Windows.Forms.ComboBox()
        Me.panelCA1 = New System.Windows.Forms.Panel()
        Me.panelCA2 = New System.Windows.Forms.Panel()
        Me.txtCost_HC02 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Label_txtHN = New System.Windows.Forms.Label()
        Label_txtAN = New System.Windows.Forms.Label()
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
        Label_dateDsc = New System.Windows.Forms.Label()
        Label_txtTimeDsc = New System.Windows.Forms.Label()
        Label_txtLos = New System.Windows.Forms.Label()
        Label_txtLeaveDay = New System.Windows.Forms.Label()
        Label_cboDISCHS = New System.Windows.Forms.Label()
        Label_cboDISCHT = New System.Windows.Forms.Label()
        Label_cboSVCTYPE = New System.Windows.Forms.Label()
        Label_txtClaimCode = New System.Windows.Forms.Label()
        Label_cboAppealType = New System.Windows.Forms.Label()
        Label_DateAEdate = New System.Windows.Forms.Label()
        Label_txtAEtime = New System.Windows.Forms.Label()
        Label_txtReferCode = New System.Windows.Forms.Label()
        Label_txtHmainRef = New System.Windows.Forms.Label()
        Label_txtHmainRece = New System.Windows.Forms.Label()
        Label_cboAeStatus = New System.Windows.Forms.Label()
        Label_dateAeNoticeDate = New System.Windows.Forms.Label()
        Label_txtAeNoticeTime = New System.Windows.Forms.Label()
        Label_cboLeukemiaType = New System.Windows.Forms.Label()
        Label_cboLeukemiaProtocol = New System.Windows.Forms.Label()
        Label_txtCost_HC02 = New System.Windows.Forms.Label()
        Label_txtCost_HC03 = New System.Windows.Forms.Label()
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
        Label_txtCost_CHARGE_RULE = New System.Windows.Forms.Label()
        Label_txtCost_CHARGE_SELF = New System.Windows.Forms.Label()
        Label_txtCost_CHARGE_RF = New System.Windows.Forms.Label()
        Label_txtCost_CHARGE_OTHER = New System.Windows.Forms.Label()
        Label_txtCost_HC = New System.Windows.Forms.Label()
        Label_txtCost_SUMSALL_1 = New System.Windows.Forms.Label()
        CType(Me.BindingSourceHmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceHmainRece, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSourceHmainRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.panelAeSS.SuspendLayout()
        Me.PanelMain.SuspendLayout()
        Me.PanelIPD.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelType.SuspendLayout()
        Me.PanelHmain.SuspendLayout()
        Me.PanelData.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.PanelAE.SuspendLayout()
        Me.PanelAE_3.SuspendLayout()
        Me.PanelAE_2.SuspendLayout()
        Me.PanelAE_1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PanelServiceItem.SuspendLayout()
        Me.PanelServiceCost4.SuspendLayout()
        Me.PanelServiceCost1.SuspendLayout()
        Me.PanelServiceCost3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panelLL.SuspendLayout()
        Me.PanelF1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlNewRightInfo.SuspendLayout()
        Me.pnlSSS.SuspendLayout()
        Me.panelCA1.SuspendLayout()
        Me.panelCA2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.PanelIPD)
        Me.PanelMain.Controls.Add(Me.ExplorerBar1)
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1200, 780)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'PanelIPD
        '
        Me.PanelIPD.Controls.Add(Me.lblHN)
        Me.PanelIPD.Controls.Add(Me.lblAN)
        Me.PanelIPD.Controls.Add(Me.lblFirstName)
        Me.PanelIPD.Controls.Add(Me.lblLastName)
        Me.PanelIPD.Controls.Add(Me.lblSelectedMaininscl)
        Me.PanelIPD.Controls.Add(Me.cmdDisplayValidationResult)
        Me.PanelIPD.Controls.Add(Me.cmdAdd)
        Me.PanelIPD.Controls.Add(Me.cmdEdit)
        Me.PanelIPD.Controls.Add(Me.cmdSave)
        Me.PanelIPD.Controls.Add(Me.cmdCancel)
        Me.PanelIPD.Controls.Add(Me.cmdClose)
        Me.PanelIPD.Controls.Add(Me.GroupBox1)
        Me.PanelIPD.Controls.Add(Me.PanelQuickNav)
        Me.PanelIPD.Controls.Add(Me.TabControl1)
        Me.PanelIPD.Name = "PanelIPD"
        Me.PanelIPD.TabIndex = 0
        Me.PanelIPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelIPD.AutoScroll = True
        '
        'lblHN
        '
        Me.lblHN.Location = New System.Drawing.Point(8, 8)
        Me.lblHN.Name = "lblHN"
        Me.lblHN.Size = New System.Drawing.Size(150, 20)
        Me.lblHN.TabIndex = 0
        Me.lblHN.Text = ""
        '
        'lblAN
        '
        Me.lblAN.Location = New System.Drawing.Point(170, 8)
        Me.lblAN.Name = "lblAN"
        Me.lblAN.Size = New System.Drawing.Size(150, 20)
        Me.lblAN.TabIndex = 1
        Me.lblAN.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.Location = New System.Drawing.Point(332, 8)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(200, 20)
        Me.lblFirstName.TabIndex = 2
        Me.lblFirstName.Text = ""
        '
        'lblLastName
        '
        Me.lblLastName.Location = New System.Drawing.Point(544, 8)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(200, 20)
        Me.lblLastName.TabIndex = 3
        Me.lblLastName.Text = ""
        '
        'lblSelectedMaininscl
        '
        Me.lblSelectedMaininscl.Location = New System.Drawing.Point(756, 8)
        Me.lblSelectedMaininscl.Name = "lblSelectedMaininscl"
        Me.lblSelectedMaininscl.Size = New System.Drawing.Size(120, 36)
        Me.lblSelectedMaininscl.TabIndex = 4
        Me.lblSelectedMaininscl.Text = ""
        '
        'cmdDisplayValidationResult
        '
        Me.cmdDisplayValidationResult.Location = New System.Drawing.Point(8, 50)
        Me.cmdDisplayValidationResult.Name = "cmdDisplayValidationResult"
        Me.cmdDisplayValidationResult.Size = New System.Drawing.Size(120, 26)
        Me.cmdDisplayValidationResult.TabIndex = 5
        Me.cmdDisplayValidationResult.Text = "ผลการตรวจสอบ"
        Me.cmdDisplayValidationResult.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(8, 82)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(120, 26)
        Me.cmdAdd.TabIndex = 6
        Me.cmdAdd.Text = "เพิ่ม"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(140, 82)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(120, 26)
        Me.cmdEdit.TabIndex = 7
        Me.cmdEdit.Text = "แก้ไข"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(272, 82)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(120, 26)
        Me.cmdSave.TabIndex = 8
        Me.cmdSave.Text = "บันทึก"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(404, 82)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(120, 26)
        Me.cmdCancel.TabIndex = 9
        Me.cmdCancel.Text = "ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(536, 82)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(120, 26)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblCountCData)
        Me.GroupBox1.Controls.Add(Me.lblCountNewData)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 114)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(390, 46)
        Me.GroupBox1.TabIndex = 11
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
        Me.PanelQuickNav.Location = New System.Drawing.Point(410, 114)
        Me.PanelQuickNav.Name = "PanelQuickNav"
        Me.PanelQuickNav.Size = New System.Drawing.Size(171, 101)
        Me.PanelQuickNav.TabIndex = 12
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 221)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(990, 555)
        Me.TabControl1.TabIndex = 13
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
        Me.PanelF1.Controls.Add(Me.dvgDisplayHmain)
        Me.PanelF1.Controls.Add(Me.dvgDisplayHcode)
        Me.PanelF1.Controls.Add(Me.PanelData)
        Me.PanelF1.Controls.Add(Me.PanelHmain)
        Me.PanelF1.Controls.Add(Me.pnlSSS)
        Me.PanelF1.Controls.Add(Me.pnlNewRightInfo)
        Me.PanelF1.Controls.Add(Me.PanelType)
        Me.PanelF1.Controls.Add(Me.pnlAppeal)
        Me.PanelF1.Controls.Add(Me.Panel2)
        Me.PanelF1.Name = "PanelF1"
        Me.PanelF1.TabIndex = 0
        Me.PanelF1.AutoScroll = True
        Me.PanelF1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'dvgDisplayHmain
        '
        Me.dvgDisplayHmain.Location = New System.Drawing.Point(168, 368)
        Me.dvgDisplayHmain.Name = "dvgDisplayHmain"
        Me.dvgDisplayHmain.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHmain.TabIndex = 0
        Me.dvgDisplayHmain.Visible = False
        '
        'dvgDisplayHcode
        '
        Me.dvgDisplayHcode.Location = New System.Drawing.Point(168, 314)
        Me.dvgDisplayHcode.Name = "dvgDisplayHcode"
        Me.dvgDisplayHcode.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHcode.TabIndex = 1
        Me.dvgDisplayHcode.Visible = False
        '
        'PanelData
        '
        Me.PanelData.Controls.Add(Label_txtHN)
        Me.PanelData.Controls.Add(Me.txtHN)
        Me.PanelData.Controls.Add(Label_txtAN)
        Me.PanelData.Controls.Add(Me.txtAN)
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
        Me.PanelData.TabIndex = 2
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
        'Label_txtAN
        '
        Label_txtAN.Location = New System.Drawing.Point(208, 7)
        Label_txtAN.Name = "Label_txtAN"
        Label_txtAN.Size = New System.Drawing.Size(56, 18)
        Label_txtAN.Text = "AN"
        '
        'txtAN
        '
        Me.txtAN.Location = New System.Drawing.Point(268, 4)
        Me.txtAN.Name = "txtAN"
        Me.txtAN.Tag = "เลขที่ AN"
        Me.txtAN.Size = New System.Drawing.Size(130, 22)
        Me.txtAN.TabIndex = 1
        '
        'Label_cboIdType
        '
        Label_cboIdType.Location = New System.Drawing.Point(410, 7)
        Label_cboIdType.Name = "Label_cboIdType"
        Label_cboIdType.Size = New System.Drawing.Size(86, 18)
        Label_cboIdType.Text = "ประเภทบัตร"
        '
        'cboIdType
        '
        Me.cboIdType.Location = New System.Drawing.Point(500, 4)
        Me.cboIdType.Name = "cboIdType"
        Me.cboIdType.Size = New System.Drawing.Size(220, 24)
        Me.cboIdType.TabIndex = 2
        '
        'Label_txtID_Card
        '
        Label_txtID_Card.Location = New System.Drawing.Point(732, 7)
        Label_txtID_Card.Name = "Label_txtID_Card"
        Label_txtID_Card.Size = New System.Drawing.Size(62, 18)
        Label_txtID_Card.Text = "เลขบัตร"
        '
        'txtID_Card
        '
        Me.txtID_Card.Location = New System.Drawing.Point(798, 4)
        Me.txtID_Card.Name = "txtID_Card"
        Me.txtID_Card.Size = New System.Drawing.Size(110, 22)
        Me.txtID_Card.TabIndex = 3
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
        Me.txtOtherCard.TabIndex = 4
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
        Me.cboTitle_Name.TabIndex = 5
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
        Me.txtFname.TabIndex = 6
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
        Me.txtLname.TabIndex = 7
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
        Me.txtSex.TabIndex = 8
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
        Me.dateBirth.Tag = "วันเกิด"
        Me.dateBirth.Size = New System.Drawing.Size(110, 22)
        Me.dateBirth.TabIndex = 9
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
        Me.txtYear.TabIndex = 10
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
        Me.txtMonth.TabIndex = 11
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
        Me.cboStatus.TabIndex = 12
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
        Me.cboNation.TabIndex = 13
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
        Me.cboOccupa.TabIndex = 14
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
        Me.txtKgm.TabIndex = 15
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
        Me.PanelHmain.TabIndex = 3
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
        Me.pnlSSS.TabIndex = 4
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
        Me.pnlNewRightInfo.TabIndex = 5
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
        Me.PanelType.Controls.Add(Label_dateDsc)
        Me.PanelType.Controls.Add(Me.dateDsc)
        Me.PanelType.Controls.Add(Label_txtTimeDsc)
        Me.PanelType.Controls.Add(Me.txtTimeDsc)
        Me.PanelType.Controls.Add(Me.cmdCalLos)
        Me.PanelType.Controls.Add(Label_txtLos)
        Me.PanelType.Controls.Add(Me.txtLos)
        Me.PanelType.Controls.Add(Label_txtLeaveDay)
        Me.PanelType.Controls.Add(Me.txtLeaveDay)
        Me.PanelType.Controls.Add(Label_cboDISCHS)
        Me.PanelType.Controls.Add(Me.cboDISCHS)
        Me.PanelType.Controls.Add(Label_cboDISCHT)
        Me.PanelType.Controls.Add(Me.cboDISCHT)
        Me.PanelType.Controls.Add(Label_cboSVCTYPE)
        Me.PanelType.Controls.Add(Me.cboSVCTYPE)
        Me.PanelType.Controls.Add(Label_txtClaimCode)
        Me.PanelType.Controls.Add(Me.txtClaimCode)
        Me.PanelType.Location = New System.Drawing.Point(8, 568)
        Me.PanelType.Name = "PanelType"
        Me.PanelType.Size = New System.Drawing.Size(944, 130)
        Me.PanelType.TabIndex = 6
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
        'Label_dateDsc
        '
        Label_dateDsc.Location = New System.Drawing.Point(440, 7)
        Label_dateDsc.Name = "Label_dateDsc"
        Label_dateDsc.Size = New System.Drawing.Size(110, 18)
        Label_dateDsc.Text = "วันที่จำหน่าย"
        '
        'dateDsc
        '
        Me.dateDsc.Location = New System.Drawing.Point(554, 4)
        Me.dateDsc.Name = "dateDsc"
        Me.dateDsc.Tag = "วันที่จำหน่าย"
        Me.dateDsc.Size = New System.Drawing.Size(110, 22)
        Me.dateDsc.TabIndex = 2
        Me.dateDsc.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateDsc.DropDownCalendar.Name = ""
        Me.dateDsc.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateDsc.DropDownCalendar.TabIndex = 0
        Me.dateDsc.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateDsc.ShowNullButton = True
        '
        'Label_txtTimeDsc
        '
        Label_txtTimeDsc.Location = New System.Drawing.Point(676, 7)
        Label_txtTimeDsc.Name = "Label_txtTimeDsc"
        Label_txtTimeDsc.Size = New System.Drawing.Size(56, 18)
        Label_txtTimeDsc.Text = "เวลา"
        '
        'txtTimeDsc
        '
        Me.txtTimeDsc.Location = New System.Drawing.Point(736, 4)
        Me.txtTimeDsc.Name = "txtTimeDsc"
        Me.txtTimeDsc.Size = New System.Drawing.Size(110, 22)
        Me.txtTimeDsc.TabIndex = 3
        Me.txtTimeDsc.Mask = "00:00"
        '
        'cmdCalLos
        '
        Me.cmdCalLos.Location = New System.Drawing.Point(6, 32)
        Me.cmdCalLos.Name = "cmdCalLos"
        Me.cmdCalLos.Size = New System.Drawing.Size(120, 26)
        Me.cmdCalLos.TabIndex = 4
        Me.cmdCalLos.Text = "คำนวณวันนอน"
        Me.cmdCalLos.UseVisualStyleBackColor = True
        '
        'Label_txtLos
        '
        Label_txtLos.Location = New System.Drawing.Point(138, 35)
        Label_txtLos.Name = "Label_txtLos"
        Label_txtLos.Size = New System.Drawing.Size(56, 18)
        Label_txtLos.Text = "LOS"
        '
        'txtLos
        '
        Me.txtLos.Location = New System.Drawing.Point(198, 32)
        Me.txtLos.Name = "txtLos"
        Me.txtLos.Size = New System.Drawing.Size(90, 22)
        Me.txtLos.TabIndex = 5
        Me.txtLos.UseUpDownAsTab = True
        '
        'Label_txtLeaveDay
        '
        Label_txtLeaveDay.Location = New System.Drawing.Point(300, 35)
        Label_txtLeaveDay.Name = "Label_txtLeaveDay"
        Label_txtLeaveDay.Size = New System.Drawing.Size(56, 18)
        Label_txtLeaveDay.Text = "วันลา"
        '
        'txtLeaveDay
        '
        Me.txtLeaveDay.Location = New System.Drawing.Point(360, 32)
        Me.txtLeaveDay.Name = "txtLeaveDay"
        Me.txtLeaveDay.Size = New System.Drawing.Size(90, 22)
        Me.txtLeaveDay.TabIndex = 6
        Me.txtLeaveDay.UseUpDownAsTab = True
        '
        'Label_cboDISCHS
        '
        Label_cboDISCHS.Location = New System.Drawing.Point(6, 67)
        Label_cboDISCHS.Name = "Label_cboDISCHS"
        Label_cboDISCHS.Size = New System.Drawing.Size(126, 18)
        Label_cboDISCHS.Text = "สถานะการจำหน่าย"
        '
        'cboDISCHS
        '
        Me.cboDISCHS.Location = New System.Drawing.Point(136, 64)
        Me.cboDISCHS.Name = "cboDISCHS"
        Me.cboDISCHS.Tag = "สถานะการจำหน่าย"
        Me.cboDISCHS.Size = New System.Drawing.Size(220, 24)
        Me.cboDISCHS.TabIndex = 7
        '
        'Label_cboDISCHT
        '
        Label_cboDISCHT.Location = New System.Drawing.Point(368, 67)
        Label_cboDISCHT.Name = "Label_cboDISCHT"
        Label_cboDISCHT.Size = New System.Drawing.Size(118, 18)
        Label_cboDISCHT.Text = "วิธีการจำหน่าย"
        '
        'cboDISCHT
        '
        Me.cboDISCHT.Location = New System.Drawing.Point(490, 64)
        Me.cboDISCHT.Name = "cboDISCHT"
        Me.cboDISCHT.Tag = "วิธีการจำหน่าย"
        Me.cboDISCHT.Size = New System.Drawing.Size(220, 24)
        Me.cboDISCHT.TabIndex = 8
        '
        'Label_cboSVCTYPE
        '
        Label_cboSVCTYPE.Location = New System.Drawing.Point(6, 97)
        Label_cboSVCTYPE.Name = "Label_cboSVCTYPE"
        Label_cboSVCTYPE.Size = New System.Drawing.Size(150, 18)
        Label_cboSVCTYPE.Text = "ประเภทการรับบริการ"
        '
        'cboSVCTYPE
        '
        Me.cboSVCTYPE.Location = New System.Drawing.Point(160, 94)
        Me.cboSVCTYPE.Name = "cboSVCTYPE"
        Me.cboSVCTYPE.Size = New System.Drawing.Size(220, 24)
        Me.cboSVCTYPE.TabIndex = 9
        '
        'Label_txtClaimCode
        '
        Label_txtClaimCode.Location = New System.Drawing.Point(392, 97)
        Label_txtClaimCode.Name = "Label_txtClaimCode"
        Label_txtClaimCode.Size = New System.Drawing.Size(86, 18)
        Label_txtClaimCode.Text = "Claim Code"
        '
        'txtClaimCode
        '
        Me.txtClaimCode.Location = New System.Drawing.Point(482, 94)
        Me.txtClaimCode.Name = "txtClaimCode"
        Me.txtClaimCode.Size = New System.Drawing.Size(130, 22)
        Me.txtClaimCode.TabIndex = 10
        '
        'pnlAppeal
        '
        Me.pnlAppeal.Controls.Add(Label_cboAppealType)
        Me.pnlAppeal.Controls.Add(Me.cboAppealType)
        Me.pnlAppeal.Controls.Add(Me.lblAppealType)
        Me.pnlAppeal.Controls.Add(Me.btnAttach)
        Me.pnlAppeal.Controls.Add(Me.lblAttach)
        Me.pnlAppeal.Location = New System.Drawing.Point(8, 704)
        Me.pnlAppeal.Name = "pnlAppeal"
        Me.pnlAppeal.Size = New System.Drawing.Size(944, 42)
        Me.pnlAppeal.TabIndex = 7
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
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(8, 752)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(120, 22)
        Me.Panel2.TabIndex = 8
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
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.PanelAE)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "AE,RF,LL (F4)"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'PanelAE
        '
        Me.PanelAE.Controls.Add(Me.dvgDisplayHmainRece)
        Me.PanelAE.Controls.Add(Me.dvgDisplayHmainRef)
        Me.PanelAE.Controls.Add(Me.ChkAccident)
        Me.PanelAE.Controls.Add(Me.ChkEmergency)
        Me.PanelAE.Controls.Add(Me.PanelAE_1)
        Me.PanelAE.Controls.Add(Me.PanelAE_2)
        Me.PanelAE.Controls.Add(Me.PanelAE_3)
        Me.PanelAE.Controls.Add(Me.panelAeSS)
        Me.PanelAE.Controls.Add(Me.panelLL)
        Me.PanelAE.Controls.Add(Me.panelCA1)
        Me.PanelAE.Controls.Add(Me.panelCA2)
        Me.PanelAE.Name = "PanelAE"
        Me.PanelAE.TabIndex = 0
        Me.PanelAE.AutoScroll = True
        Me.PanelAE.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'dvgDisplayHmainRece
        '
        Me.dvgDisplayHmainRece.Location = New System.Drawing.Point(96, 262)
        Me.dvgDisplayHmainRece.Name = "dvgDisplayHmainRece"
        Me.dvgDisplayHmainRece.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHmainRece.TabIndex = 0
        Me.dvgDisplayHmainRece.Visible = False
        '
        'dvgDisplayHmainRef
        '
        Me.dvgDisplayHmainRef.Location = New System.Drawing.Point(96, 206)
        Me.dvgDisplayHmainRef.Name = "dvgDisplayHmainRef"
        Me.dvgDisplayHmainRef.Size = New System.Drawing.Size(450, 150)
        Me.dvgDisplayHmainRef.TabIndex = 1
        Me.dvgDisplayHmainRef.Visible = False
        '
        'ChkAccident
        '
        Me.ChkAccident.Location = New System.Drawing.Point(8, 8)
        Me.ChkAccident.Name = "ChkAccident"
        Me.ChkAccident.Size = New System.Drawing.Size(170, 22)
        Me.ChkAccident.TabIndex = 2
        Me.ChkAccident.Text = "อุบัติเหตุ"
        '
        'ChkEmergency
        '
        Me.ChkEmergency.Location = New System.Drawing.Point(190, 8)
        Me.ChkEmergency.Name = "ChkEmergency"
        Me.ChkEmergency.Size = New System.Drawing.Size(170, 22)
        Me.ChkEmergency.TabIndex = 3
        Me.ChkEmergency.Text = "ฉุกเฉิน"
        '
        'PanelAE_1
        '
        Me.PanelAE_1.Controls.Add(Me.chkAEtype_V)
        Me.PanelAE_1.Controls.Add(Me.chkAEtype_O)
        Me.PanelAE_1.Controls.Add(Label_DateAEdate)
        Me.PanelAE_1.Controls.Add(Me.DateAEdate)
        Me.PanelAE_1.Controls.Add(Label_txtAEtime)
        Me.PanelAE_1.Controls.Add(Me.txtAEtime)
        Me.PanelAE_1.Location = New System.Drawing.Point(8, 36)
        Me.PanelAE_1.Name = "PanelAE_1"
        Me.PanelAE_1.Size = New System.Drawing.Size(944, 38)
        Me.PanelAE_1.TabIndex = 4
        Me.PanelAE_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'chkAEtype_V
        '
        Me.chkAEtype_V.Location = New System.Drawing.Point(6, 4)
        Me.chkAEtype_V.Name = "chkAEtype_V"
        Me.chkAEtype_V.Size = New System.Drawing.Size(170, 22)
        Me.chkAEtype_V.TabIndex = 0
        Me.chkAEtype_V.Text = "อุบัติเหตุจากรถ (V)"
        '
        'chkAEtype_O
        '
        Me.chkAEtype_O.Location = New System.Drawing.Point(188, 4)
        Me.chkAEtype_O.Name = "chkAEtype_O"
        Me.chkAEtype_O.Size = New System.Drawing.Size(170, 22)
        Me.chkAEtype_O.TabIndex = 1
        Me.chkAEtype_O.Text = "อุบัติเหตุอื่น (O)"
        '
        'Label_DateAEdate
        '
        Label_DateAEdate.Location = New System.Drawing.Point(370, 7)
        Label_DateAEdate.Name = "Label_DateAEdate"
        Label_DateAEdate.Size = New System.Drawing.Size(118, 18)
        Label_DateAEdate.Text = "วันที่เกิดเหตุ"
        '
        'DateAEdate
        '
        Me.DateAEdate.Location = New System.Drawing.Point(492, 4)
        Me.DateAEdate.Name = "DateAEdate"
        Me.DateAEdate.Size = New System.Drawing.Size(110, 22)
        Me.DateAEdate.TabIndex = 2
        Me.DateAEdate.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateAEdate.DropDownCalendar.Name = ""
        Me.DateAEdate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateAEdate.DropDownCalendar.TabIndex = 0
        Me.DateAEdate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateAEdate.ShowNullButton = True
        '
        'Label_txtAEtime
        '
        Label_txtAEtime.Location = New System.Drawing.Point(614, 7)
        Label_txtAEtime.Name = "Label_txtAEtime"
        Label_txtAEtime.Size = New System.Drawing.Size(56, 18)
        Label_txtAEtime.Text = "เวลา"
        '
        'txtAEtime
        '
        Me.txtAEtime.Location = New System.Drawing.Point(674, 4)
        Me.txtAEtime.Name = "txtAEtime"
        Me.txtAEtime.Size = New System.Drawing.Size(110, 22)
        Me.txtAEtime.TabIndex = 3
        Me.txtAEtime.Mask = "00:00"
        '
        'PanelAE_2
        '
        Me.PanelAE_2.Controls.Add(Me.rdDEMAND_CLAIM_IPD_1)
        Me.PanelAE_2.Controls.Add(Me.rdDEMAND_CLAIM_IPD_2)
        Me.PanelAE_2.Controls.Add(Me.rdDEMAND_CLAIM_IPD_3)
        Me.PanelAE_2.Location = New System.Drawing.Point(8, 80)
        Me.PanelAE_2.Name = "PanelAE_2"
        Me.PanelAE_2.Size = New System.Drawing.Size(944, 38)
        Me.PanelAE_2.TabIndex = 5
        Me.PanelAE_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'rdDEMAND_CLAIM_IPD_1
        '
        Me.rdDEMAND_CLAIM_IPD_1.Location = New System.Drawing.Point(6, 4)
        Me.rdDEMAND_CLAIM_IPD_1.Name = "rdDEMAND_CLAIM_IPD_1"
        Me.rdDEMAND_CLAIM_IPD_1.Size = New System.Drawing.Size(150, 22)
        Me.rdDEMAND_CLAIM_IPD_1.TabIndex = 0
        Me.rdDEMAND_CLAIM_IPD_1.Text = "เบิก 1"
        Me.rdDEMAND_CLAIM_IPD_1.UseVisualStyleBackColor = True
        '
        'rdDEMAND_CLAIM_IPD_2
        '
        Me.rdDEMAND_CLAIM_IPD_2.Location = New System.Drawing.Point(168, 4)
        Me.rdDEMAND_CLAIM_IPD_2.Name = "rdDEMAND_CLAIM_IPD_2"
        Me.rdDEMAND_CLAIM_IPD_2.Size = New System.Drawing.Size(150, 22)
        Me.rdDEMAND_CLAIM_IPD_2.TabIndex = 1
        Me.rdDEMAND_CLAIM_IPD_2.Text = "เบิก 2"
        Me.rdDEMAND_CLAIM_IPD_2.UseVisualStyleBackColor = True
        '
        'rdDEMAND_CLAIM_IPD_3
        '
        Me.rdDEMAND_CLAIM_IPD_3.Location = New System.Drawing.Point(330, 4)
        Me.rdDEMAND_CLAIM_IPD_3.Name = "rdDEMAND_CLAIM_IPD_3"
        Me.rdDEMAND_CLAIM_IPD_3.Size = New System.Drawing.Size(150, 22)
        Me.rdDEMAND_CLAIM_IPD_3.TabIndex = 2
        Me.rdDEMAND_CLAIM_IPD_3.Text = "เบิก 3"
        Me.rdDEMAND_CLAIM_IPD_3.UseVisualStyleBackColor = True
        '
        'PanelAE_3
        '
        Me.PanelAE_3.Controls.Add(Label_txtReferCode)
        Me.PanelAE_3.Controls.Add(Me.txtReferCode)
        Me.PanelAE_3.Controls.Add(Me.chkRef_1)
        Me.PanelAE_3.Controls.Add(Me.chkRef_2)
        Me.PanelAE_3.Controls.Add(Me.chkRef_3)
        Me.PanelAE_3.Controls.Add(Me.chkRef_4)
        Me.PanelAE_3.Controls.Add(Label_txtHmainRef)
        Me.PanelAE_3.Controls.Add(Me.txtHmainRef)
        Me.PanelAE_3.Controls.Add(Me.txtHmainNameRef)
        Me.PanelAE_3.Controls.Add(Me.chkRef_5)
        Me.PanelAE_3.Controls.Add(Me.chkRef_6)
        Me.PanelAE_3.Controls.Add(Me.chkRef_7)
        Me.PanelAE_3.Controls.Add(Me.chkRef_8)
        Me.PanelAE_3.Controls.Add(Label_txtHmainRece)
        Me.PanelAE_3.Controls.Add(Me.txtHmainRece)
        Me.PanelAE_3.Controls.Add(Me.txtHmainNameRece)
        Me.PanelAE_3.Location = New System.Drawing.Point(8, 124)
        Me.PanelAE_3.Name = "PanelAE_3"
        Me.PanelAE_3.Size = New System.Drawing.Size(944, 150)
        Me.PanelAE_3.TabIndex = 6
        Me.PanelAE_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtReferCode
        '
        Label_txtReferCode.Location = New System.Drawing.Point(6, 7)
        Label_txtReferCode.Name = "Label_txtReferCode"
        Label_txtReferCode.Size = New System.Drawing.Size(102, 18)
        Label_txtReferCode.Text = "เลขที่ Refer"
        '
        'txtReferCode
        '
        Me.txtReferCode.Location = New System.Drawing.Point(112, 4)
        Me.txtReferCode.Name = "txtReferCode"
        Me.txtReferCode.Size = New System.Drawing.Size(130, 22)
        Me.txtReferCode.TabIndex = 0
        '
        'chkRef_1
        '
        Me.chkRef_1.Location = New System.Drawing.Point(6, 32)
        Me.chkRef_1.Name = "chkRef_1"
        Me.chkRef_1.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_1.TabIndex = 1
        Me.chkRef_1.Text = "วัตถุประสงค์ 1"
        '
        'chkRef_2
        '
        Me.chkRef_2.Location = New System.Drawing.Point(208, 32)
        Me.chkRef_2.Name = "chkRef_2"
        Me.chkRef_2.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_2.TabIndex = 2
        Me.chkRef_2.Text = "วัตถุประสงค์ 2"
        '
        'chkRef_3
        '
        Me.chkRef_3.Location = New System.Drawing.Point(410, 32)
        Me.chkRef_3.Name = "chkRef_3"
        Me.chkRef_3.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_3.TabIndex = 3
        Me.chkRef_3.Text = "วัตถุประสงค์ 3"
        '
        'chkRef_4
        '
        Me.chkRef_4.Location = New System.Drawing.Point(612, 32)
        Me.chkRef_4.Name = "chkRef_4"
        Me.chkRef_4.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_4.TabIndex = 4
        Me.chkRef_4.Text = "วัตถุประสงค์ 4"
        '
        'Label_txtHmainRef
        '
        Label_txtHmainRef.Location = New System.Drawing.Point(6, 63)
        Label_txtHmainRef.Name = "Label_txtHmainRef"
        Label_txtHmainRef.Size = New System.Drawing.Size(78, 18)
        Label_txtHmainRef.Text = "ส่งต่อจาก"
        '
        'txtHmainRef
        '
        Me.txtHmainRef.Location = New System.Drawing.Point(88, 60)
        Me.txtHmainRef.Name = "txtHmainRef"
        Me.txtHmainRef.Size = New System.Drawing.Size(130, 22)
        Me.txtHmainRef.TabIndex = 5
        '
        'txtHmainNameRef
        '
        Me.txtHmainNameRef.Location = New System.Drawing.Point(222, 60)
        Me.txtHmainNameRef.Name = "txtHmainNameRef"
        Me.txtHmainNameRef.Size = New System.Drawing.Size(330, 22)
        Me.txtHmainNameRef.TabIndex = 6
        '
        'chkRef_5
        '
        Me.chkRef_5.Location = New System.Drawing.Point(6, 88)
        Me.chkRef_5.Name = "chkRef_5"
        Me.chkRef_5.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_5.TabIndex = 7
        Me.chkRef_5.Text = "ส่งต่อ 5"
        '
        'chkRef_6
        '
        Me.chkRef_6.Location = New System.Drawing.Point(208, 88)
        Me.chkRef_6.Name = "chkRef_6"
        Me.chkRef_6.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_6.TabIndex = 8
        Me.chkRef_6.Text = "ส่งต่อ 6"
        '
        'chkRef_7
        '
        Me.chkRef_7.Location = New System.Drawing.Point(410, 88)
        Me.chkRef_7.Name = "chkRef_7"
        Me.chkRef_7.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_7.TabIndex = 9
        Me.chkRef_7.Text = "ส่งต่อ 7"
        '
        'chkRef_8
        '
        Me.chkRef_8.Location = New System.Drawing.Point(612, 88)
        Me.chkRef_8.Name = "chkRef_8"
        Me.chkRef_8.Size = New System.Drawing.Size(190, 22)
        Me.chkRef_8.TabIndex = 10
        Me.chkRef_8.Text = "ส่งต่อ 8"
        '
        'Label_txtHmainRece
        '
        Label_txtHmainRece.Location = New System.Drawing.Point(6, 119)
        Label_txtHmainRece.Name = "Label_txtHmainRece"
        Label_txtHmainRece.Size = New System.Drawing.Size(78, 18)
        Label_txtHmainRece.Text = "รับส่งต่อ"
        '
        'txtHmainRece
        '
        Me.txtHmainRece.Location = New System.Drawing.Point(88, 116)
        Me.txtHmainRece.Name = "txtHmainRece"
        Me.txtHmainRece.Size = New System.Drawing.Size(130, 22)
        Me.txtHmainRece.TabIndex = 11
        '
        'txtHmainNameRece
        '
        Me.txtHmainNameRece.Location = New System.Drawing.Point(222, 116)
        Me.txtHmainNameRece.Name = "txtHmainNameRece"
        Me.txtHmainNameRece.Size = New System.Drawing.Size(330, 22)
        Me.txtHmainNameRece.TabIndex = 12
        '
        'panelAeSS
        '
        Me.panelAeSS.Controls.Add(Label_cboAeStatus)
        Me.panelAeSS.Controls.Add(Me.cboAeStatus)
        Me.panelAeSS.Controls.Add(Label_dateAeNoticeDate)
        Me.panelAeSS.Controls.Add(Me.dateAeNoticeDate)
        Me.panelAeSS.Controls.Add(Label_txtAeNoticeTime)
        Me.panelAeSS.Controls.Add(Me.txtAeNoticeTime)
        Me.panelAeSS.Location = New System.Drawing.Point(8, 280)
        Me.panelAeSS.Name = "panelAeSS"
        Me.panelAeSS.Size = New System.Drawing.Size(944, 40)
        Me.panelAeSS.TabIndex = 7
        Me.panelAeSS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_cboAeStatus
        '
        Label_cboAeStatus.Location = New System.Drawing.Point(6, 7)
        Label_cboAeStatus.Name = "Label_cboAeStatus"
        Label_cboAeStatus.Size = New System.Drawing.Size(78, 18)
        Label_cboAeStatus.Text = "สถานะแจ้ง"
        '
        'cboAeStatus
        '
        Me.cboAeStatus.Location = New System.Drawing.Point(88, 4)
        Me.cboAeStatus.Name = "cboAeStatus"
        Me.cboAeStatus.Size = New System.Drawing.Size(220, 24)
        Me.cboAeStatus.TabIndex = 0
        '
        'Label_dateAeNoticeDate
        '
        Label_dateAeNoticeDate.Location = New System.Drawing.Point(320, 7)
        Label_dateAeNoticeDate.Name = "Label_dateAeNoticeDate"
        Label_dateAeNoticeDate.Size = New System.Drawing.Size(86, 18)
        Label_dateAeNoticeDate.Text = "วันที่แจ้ง"
        '
        'dateAeNoticeDate
        '
        Me.dateAeNoticeDate.Location = New System.Drawing.Point(410, 4)
        Me.dateAeNoticeDate.Name = "dateAeNoticeDate"
        Me.dateAeNoticeDate.Size = New System.Drawing.Size(110, 22)
        Me.dateAeNoticeDate.TabIndex = 1
        Me.dateAeNoticeDate.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAeNoticeDate.DropDownCalendar.Name = ""
        Me.dateAeNoticeDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAeNoticeDate.DropDownCalendar.TabIndex = 0
        Me.dateAeNoticeDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateAeNoticeDate.ShowNullButton = True
        '
        'Label_txtAeNoticeTime
        '
        Label_txtAeNoticeTime.Location = New System.Drawing.Point(532, 7)
        Label_txtAeNoticeTime.Name = "Label_txtAeNoticeTime"
        Label_txtAeNoticeTime.Size = New System.Drawing.Size(56, 18)
        Label_txtAeNoticeTime.Text = "เวลา"
        '
        'txtAeNoticeTime
        '
        Me.txtAeNoticeTime.Location = New System.Drawing.Point(592, 4)
        Me.txtAeNoticeTime.Name = "txtAeNoticeTime"
        Me.txtAeNoticeTime.Size = New System.Drawing.Size(110, 22)
        Me.txtAeNoticeTime.TabIndex = 2
        Me.txtAeNoticeTime.Mask = "00:00"
        '
        'panelLL
        '
        Me.panelLL.Controls.Add(Label_cboLeukemiaType)
        Me.panelLL.Controls.Add(Me.cboLeukemiaType)
        Me.panelLL.Controls.Add(Label_cboLeukemiaProtocol)
        Me.panelLL.Controls.Add(Me.cboLeukemiaProtocol)
        Me.panelLL.Location = New System.Drawing.Point(8, 326)
        Me.panelLL.Name = "panelLL"
        Me.panelLL.Size = New System.Drawing.Size(944, 40)
        Me.panelLL.TabIndex = 8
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
        'panelCA1
        '
        Me.panelCA1.Controls.Add(Label_txtCost_HC02)
        Me.panelCA1.Controls.Add(Me.txtCost_HC02)
        Me.panelCA1.Location = New System.Drawing.Point(8, 372)
        Me.panelCA1.Name = "panelCA1"
        Me.panelCA1.Size = New System.Drawing.Size(944, 38)
        Me.panelCA1.TabIndex = 9
        Me.panelCA1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_HC02
        '
        Label_txtCost_HC02.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_HC02.Name = "Label_txtCost_HC02"
        Label_txtCost_HC02.Size = New System.Drawing.Size(166, 18)
        Label_txtCost_HC02.Text = "ค่าเคมีบำบัด/รังสีรักษา (HC02)"
        '
        'txtCost_HC02
        '
        Me.txtCost_HC02.Location = New System.Drawing.Point(176, 4)
        Me.txtCost_HC02.Name = "txtCost_HC02"
        Me.txtCost_HC02.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC02.TabIndex = 0
        Me.txtCost_HC02.UseUpDownAsTab = True
        '
        'panelCA2
        '
        Me.panelCA2.Controls.Add(Label_txtCost_HC03)
        Me.panelCA2.Controls.Add(Me.txtCost_HC03)
        Me.panelCA2.Location = New System.Drawing.Point(8, 416)
        Me.panelCA2.Name = "panelCA2"
        Me.panelCA2.Size = New System.Drawing.Size(944, 38)
        Me.panelCA2.TabIndex = 10
        Me.panelCA2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Label_txtCost_HC03
        '
        Label_txtCost_HC03.Location = New System.Drawing.Point(6, 7)
        Label_txtCost_HC03.Name = "Label_txtCost_HC03"
        Label_txtCost_HC03.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_HC03.Text = "HC03"
        '
        'txtCost_HC03
        '
        Me.txtCost_HC03.Location = New System.Drawing.Point(66, 4)
        Me.txtCost_HC03.Name = "txtCost_HC03"
        Me.txtCost_HC03.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_HC03.TabIndex = 0
        Me.txtCost_HC03.UseUpDownAsTab = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.PanelServiceItem)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "ค่าใช้จ่าย (F5)"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'PanelServiceItem
        '
        Me.PanelServiceItem.Controls.Add(Me.rdDetailsCost)
        Me.PanelServiceItem.Controls.Add(Me.rdTotalCost)
        Me.PanelServiceItem.Controls.Add(Me.PictureBox1)
        Me.PanelServiceItem.Controls.Add(Me.PanelServiceCost1)
        Me.PanelServiceItem.Controls.Add(Me.PanelServiceCost3)
        Me.PanelServiceItem.Controls.Add(Me.PanelServiceCost4)
        Me.PanelServiceItem.Controls.Add(Me.pnlDrugF7)
        Me.PanelServiceItem.Controls.Add(Me.cmdFindInstrument)
        Me.PanelServiceItem.Controls.Add(Me.cmdFindOth)
        Me.PanelServiceItem.Controls.Add(Me.cmdFindIcu)
        Me.PanelServiceItem.Controls.Add(Me.cmdFindMedsup)
        Me.PanelServiceItem.Controls.Add(Me.cmdSev6)
        Me.PanelServiceItem.Controls.Add(Me.cmdSev7)
        Me.PanelServiceItem.Controls.Add(Me.cmdSev8)
        Me.PanelServiceItem.Controls.Add(Me.cmdSev12)
        Me.PanelServiceItem.Controls.Add(Me.cmdSev13)
        Me.PanelServiceItem.Controls.Add(Me.cmdSev15)
        Me.PanelServiceItem.Controls.Add(Me.btnReCalculate)
        Me.PanelServiceItem.Controls.Add(Me.Panel3)
        Me.PanelServiceItem.Name = "PanelServiceItem"
        Me.PanelServiceItem.TabIndex = 0
        Me.PanelServiceItem.AutoScroll = True
        Me.PanelServiceItem.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'rdDetailsCost
        '
        Me.rdDetailsCost.Location = New System.Drawing.Point(8, 8)
        Me.rdDetailsCost.Name = "rdDetailsCost"
        Me.rdDetailsCost.Size = New System.Drawing.Size(150, 22)
        Me.rdDetailsCost.TabIndex = 0
        Me.rdDetailsCost.Text = "ค่าใช้จ่ายแยกรายการ"
        Me.rdDetailsCost.UseVisualStyleBackColor = True
        '
        'rdTotalCost
        '
        Me.rdTotalCost.Location = New System.Drawing.Point(170, 8)
        Me.rdTotalCost.Name = "rdTotalCost"
        Me.rdTotalCost.Size = New System.Drawing.Size(150, 22)
        Me.rdTotalCost.TabIndex = 1
        Me.rdTotalCost.Text = "ค่าใช้จ่ายรวม"
        Me.rdTotalCost.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(332, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 26)
        Me.PictureBox1.TabIndex = 2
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
        Me.PanelServiceCost1.Location = New System.Drawing.Point(8, 46)
        Me.PanelServiceCost1.Name = "PanelServiceCost1"
        Me.PanelServiceCost1.Size = New System.Drawing.Size(944, 234)
        Me.PanelServiceCost1.TabIndex = 3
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
        'PanelServiceCost3
        '
        Me.PanelServiceCost3.Controls.Add(Label_txtCost_CHARGE_RULE)
        Me.PanelServiceCost3.Controls.Add(Me.txtCost_CHARGE_RULE)
        Me.PanelServiceCost3.Controls.Add(Label_txtCost_CHARGE_SELF)
        Me.PanelServiceCost3.Controls.Add(Me.txtCost_CHARGE_SELF)
        Me.PanelServiceCost3.Controls.Add(Label_txtCost_CHARGE_RF)
        Me.PanelServiceCost3.Controls.Add(Me.txtCost_CHARGE_RF)
        Me.PanelServiceCost3.Controls.Add(Label_txtCost_CHARGE_OTHER)
        Me.PanelServiceCost3.Controls.Add(Me.txtCost_CHARGE_OTHER)
        Me.PanelServiceCost3.Location = New System.Drawing.Point(8, 286)
        Me.PanelServiceCost3.Name = "PanelServiceCost3"
        Me.PanelServiceCost3.Size = New System.Drawing.Size(944, 38)
        Me.PanelServiceCost3.TabIndex = 4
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
        'Label_txtCost_CHARGE_RF
        '
        Label_txtCost_CHARGE_RF.Location = New System.Drawing.Point(470, 7)
        Label_txtCost_CHARGE_RF.Name = "Label_txtCost_CHARGE_RF"
        Label_txtCost_CHARGE_RF.Size = New System.Drawing.Size(78, 18)
        Label_txtCost_CHARGE_RF.Text = "ค่าส่งต่อ"
        '
        'txtCost_CHARGE_RF
        '
        Me.txtCost_CHARGE_RF.Location = New System.Drawing.Point(552, 4)
        Me.txtCost_CHARGE_RF.Name = "txtCost_CHARGE_RF"
        Me.txtCost_CHARGE_RF.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_CHARGE_RF.TabIndex = 2
        Me.txtCost_CHARGE_RF.UseUpDownAsTab = True
        '
        'Label_txtCost_CHARGE_OTHER
        '
        Label_txtCost_CHARGE_OTHER.Location = New System.Drawing.Point(654, 7)
        Label_txtCost_CHARGE_OTHER.Name = "Label_txtCost_CHARGE_OTHER"
        Label_txtCost_CHARGE_OTHER.Size = New System.Drawing.Size(56, 18)
        Label_txtCost_CHARGE_OTHER.Text = "อื่นๆ"
        '
        'txtCost_CHARGE_OTHER
        '
        Me.txtCost_CHARGE_OTHER.Location = New System.Drawing.Point(714, 4)
        Me.txtCost_CHARGE_OTHER.Name = "txtCost_CHARGE_OTHER"
        Me.txtCost_CHARGE_OTHER.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_CHARGE_OTHER.TabIndex = 3
        Me.txtCost_CHARGE_OTHER.UseUpDownAsTab = True
        '
        'PanelServiceCost4
        '
        Me.PanelServiceCost4.Controls.Add(Label_txtCost_HC)
        Me.PanelServiceCost4.Controls.Add(Me.txtCost_HC)
        Me.PanelServiceCost4.Controls.Add(Me.txtCost_HCU)
        Me.PanelServiceCost4.Controls.Add(Label_txtCost_SUMSALL_1)
        Me.PanelServiceCost4.Controls.Add(Me.txtCost_SUMSALL_1)
        Me.PanelServiceCost4.Location = New System.Drawing.Point(8, 330)
        Me.PanelServiceCost4.Name = "PanelServiceCost4"
        Me.PanelServiceCost4.Size = New System.Drawing.Size(944, 38)
        Me.PanelServiceCost4.TabIndex = 5
        Me.PanelServiceCost4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        'Label_txtCost_SUMSALL_1
        '
        Label_txtCost_SUMSALL_1.Location = New System.Drawing.Point(262, 7)
        Label_txtCost_SUMSALL_1.Name = "Label_txtCost_SUMSALL_1"
        Label_txtCost_SUMSALL_1.Size = New System.Drawing.Size(78, 18)
        Label_txtCost_SUMSALL_1.Text = "รวมรายการ"
        '
        'txtCost_SUMSALL_1
        '
        Me.txtCost_SUMSALL_1.Location = New System.Drawing.Point(344, 4)
        Me.txtCost_SUMSALL_1.Name = "txtCost_SUMSALL_1"
        Me.txtCost_SUMSALL_1.Size = New System.Drawing.Size(90, 22)
        Me.txtCost_SUMSALL_1.TabIndex = 2
        Me.txtCost_SUMSALL_1.UseUpDownAsTab = True
        '
        'pnlDrugF7
        '
        Me.pnlDrugF7.Controls.Add(Me.cmdFindDrug)
        Me.pnlDrugF7.Location = New System.Drawing.Point(8, 374)
        Me.pnlDrugF7.Name = "pnlDrugF7"
        Me.pnlDrugF7.Size = New System.Drawing.Size(944, 42)
        Me.pnlDrugF7.TabIndex = 6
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
        Me.cmdFindInstrument.Location = New System.Drawing.Point(8, 422)
        Me.cmdFindInstrument.Name = "cmdFindInstrument"
        Me.cmdFindInstrument.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindInstrument.TabIndex = 7
        Me.cmdFindInstrument.Text = "อวัยวะเทียม"
        Me.cmdFindInstrument.UseVisualStyleBackColor = True
        '
        'cmdFindOth
        '
        Me.cmdFindOth.Location = New System.Drawing.Point(140, 422)
        Me.cmdFindOth.Name = "cmdFindOth"
        Me.cmdFindOth.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindOth.TabIndex = 8
        Me.cmdFindOth.Text = "บริการอื่น"
        Me.cmdFindOth.UseVisualStyleBackColor = True
        '
        'cmdFindIcu
        '
        Me.cmdFindIcu.Location = New System.Drawing.Point(272, 422)
        Me.cmdFindIcu.Name = "cmdFindIcu"
        Me.cmdFindIcu.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindIcu.TabIndex = 9
        Me.cmdFindIcu.Text = "ICU/Hotel"
        Me.cmdFindIcu.UseVisualStyleBackColor = True
        '
        'cmdFindMedsup
        '
        Me.cmdFindMedsup.Location = New System.Drawing.Point(404, 422)
        Me.cmdFindMedsup.Name = "cmdFindMedsup"
        Me.cmdFindMedsup.Size = New System.Drawing.Size(120, 26)
        Me.cmdFindMedsup.TabIndex = 10
        Me.cmdFindMedsup.Text = "เวชภัณฑ์"
        Me.cmdFindMedsup.UseVisualStyleBackColor = True
        '
        'cmdSev6
        '
        Me.cmdSev6.Location = New System.Drawing.Point(8, 454)
        Me.cmdSev6.Name = "cmdSev6"
        Me.cmdSev6.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev6.TabIndex = 11
        Me.cmdSev6.Text = "SEV06"
        Me.cmdSev6.UseVisualStyleBackColor = True
        '
        'cmdSev7
        '
        Me.cmdSev7.Location = New System.Drawing.Point(140, 454)
        Me.cmdSev7.Name = "cmdSev7"
        Me.cmdSev7.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev7.TabIndex = 12
        Me.cmdSev7.Text = "SEV07"
        Me.cmdSev7.UseVisualStyleBackColor = True
        '
        'cmdSev8
        '
        Me.cmdSev8.Location = New System.Drawing.Point(272, 454)
        Me.cmdSev8.Name = "cmdSev8"
        Me.cmdSev8.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev8.TabIndex = 13
        Me.cmdSev8.Text = "SEV08"
        Me.cmdSev8.UseVisualStyleBackColor = True
        '
        'cmdSev12
        '
        Me.cmdSev12.Location = New System.Drawing.Point(404, 454)
        Me.cmdSev12.Name = "cmdSev12"
        Me.cmdSev12.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev12.TabIndex = 14
        Me.cmdSev12.Text = "SEV12"
        Me.cmdSev12.UseVisualStyleBackColor = True
        '
        'cmdSev13
        '
        Me.cmdSev13.Location = New System.Drawing.Point(536, 454)
        Me.cmdSev13.Name = "cmdSev13"
        Me.cmdSev13.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev13.TabIndex = 15
        Me.cmdSev13.Text = "SEV13"
        Me.cmdSev13.UseVisualStyleBackColor = True
        '
        'cmdSev15
        '
        Me.cmdSev15.Location = New System.Drawing.Point(668, 454)
        Me.cmdSev15.Name = "cmdSev15"
        Me.cmdSev15.Size = New System.Drawing.Size(120, 26)
        Me.cmdSev15.TabIndex = 16
        Me.cmdSev15.Text = "SEV15"
        Me.cmdSev15.UseVisualStyleBackColor = True
        '
        'btnReCalculate
        '
        Me.btnReCalculate.Location = New System.Drawing.Point(800, 454)
        Me.btnReCalculate.Name = "btnReCalculate"
        Me.btnReCalculate.Size = New System.Drawing.Size(120, 26)
        Me.btnReCalculate.TabIndex = 17
        Me.btnReCalculate.Text = "คำนวณใหม่"
        Me.btnReCalculate.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(8, 486)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 10)
        Me.Panel3.TabIndex = 18
        '
        'ExplorerBar1
        '
        Me.ExplorerBar1.Name = "ExplorerBar1"
        Me.ExplorerBar1.Size = New System.Drawing.Size(180, 700)
        Me.ExplorerBar1.TabIndex = 1
        Me.ExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        ExplorerBarGroup1.Items.Add(ExplorerBarItem1)
        ExplorerBarGroup1.Items.Add(ExplorerBarItem2)
        ExplorerBarGroup1.Items.Add(ExplorerBarItem3)
        Me.ExplorerBar1.Groups.Add(ExplorerBarGroup1)
        ExplorerBarGroup2.Items.Add(ExplorerBarItem4)
        ExplorerBarGroup2.Items.Add(ExplorerBarItem5)
        Me.ExplorerBar1.Groups.Add(ExplorerBarGroup2)
        '
        '_eClaim_Panel1
        '
        '
        'BindingSourceHmain
        '
        '
        'BindingSourceHmainRece
        '
        '
        'BindingSourceHmainRef
        '
        '
        'BackgroundWorker1
        '
        '
        'frmRegis_IPD
        '
        Me.ClientSize = New System.Drawing.Size(1200, 780)
        Me.Controls.Add(Me.PanelMain)
        Me.Name = "frmRegis_IPD"
        Me.Text = "บันทึกข้อมูลผู้ป่วยใน (IPD)"
        CType(Me.BindingSourceHmain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceHmainRece, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSourceHmainRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panelAeSS.ResumeLayout(False)
        Me.panelAeSS.PerformLayout()
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelIPD.ResumeLayout(False)
        Me.PanelIPD.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.PanelType.ResumeLayout(False)
        Me.PanelType.PerformLayout()
        Me.PanelHmain.ResumeLayout(False)
        Me.PanelHmain.PerformLayout()
        Me.PanelData.ResumeLayout(False)
        Me.PanelData.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.PanelAE.ResumeLayout(False)
        Me.PanelAE.PerformLayout()
        Me.PanelAE_3.ResumeLayout(False)
        Me.PanelAE_3.PerformLayout()
        Me.PanelAE_2.ResumeLayout(False)
        Me.PanelAE_2.PerformLayout()
        Me.PanelAE_1.ResumeLayout(False)
        Me.PanelAE_1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.PanelServiceItem.ResumeLayout(False)
        Me.PanelServiceItem.PerformLayout()
        Me.PanelServiceCost4.ResumeLayout(False)
        Me.PanelServiceCost4.PerformLayout()
        Me.PanelServiceCost1.ResumeLayout(False)
        Me.PanelServiceCost1.PerformLayout()
        Me.PanelServiceCost3.ResumeLayout(False)
        Me.PanelServiceCost3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panelLL.ResumeLayout(False)
        Me.panelLL.PerformLayout()
        Me.PanelF1.ResumeLayout(False)
        Me.PanelF1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlNewRightInfo.ResumeLayout(False)
        Me.pnlNewRightInfo.PerformLayout()
        Me.pnlSSS.ResumeLayout(False)
        Me.pnlSSS.PerformLayout()
        Me.panelCA1.ResumeLayout(False)
        Me.panelCA1.PerformLayout()
        Me.panelCA2.ResumeLayout(False)
        Me.panelCA2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
