Partial Class PatientForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label106 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim Label115 As System.Windows.Forms.Label
        Dim Label116 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PatientForm))
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlAppeal = New System.Windows.Forms.Panel()
        Me.lblAttach = New System.Windows.Forms.Label()
        Me.btnAttach = New System.Windows.Forms.Button()
        Me.lblAppealType = New System.Windows.Forms.Label()
        Me.cboAppealType = New System.Windows.Forms.ComboBox()
        Me.txtHN = New System.Windows.Forms.TextBox()
        Me.cboIdType = New System.Windows.Forms.ComboBox()
        Me.txtID_Card = New System.Windows.Forms.MaskedTextBox()
        Me.txtOtherCard = New System.Windows.Forms.TextBox()
        Me.cboTitle_Name = New System.Windows.Forms.ComboBox()
        Me.txtFname = New System.Windows.Forms.TextBox()
        Me.txtLname = New System.Windows.Forms.TextBox()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cboNation = New System.Windows.Forms.ComboBox()
        Me.cboMainInscl = New _eClaim.Framework.WinApp.ComboInscl()
        Me.cboProjects = New System.Windows.Forms.ComboBox()
        Me.txtHcodeName = New System.Windows.Forms.TextBox()
        Me.txtHcode = New System.Windows.Forms.TextBox()
        Me.txtHmain = New System.Windows.Forms.TextBox()
        Me.txtHmainName = New System.Windows.Forms.TextBox()
        Me.txtHmainZone = New System.Windows.Forms.TextBox()
        Me.txtProvinceHmain = New System.Windows.Forms.TextBox()
        Me.lblProvinceHmain = New System.Windows.Forms.Label()
        Me.lblHmainZone = New System.Windows.Forms.Label()
        Me.txtHmainNameRef = New System.Windows.Forms.TextBox()
        Me.txtHmainRef = New System.Windows.Forms.TextBox()
        Me.txtHmainNameRece = New System.Windows.Forms.TextBox()
        Me.txtHmainRece = New System.Windows.Forms.TextBox()
        Me.txtDocno = New System.Windows.Forms.TextBox()
        Me.txtPid2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtOwnName = New System.Windows.Forms.TextBox()
        Me.cboInscl = New System.Windows.Forms.ComboBox()
        Me.cboRelateInscl = New System.Windows.Forms.ComboBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.txtSex = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.dvgDisplayHcode = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.dvgDisplayHmain = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.dvgDisplayHmainRece = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.dvgDisplayHmainRef = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.txtMonth = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.PanelICD10 = New System.Windows.Forms.Panel()
        Me.dvgDisplayICD10_2 = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.dvgDisplayDocterICD10_1 = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.dvgDisplayICD10_1 = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.txtDoctorCode_ICD10_1 = New System.Windows.Forms.TextBox()
        Me.dvgDisplayDocterICD10_2 = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.txtDoctorCode_ICD10_2 = New System.Windows.Forms.TextBox()
        Me.DateICD10 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtNameICD10_1 = New System.Windows.Forms.TextBox()
        Me.txtICD10_1 = New System.Windows.Forms.TextBox()
        Me.txtTimeICD10 = New System.Windows.Forms.MaskedTextBox()
        Me.cmdDel_ICD101 = New System.Windows.Forms.Button()
        Me.lsvICD101List = New System.Windows.Forms.ListView()
        Me.cboTypeICD = New System.Windows.Forms.ComboBox()
        Me.cmdAdd_ICD101 = New System.Windows.Forms.Button()
        Me.txtNameICD10_2 = New System.Windows.Forms.TextBox()
        Me.txtICD10_2 = New System.Windows.Forms.TextBox()
        Me.PanelICDCM = New System.Windows.Forms.Panel()
        Me.dvgDisplayICDCM = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.dvgDisplayDocterICDCM = New _eClaim.Framework.Components.ucInheritedDataGridView()
        Me.txtICDCM_Exten = New System.Windows.Forms.TextBox()
        Me.DateICDCM = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtDoctorCode_ICDCM = New System.Windows.Forms.TextBox()
        Me.txtNameICDCM = New System.Windows.Forms.TextBox()
        Me.txtICDCM = New System.Windows.Forms.TextBox()
        Me.cmdDel_ICDCM = New System.Windows.Forms.Button()
        Me.txtTimeICDCM = New System.Windows.Forms.MaskedTextBox()
        Me.lsvICDCMList = New System.Windows.Forms.ListView()
        Me.cmdAdd_ICDCM = New System.Windows.Forms.Button()
        Me.dateAdmit = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.txtTimeAdmit = New System.Windows.Forms.MaskedTextBox()
        Me.pnlDrugF7 = New System.Windows.Forms.Panel()
        Me.cmdFindDrug = New System.Windows.Forms.Button()
        Me.txtCost_SEV03 = New _eClaim.Framework.Components._eClaim_TextBox()
        Me.txtCost_SEV04 = New _eClaim.Framework.Components._eClaim_TextBox()
        Me.txtCost_SEV03U = New _eClaim.Framework.Components._eClaim_TextBox()
        Me.txtCost_SEV04U = New _eClaim.Framework.Components._eClaim_TextBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.PanelQuickNav = New System.Windows.Forms.Panel()
        Me.lblRowCount = New System.Windows.Forms.Label()
        Me.lblCurrentRow = New System.Windows.Forms.Label()
        Me.cmdPrev = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Label106 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label36 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label33 = New System.Windows.Forms.Label()
        Label115 = New System.Windows.Forms.Label()
        Label116 = New System.Windows.Forms.Label()
        CType(Me.dvgDisplayHcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayHmain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayHmainRece, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayHmainRef, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelICD10.SuspendLayout()
        CType(Me.dvgDisplayICD10_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayDocterICD10_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayICD10_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayDocterICD10_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelICDCM.SuspendLayout()
        CType(Me.dvgDisplayICDCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayDocterICDCM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label106
        '
        Label106.AutoSize = True
        Label106.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label106.ForeColor = System.Drawing.Color.Black
        Label106.Location = New System.Drawing.Point(13, 54)
        Label106.Name = "Label106"
        Label106.Size = New System.Drawing.Size(108, 16)
        Label106.TabIndex = 248
        Label106.Text = "รหัสแพทย์ผู้รักษา :"
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.BackColor = System.Drawing.Color.Transparent
        Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label26.Location = New System.Drawing.Point(431, 118)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(40, 16)
        Label26.TabIndex = 201
        Label26.Text = "เวลา :"
        '
        'Label25
        '
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label25.Location = New System.Drawing.Point(15, 119)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(101, 16)
        Label25.TabIndex = 16
        Label25.Text = "ประเภทโรครอง :"
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label24.Location = New System.Drawing.Point(13, 76)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(96, 16)
        Label24.TabIndex = 12
        Label24.Text = "วินิจฉัยโรครอง :"
        '
        'Label20
        '
        Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label20.ForeColor = System.Drawing.Color.Black
        Label20.Location = New System.Drawing.Point(331, 118)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(40, 16)
        Label20.TabIndex = 7
        Label20.Text = "วันที่ :"
        '
        'Label21
        '
        Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label21.ForeColor = System.Drawing.Color.Black
        Label21.Location = New System.Drawing.Point(190, 120)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(108, 16)
        Label21.TabIndex = 5
        Label21.Text = "รหัสแพทย์ผู้รักษา :"
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label22.Location = New System.Drawing.Point(14, 9)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(98, 16)
        Label22.TabIndex = 0
        Label22.Text = "วินิจฉัยโรคหลัก :"
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.BackColor = System.Drawing.Color.Transparent
        Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.Location = New System.Drawing.Point(123, 29)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(16, 16)
        Label36.TabIndex = 246
        Label36.Text = "+"
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.BackColor = System.Drawing.Color.Transparent
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.Location = New System.Drawing.Point(258, 55)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(40, 16)
        Label28.TabIndex = 201
        Label28.Text = "เวลา :"
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label31.ForeColor = System.Drawing.Color.Black
        Label31.Location = New System.Drawing.Point(155, 57)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(40, 16)
        Label31.TabIndex = 7
        Label31.Text = "วันที่ :"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label32.ForeColor = System.Drawing.Color.Black
        Label32.Location = New System.Drawing.Point(14, 57)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(145, 16)
        Label32.TabIndex = 5
        Label32.Text = "รหัสแพทย์ผู้ทำการผ่าตัด :"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label33.Location = New System.Drawing.Point(14, 9)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(119, 16)
        Label33.TabIndex = 0
        Label33.Text = "รหัสผ่าตัด/หัตถการ :"
        '
        'Label115
        '
        Label115.AutoSize = True
        Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Label115.Location = New System.Drawing.Point(10, 6)
        Label115.Name = "Label115"
        Label115.Size = New System.Drawing.Size(117, 16)
        Label115.TabIndex = 203
        Label115.Text = "ข้อมูลจากการค้นหา :"
        '
        'Label116
        '
        Label116.AutoSize = True
        Label116.Location = New System.Drawing.Point(72, 66)
        Label116.Name = "Label116"
        Label116.Size = New System.Drawing.Size(12, 16)
        Label116.TabIndex = 4
        Label116.Text = "/"
        '
        'cboIdType
        '
        Me.cboIdType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIdType.FormattingEnabled = True
        Me.cboIdType.Items.AddRange(New Object() {"1 บัตรประชาชน", "2 หนังสือเดินทาง", "3 หนังสือต่างด้าว", "4 หนังสือ/เอกสารอื่น"})
        Me.cboIdType.Location = New System.Drawing.Point(0, 0)
        Me.cboIdType.Name = "cboIdType"
        Me.cboIdType.Size = New System.Drawing.Size(121, 21)
        Me.cboIdType.TabIndex = 0
        Me.cboIdType.TabStop = False
        '
        'txtID_Card
        '
        Me.txtID_Card.Location = New System.Drawing.Point(0, 0)
        Me.txtID_Card.Name = "txtID_Card"
        Me.txtID_Card.Size = New System.Drawing.Size(100, 20)
        Me.txtID_Card.TabIndex = 0
        Me.txtID_Card.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'txtOtherCard
        '
        Me.txtOtherCard.Location = New System.Drawing.Point(0, 0)
        Me.txtOtherCard.Name = "txtOtherCard"
        Me.txtOtherCard.Size = New System.Drawing.Size(100, 20)
        Me.txtOtherCard.TabIndex = 0
        '
        'cboTitle_Name
        '
        Me.cboTitle_Name.Location = New System.Drawing.Point(0, 0)
        Me.cboTitle_Name.Name = "cboTitle_Name"
        Me.cboTitle_Name.Size = New System.Drawing.Size(121, 21)
        Me.cboTitle_Name.TabIndex = 0
        '
        'txtLname
        '
        Me.txtLname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtLname.MaxLength = 255
        Me.txtLname.Name = "txtLname"
        Me.txtLname.Tag = "นามสกุลผู้ป่วย"
        '
        'txtFname
        '
        Me.txtFname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtFname.MaxLength = 255
        Me.txtFname.Name = "txtFname"
        Me.txtFname.Tag = "ชื่อผู้ป่วย"
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(0, 0)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(121, 21)
        Me.cboStatus.TabIndex = 0
        '
        'cboNation
        '
        Me.cboNation.Location = New System.Drawing.Point(0, 0)
        Me.cboNation.Name = "cboNation"
        Me.cboNation.Size = New System.Drawing.Size(121, 21)
        Me.cboNation.TabIndex = 0
        '
        'txtHcode
        '
        Me.txtHcode.Tag = "สถานพยาบาลที่รักษา"
        '
        'txtHcodeName
        '
        Me.txtHcodeName.Location = New System.Drawing.Point(0, 0)
        Me.txtHcodeName.Name = "txtHcodeName"
        Me.txtHcodeName.Size = New System.Drawing.Size(100, 20)
        Me.txtHcodeName.TabIndex = 0
        Me.txtHcodeName.Tag = "สถานพยาบาลที่รักษา"
        '
        'txtHcode
        '
        Me.txtHcode.Location = New System.Drawing.Point(0, 0)
        Me.txtHcode.Name = "txtHcode"
        Me.txtHcode.Size = New System.Drawing.Size(100, 20)
        Me.txtHcode.TabIndex = 0
        '
        'txtHmain
        '
        Me.txtHmain.Location = New System.Drawing.Point(0, 0)
        Me.txtHmain.Name = "txtHmain"
        Me.txtHmain.Tag = "สถานพยาบาลหลัก"
        Me.txtHmain.Size = New System.Drawing.Size(100, 20)
        Me.txtHmain.TabIndex = 0
        '
        'txtHmainName
        '
        Me.txtHmainName.Location = New System.Drawing.Point(0, 0)
        Me.txtHmainName.Name = "txtHmainName"
        Me.txtHmainName.Size = New System.Drawing.Size(100, 20)
        Me.txtHmainName.TabIndex = 0
        '
        'txtHmainZone
        '
        Me.txtHmainZone.Location = New System.Drawing.Point(0, 0)
        Me.txtHmainZone.Name = "txtHmainZone"
        Me.txtHmainZone.Size = New System.Drawing.Size(100, 20)
        Me.txtHmainZone.TabIndex = 0
        '
        'txtProvinceHmain
        '
        Me.txtProvinceHmain.Location = New System.Drawing.Point(0, 0)
        Me.txtProvinceHmain.Name = "txtProvinceHmain"
        Me.txtProvinceHmain.Size = New System.Drawing.Size(100, 20)
        Me.txtProvinceHmain.TabIndex = 0
        '
        'lblProvinceHmain
        '
        Me.lblProvinceHmain.Location = New System.Drawing.Point(0, 0)
        Me.lblProvinceHmain.Name = "lblProvinceHmain"
        Me.lblProvinceHmain.Size = New System.Drawing.Size(100, 23)
        Me.lblProvinceHmain.TabIndex = 0
        '
        'lblHmainZone
        '
        Me.lblHmainZone.Location = New System.Drawing.Point(0, 0)
        Me.lblHmainZone.Name = "lblHmainZone"
        Me.lblHmainZone.Size = New System.Drawing.Size(100, 23)
        Me.lblHmainZone.TabIndex = 0
        '
        'txtPid2
        '
        Me.txtPid2.Name = "txtPid2"
        Me.txtPid2.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtPid2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPid2.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.txtPid2.Mask = "0-0000-00000-00-0"
        Me.txtPid2.ResetOnPrompt = False
        Me.txtPid2.ResetOnSpace = False
        Me.txtPid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPid2.Size = New System.Drawing.Size(117, 22)
        Me.txtPid2.Tag = "เลขประจำตัวประชาชน"
        Me.txtPid2.Text = "0000000000000"
        Me.txtPid2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtHmainNameRef
        '
        Me.txtHmainNameRef.Location = New System.Drawing.Point(0, 0)
        Me.txtHmainNameRef.Name = "txtHmainNameRef"
        Me.txtHmainNameRef.Size = New System.Drawing.Size(100, 20)
        Me.txtHmainNameRef.TabIndex = 0
        '
        'txtHmainRef
        '
        Me.txtHmainRef.Location = New System.Drawing.Point(0, 0)
        Me.txtHmainRef.Name = "txtHmainRef"
        Me.txtHmainRef.Size = New System.Drawing.Size(100, 20)
        Me.txtHmainRef.TabIndex = 0
        '
        'txtHmainNameRece
        '
        Me.txtHmainNameRece.Location = New System.Drawing.Point(0, 0)
        Me.txtHmainNameRece.Name = "txtHmainNameRece"
        Me.txtHmainNameRece.Size = New System.Drawing.Size(100, 20)
        Me.txtHmainNameRece.TabIndex = 0
        '
        'txtHmainRece
        '
        Me.txtHmainRece.Location = New System.Drawing.Point(0, 0)
        Me.txtHmainRece.Name = "txtHmainRece"
        Me.txtHmainRece.Size = New System.Drawing.Size(100, 20)
        Me.txtHmainRece.TabIndex = 0
        '
        'txtYear
        '
        Me.txtYear.Location = New System.Drawing.Point(0, 0)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Size = New System.Drawing.Size(100, 20)
        Me.txtYear.TabIndex = 0
        '
        'txtSex
        '
        Me.txtSex.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSex.Location = New System.Drawing.Point(0, 0)
        Me.txtSex.Name = "txtSex"
        Me.txtSex.Size = New System.Drawing.Size(100, 22)
        Me.txtSex.TabIndex = 0
        Me.txtSex.UseUpDownAsTab = True
        Me.txtSex.value = resources.GetObject("txtSex.value")
        '
        'dvgDisplayHcode
        '
        Me.dvgDisplayHcode.Location = New System.Drawing.Point(0, 0)
        Me.dvgDisplayHcode.Name = "dvgDisplayHcode"
        Me.dvgDisplayHcode.Size = New System.Drawing.Size(240, 150)
        Me.dvgDisplayHcode.TabIndex = 0
        '
        'dvgDisplayHmain
        '
        Me.dvgDisplayHmain.Location = New System.Drawing.Point(0, 0)
        Me.dvgDisplayHmain.Name = "dvgDisplayHmain"
        Me.dvgDisplayHmain.Size = New System.Drawing.Size(240, 150)
        Me.dvgDisplayHmain.TabIndex = 0
        '
        'dvgDisplayHmainRece
        '
        Me.dvgDisplayHmainRece.Location = New System.Drawing.Point(0, 0)
        Me.dvgDisplayHmainRece.Name = "dvgDisplayHmainRece"
        Me.dvgDisplayHmainRece.Size = New System.Drawing.Size(240, 150)
        Me.dvgDisplayHmainRece.TabIndex = 0
        '
        'dvgDisplayHmainRef
        '
        Me.dvgDisplayHmainRef.Location = New System.Drawing.Point(0, 0)
        Me.dvgDisplayHmainRef.Name = "dvgDisplayHmainRef"
        Me.dvgDisplayHmainRef.Size = New System.Drawing.Size(240, 150)
        Me.dvgDisplayHmainRef.TabIndex = 0
        '
        'txtMonth
        '
        Me.txtMonth.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtMonth.Location = New System.Drawing.Point(0, 0)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.Size = New System.Drawing.Size(100, 22)
        Me.txtMonth.TabIndex = 0
        Me.txtMonth.UseUpDownAsTab = True
        Me.txtMonth.value = resources.GetObject("txtMonth.value")
        '
        'PanelICD10
        '
        Me.PanelICD10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelICD10.Controls.Add(Me.dvgDisplayICD10_2)
        Me.PanelICD10.Controls.Add(Me.dvgDisplayDocterICD10_1)
        Me.PanelICD10.Controls.Add(Me.dvgDisplayICD10_1)
        Me.PanelICD10.Controls.Add(Me.txtDoctorCode_ICD10_1)
        Me.PanelICD10.Controls.Add(Label106)
        Me.PanelICD10.Controls.Add(Me.dvgDisplayDocterICD10_2)
        Me.PanelICD10.Controls.Add(Me.txtDoctorCode_ICD10_2)
        Me.PanelICD10.Controls.Add(Me.DateICD10)
        Me.PanelICD10.Controls.Add(Me.txtNameICD10_1)
        Me.PanelICD10.Controls.Add(Me.txtICD10_1)
        Me.PanelICD10.Controls.Add(Me.txtTimeICD10)
        Me.PanelICD10.Controls.Add(Me.cmdDel_ICD101)
        Me.PanelICD10.Controls.Add(Me.lsvICD101List)
        Me.PanelICD10.Controls.Add(Label26)
        Me.PanelICD10.Controls.Add(Me.cboTypeICD)
        Me.PanelICD10.Controls.Add(Label25)
        Me.PanelICD10.Controls.Add(Me.cmdAdd_ICD101)
        Me.PanelICD10.Controls.Add(Label24)
        Me.PanelICD10.Controls.Add(Label20)
        Me.PanelICD10.Controls.Add(Label21)
        Me.PanelICD10.Controls.Add(Label22)
        Me.PanelICD10.Controls.Add(Me.txtNameICD10_2)
        Me.PanelICD10.Controls.Add(Me.txtICD10_2)
        Me.PanelICD10.Location = New System.Drawing.Point(0, 0)
        Me.PanelICD10.Name = "PanelICD10"
        Me.PanelICD10.Size = New System.Drawing.Size(770, 440)
        Me.PanelICD10.TabIndex = 6
        '
        'dvgDisplayICD10_2
        '
        Me.dvgDisplayICD10_2.AllowUserToAddRows = False
        Me.dvgDisplayICD10_2.AllowUserToResizeColumns = False
        Me.dvgDisplayICD10_2.AllowUserToResizeRows = False
        Me.dvgDisplayICD10_2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayICD10_2.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayICD10_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayICD10_2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayICD10_2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.dvgDisplayICD10_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayICD10_2.ColumnHeadersVisible = False
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayICD10_2.DefaultCellStyle = DataGridViewCellStyle34
        Me.dvgDisplayICD10_2.Location = New System.Drawing.Point(18, 115)
        Me.dvgDisplayICD10_2.Name = "dvgDisplayICD10_2"
        Me.dvgDisplayICD10_2.ReadOnly = True
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayICD10_2.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.dvgDisplayICD10_2.RowHeadersVisible = False
        Me.dvgDisplayICD10_2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayICD10_2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayICD10_2.Size = New System.Drawing.Size(713, 77)
        Me.dvgDisplayICD10_2.TabIndex = 242
        Me.dvgDisplayICD10_2.Visible = False
        '
        'dvgDisplayDocterICD10_1
        '
        Me.dvgDisplayDocterICD10_1.AllowUserToAddRows = False
        Me.dvgDisplayDocterICD10_1.AllowUserToResizeColumns = False
        Me.dvgDisplayDocterICD10_1.AllowUserToResizeRows = False
        Me.dvgDisplayDocterICD10_1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayDocterICD10_1.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayDocterICD10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayDocterICD10_1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDocterICD10_1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.dvgDisplayDocterICD10_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayDocterICD10_1.ColumnHeadersVisible = False
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayDocterICD10_1.DefaultCellStyle = DataGridViewCellStyle37
        Me.dvgDisplayDocterICD10_1.Location = New System.Drawing.Point(124, 72)
        Me.dvgDisplayDocterICD10_1.Name = "dvgDisplayDocterICD10_1"
        Me.dvgDisplayDocterICD10_1.ReadOnly = True
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDocterICD10_1.RowHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.dvgDisplayDocterICD10_1.RowHeadersVisible = False
        Me.dvgDisplayDocterICD10_1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayDocterICD10_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayDocterICD10_1.Size = New System.Drawing.Size(331, 77)
        Me.dvgDisplayDocterICD10_1.TabIndex = 0
        Me.dvgDisplayDocterICD10_1.Visible = False
        '
        'dvgDisplayICD10_1
        '
        Me.dvgDisplayICD10_1.AllowUserToAddRows = False
        Me.dvgDisplayICD10_1.AllowUserToResizeColumns = False
        Me.dvgDisplayICD10_1.AllowUserToResizeRows = False
        Me.dvgDisplayICD10_1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayICD10_1.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayICD10_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayICD10_1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayICD10_1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dvgDisplayICD10_1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayICD10_1.ColumnHeadersVisible = False
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayICD10_1.DefaultCellStyle = DataGridViewCellStyle24
        Me.dvgDisplayICD10_1.Location = New System.Drawing.Point(18, 49)
        Me.dvgDisplayICD10_1.Name = "dvgDisplayICD10_1"
        Me.dvgDisplayICD10_1.ReadOnly = True
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayICD10_1.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.dvgDisplayICD10_1.RowHeadersVisible = False
        Me.dvgDisplayICD10_1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayICD10_1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayICD10_1.Size = New System.Drawing.Size(713, 77)
        Me.dvgDisplayICD10_1.TabIndex = 239
        Me.dvgDisplayICD10_1.Visible = False
        '
        'txtDoctorCode_ICD10_1
        '
        Me.txtDoctorCode_ICD10_1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtDoctorCode_ICD10_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDoctorCode_ICD10_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoctorCode_ICD10_1.Location = New System.Drawing.Point(124, 51)
        Me.txtDoctorCode_ICD10_1.MaxLength = 10
        Me.txtDoctorCode_ICD10_1.Name = "txtDoctorCode_ICD10_1"
        Me.txtDoctorCode_ICD10_1.Size = New System.Drawing.Size(132, 22)
        Me.txtDoctorCode_ICD10_1.TabIndex = 235
        '
        'dvgDisplayDocterICD10_2
        '
        Me.dvgDisplayDocterICD10_2.AllowUserToAddRows = False
        Me.dvgDisplayDocterICD10_2.AllowUserToResizeColumns = False
        Me.dvgDisplayDocterICD10_2.AllowUserToResizeRows = False
        Me.dvgDisplayDocterICD10_2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayDocterICD10_2.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayDocterICD10_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayDocterICD10_2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDocterICD10_2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.dvgDisplayDocterICD10_2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayDocterICD10_2.ColumnHeadersVisible = False
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayDocterICD10_2.DefaultCellStyle = DataGridViewCellStyle27
        Me.dvgDisplayDocterICD10_2.Location = New System.Drawing.Point(193, 159)
        Me.dvgDisplayDocterICD10_2.Name = "dvgDisplayDocterICD10_2"
        Me.dvgDisplayDocterICD10_2.ReadOnly = True
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDocterICD10_2.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.dvgDisplayDocterICD10_2.RowHeadersVisible = False
        Me.dvgDisplayDocterICD10_2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayDocterICD10_2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayDocterICD10_2.Size = New System.Drawing.Size(331, 77)
        Me.dvgDisplayDocterICD10_2.TabIndex = 247
        Me.dvgDisplayDocterICD10_2.Visible = False
        '
        'txtDoctorCode_ICD10_2
        '
        Me.txtDoctorCode_ICD10_2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtDoctorCode_ICD10_2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDoctorCode_ICD10_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoctorCode_ICD10_2.Location = New System.Drawing.Point(193, 138)
        Me.txtDoctorCode_ICD10_2.MaxLength = 10
        Me.txtDoctorCode_ICD10_2.Name = "txtDoctorCode_ICD10_2"
        Me.txtDoctorCode_ICD10_2.Size = New System.Drawing.Size(132, 22)
        Me.txtDoctorCode_ICD10_2.TabIndex = 239
        '
        'DateICD10
        '
        Me.DateICD10.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateICD10.DropDownCalendar.Name = ""
        Me.DateICD10.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateICD10.DropDownCalendar.TabIndex = 0
        Me.DateICD10.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateICD10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DateICD10.IsNullDate = True
        Me.DateICD10.Location = New System.Drawing.Point(331, 137)
        Me.DateICD10.Name = "DateICD10"
        Me.DateICD10.ShowNullButton = True
        Me.DateICD10.Size = New System.Drawing.Size(101, 22)
        Me.DateICD10.TabIndex = 240
        '
        'txtNameICD10_1
        '
        Me.txtNameICD10_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameICD10_1.Location = New System.Drawing.Point(124, 28)
        Me.txtNameICD10_1.MaxLength = 255
        Me.txtNameICD10_1.Name = "txtNameICD10_1"
        Me.txtNameICD10_1.ReadOnly = True
        Me.txtNameICD10_1.Size = New System.Drawing.Size(633, 22)
        Me.txtNameICD10_1.TabIndex = 236
        Me.txtNameICD10_1.TabStop = False
        '
        'txtICD10_1
        '
        Me.txtICD10_1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtICD10_1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtICD10_1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtICD10_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICD10_1.Location = New System.Drawing.Point(18, 28)
        Me.txtICD10_1.MaxLength = 20
        Me.txtICD10_1.Name = "txtICD10_1"
        Me.txtICD10_1.Size = New System.Drawing.Size(104, 22)
        Me.txtICD10_1.TabIndex = 234
        '
        'txtTimeICD10
        '
        Me.txtTimeICD10.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTimeICD10.Location = New System.Drawing.Point(434, 137)
        Me.txtTimeICD10.Mask = "00:00"
        Me.txtTimeICD10.Name = "txtTimeICD10"
        Me.txtTimeICD10.Size = New System.Drawing.Size(51, 22)
        Me.txtTimeICD10.TabIndex = 241
        Me.txtTimeICD10.ValidatingType = GetType(Date)
        '
        'cmdDel_ICD101
        '
        Me.cmdDel_ICD101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdDel_ICD101.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel_ICD101.Location = New System.Drawing.Point(628, 136)
        Me.cmdDel_ICD101.Name = "cmdDel_ICD101"
        Me.cmdDel_ICD101.Size = New System.Drawing.Size(133, 23)
        Me.cmdDel_ICD101.TabIndex = 244
        Me.cmdDel_ICD101.Text = "ลบการวินิจฉัยโรครอง"
        Me.cmdDel_ICD101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDel_ICD101.UseVisualStyleBackColor = True
        '
        'lsvICD101List
        '
        Me.lsvICD101List.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvICD101List.FullRowSelect = True
        Me.lsvICD101List.GridLines = True
        Me.lsvICD101List.Location = New System.Drawing.Point(18, 165)
        Me.lsvICD101List.Name = "lsvICD101List"
        Me.lsvICD101List.Size = New System.Drawing.Size(743, 257)
        Me.lsvICD101List.TabIndex = 245
        Me.lsvICD101List.UseCompatibleStateImageBehavior = False
        Me.lsvICD101List.View = System.Windows.Forms.View.Details
        '
        'cboTypeICD
        '
        Me.cboTypeICD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeICD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cboTypeICD.FormattingEnabled = True
        Me.cboTypeICD.Items.AddRange(New Object() {"2 โรคร่วม (Comorbidity)", "3 โรคแทรกซ้อน (Complication)", "4 อื่นๆ (Other)", "5 สาเหตุภายนอก (External Cause)"})
        Me.cboTypeICD.Location = New System.Drawing.Point(18, 138)
        Me.cboTypeICD.Name = "cboTypeICD"
        Me.cboTypeICD.Size = New System.Drawing.Size(170, 24)
        Me.cboTypeICD.TabIndex = 238
        '
        'cmdAdd_ICD101
        '
        Me.cmdAdd_ICD101.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd_ICD101.Location = New System.Drawing.Point(485, 136)
        Me.cmdAdd_ICD101.Name = "cmdAdd_ICD101"
        Me.cmdAdd_ICD101.Size = New System.Drawing.Size(144, 23)
        Me.cmdAdd_ICD101.TabIndex = 243
        Me.cmdAdd_ICD101.Text = "เพิ่มการวินิจฉัยโรครอง"
        Me.cmdAdd_ICD101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd_ICD101.UseVisualStyleBackColor = True
        '
        'txtNameICD10_2
        '
        Me.txtNameICD10_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameICD10_2.Location = New System.Drawing.Point(124, 94)
        Me.txtNameICD10_2.MaxLength = 20
        Me.txtNameICD10_2.Name = "txtNameICD10_2"
        Me.txtNameICD10_2.ReadOnly = True
        Me.txtNameICD10_2.Size = New System.Drawing.Size(633, 22)
        Me.txtNameICD10_2.TabIndex = 238
        Me.txtNameICD10_2.TabStop = False
        '
        'txtICD10_2
        '
        Me.txtICD10_2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtICD10_2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtICD10_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICD10_2.Location = New System.Drawing.Point(19, 94)
        Me.txtICD10_2.MaxLength = 20
        Me.txtICD10_2.Name = "txtICD10_2"
        Me.txtICD10_2.Size = New System.Drawing.Size(103, 22)
        Me.txtICD10_2.TabIndex = 237
        '
        'PanelICDCM
        '
        Me.PanelICDCM.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelICDCM.Controls.Add(Me.dvgDisplayICDCM)
        Me.PanelICDCM.Controls.Add(Me.dvgDisplayDocterICDCM)
        Me.PanelICDCM.Controls.Add(Label36)
        Me.PanelICDCM.Controls.Add(Me.txtICDCM_Exten)
        Me.PanelICDCM.Controls.Add(Me.DateICDCM)
        Me.PanelICDCM.Controls.Add(Me.txtDoctorCode_ICDCM)
        Me.PanelICDCM.Controls.Add(Me.txtNameICDCM)
        Me.PanelICDCM.Controls.Add(Me.txtICDCM)
        Me.PanelICDCM.Controls.Add(Me.cmdDel_ICDCM)
        Me.PanelICDCM.Controls.Add(Me.txtTimeICDCM)
        Me.PanelICDCM.Controls.Add(Me.lsvICDCMList)
        Me.PanelICDCM.Controls.Add(Label28)
        Me.PanelICDCM.Controls.Add(Me.cmdAdd_ICDCM)
        Me.PanelICDCM.Controls.Add(Label31)
        Me.PanelICDCM.Controls.Add(Label32)
        Me.PanelICDCM.Controls.Add(Label33)
        Me.PanelICDCM.Location = New System.Drawing.Point(0, 19)
        Me.PanelICDCM.Name = "PanelICDCM"
        Me.PanelICDCM.Size = New System.Drawing.Size(770, 404)
        Me.PanelICDCM.TabIndex = 9
        '
        'dvgDisplayICDCM
        '
        Me.dvgDisplayICDCM.AllowUserToAddRows = False
        Me.dvgDisplayICDCM.AllowUserToResizeColumns = False
        Me.dvgDisplayICDCM.AllowUserToResizeRows = False
        Me.dvgDisplayICDCM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayICDCM.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayICDCM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayICDCM.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayICDCM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.dvgDisplayICDCM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayICDCM.ColumnHeadersVisible = False
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayICDCM.DefaultCellStyle = DataGridViewCellStyle30
        Me.dvgDisplayICDCM.Location = New System.Drawing.Point(18, 47)
        Me.dvgDisplayICDCM.Name = "dvgDisplayICDCM"
        Me.dvgDisplayICDCM.ReadOnly = True
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayICDCM.RowHeadersDefaultCellStyle = DataGridViewCellStyle31
        Me.dvgDisplayICDCM.RowHeadersVisible = False
        Me.dvgDisplayICDCM.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayICDCM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayICDCM.Size = New System.Drawing.Size(353, 77)
        Me.dvgDisplayICDCM.TabIndex = 244
        Me.dvgDisplayICDCM.Visible = False
        '
        'dvgDisplayDocterICDCM
        '
        Me.dvgDisplayDocterICDCM.AllowUserToAddRows = False
        Me.dvgDisplayDocterICDCM.AllowUserToResizeColumns = False
        Me.dvgDisplayDocterICDCM.AllowUserToResizeRows = False
        Me.dvgDisplayDocterICDCM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayDocterICDCM.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayDocterICDCM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayDocterICDCM.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDocterICDCM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.dvgDisplayDocterICDCM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayDocterICDCM.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayDocterICDCM.DefaultCellStyle = DataGridViewCellStyle1
        Me.dvgDisplayDocterICDCM.Location = New System.Drawing.Point(17, 96)
        Me.dvgDisplayDocterICDCM.Name = "dvgDisplayDocterICDCM"
        Me.dvgDisplayDocterICDCM.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDocterICDCM.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dvgDisplayDocterICDCM.RowHeadersVisible = False
        Me.dvgDisplayDocterICDCM.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayDocterICDCM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayDocterICDCM.Size = New System.Drawing.Size(331, 77)
        Me.dvgDisplayDocterICDCM.TabIndex = 249
        Me.dvgDisplayDocterICDCM.Visible = False
        '
        'txtICDCM_Exten
        '
        Me.txtICDCM_Exten.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtICDCM_Exten.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtICDCM_Exten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICDCM_Exten.Location = New System.Drawing.Point(139, 26)
        Me.txtICDCM_Exten.MaxLength = 2
        Me.txtICDCM_Exten.Name = "txtICDCM_Exten"
        Me.txtICDCM_Exten.Size = New System.Drawing.Size(34, 22)
        Me.txtICDCM_Exten.TabIndex = 238
        '
        'DateICDCM
        '
        Me.DateICDCM.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.DateICDCM.DropDownCalendar.Name = ""
        Me.DateICDCM.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.DateICDCM.DropDownCalendar.TabIndex = 0
        Me.DateICDCM.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.DateICDCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.DateICDCM.IsNullDate = True
        Me.DateICDCM.Location = New System.Drawing.Point(155, 74)
        Me.DateICDCM.Name = "DateICDCM"
        Me.DateICDCM.ShowNullButton = True
        Me.DateICDCM.Size = New System.Drawing.Size(101, 22)
        Me.DateICDCM.TabIndex = 243
        '
        'txtDoctorCode_ICDCM
        '
        Me.txtDoctorCode_ICDCM.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtDoctorCode_ICDCM.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtDoctorCode_ICDCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoctorCode_ICDCM.Location = New System.Drawing.Point(17, 75)
        Me.txtDoctorCode_ICDCM.MaxLength = 20
        Me.txtDoctorCode_ICDCM.Name = "txtDoctorCode_ICDCM"
        Me.txtDoctorCode_ICDCM.Size = New System.Drawing.Size(132, 22)
        Me.txtDoctorCode_ICDCM.TabIndex = 240
        '
        'txtNameICDCM
        '
        Me.txtNameICDCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameICDCM.Location = New System.Drawing.Point(179, 26)
        Me.txtNameICDCM.MaxLength = 255
        Me.txtNameICDCM.Name = "txtNameICDCM"
        Me.txtNameICDCM.ReadOnly = True
        Me.txtNameICDCM.Size = New System.Drawing.Size(578, 22)
        Me.txtNameICDCM.TabIndex = 238
        '
        'txtICDCM
        '
        Me.txtICDCM.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtICDCM.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtICDCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtICDCM.Location = New System.Drawing.Point(18, 26)
        Me.txtICDCM.MaxLength = 20
        Me.txtICDCM.Name = "txtICDCM"
        Me.txtICDCM.Size = New System.Drawing.Size(104, 22)
        Me.txtICDCM.TabIndex = 237
        '
        'cmdDel_ICDCM
        '
        Me.cmdDel_ICDCM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel_ICDCM.Location = New System.Drawing.Point(438, 74)
        Me.cmdDel_ICDCM.Name = "cmdDel_ICDCM"
        Me.cmdDel_ICDCM.Size = New System.Drawing.Size(120, 23)
        Me.cmdDel_ICDCM.TabIndex = 247
        Me.cmdDel_ICDCM.Text = "     ลบรายการผ่าตัด"
        Me.cmdDel_ICDCM.UseVisualStyleBackColor = True
        '
        'txtTimeICDCM
        '
        Me.txtTimeICDCM.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtTimeICDCM.Location = New System.Drawing.Point(259, 73)
        Me.txtTimeICDCM.Mask = "00:00"
        Me.txtTimeICDCM.Name = "txtTimeICDCM"
        Me.txtTimeICDCM.Size = New System.Drawing.Size(51, 22)
        Me.txtTimeICDCM.TabIndex = 245
        Me.txtTimeICDCM.ValidatingType = GetType(Date)
        '
        'lsvICDCMList
        '
        Me.lsvICDCMList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvICDCMList.FullRowSelect = True
        Me.lsvICDCMList.GridLines = True
        Me.lsvICDCMList.Location = New System.Drawing.Point(14, 105)
        Me.lsvICDCMList.Name = "lsvICDCMList"
        Me.lsvICDCMList.Size = New System.Drawing.Size(749, 282)
        Me.lsvICDCMList.TabIndex = 203
        Me.lsvICDCMList.UseCompatibleStateImageBehavior = False
        Me.lsvICDCMList.View = System.Windows.Forms.View.Details
        '
        'cmdAdd_ICDCM
        '
        Me.cmdAdd_ICDCM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd_ICDCM.Location = New System.Drawing.Point(317, 74)
        Me.cmdAdd_ICDCM.Name = "cmdAdd_ICDCM"
        Me.cmdAdd_ICDCM.Size = New System.Drawing.Size(120, 23)
        Me.cmdAdd_ICDCM.TabIndex = 246
        Me.cmdAdd_ICDCM.Text = "เพิ่มรายการผ่าตัด"
        Me.cmdAdd_ICDCM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd_ICDCM.UseVisualStyleBackColor = True
        '
        'dateAdmit
        '
        Me.dateAdmit.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAdmit.DropDownCalendar.Name = ""
        Me.dateAdmit.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAdmit.DropDownCalendar.TabIndex = 0
        Me.dateAdmit.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateAdmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateAdmit.IsNullDate = True
        Me.dateAdmit.Location = New System.Drawing.Point(335, 210)
        Me.dateAdmit.Name = "dateAdmit"
        Me.dateAdmit.ShowNullButton = True
        Me.dateAdmit.Size = New System.Drawing.Size(101, 22)
        Me.dateAdmit.Tag = "วันที่เข้ารับบริการ"
        '
        'txtTimeAdmit
        '
        Me.txtTimeAdmit.Mask = "00:00"
        Me.txtTimeAdmit.Name = "txtTimeAdmit"
        '
        'PanelQuickNav
        '
        Me.PanelQuickNav.Controls.Add(Me.lblRowCount)
        Me.PanelQuickNav.Controls.Add(Me.lblCurrentRow)
        Me.PanelQuickNav.Controls.Add(Me.cmdPrev)
        Me.PanelQuickNav.Controls.Add(Me.cmdNext)
        Me.PanelQuickNav.Controls.Add(Label115)
        Me.PanelQuickNav.Controls.Add(Label116)
        Me.PanelQuickNav.Controls.SetChildIndex(Label116, 0)
        Me.PanelQuickNav.Location = New System.Drawing.Point(12, 495)
        Me.PanelQuickNav.Name = "PanelQuickNav"
        Me.PanelQuickNav.Size = New System.Drawing.Size(171, 101)
        '
        'lblRowCount
        '
        Me.lblRowCount.AutoSize = True
        Me.lblRowCount.Location = New System.Drawing.Point(81, 66)
        Me.lblRowCount.Name = "lblRowCount"
        Me.lblRowCount.Size = New System.Drawing.Size(22, 16)
        Me.lblRowCount.TabIndex = 3
        Me.lblRowCount.Text = "all"
        '
        'lblCurrentRow
        '
        Me.lblCurrentRow.Location = New System.Drawing.Point(-5, 66)
        Me.lblCurrentRow.Name = "lblCurrentRow"
        Me.lblCurrentRow.Size = New System.Drawing.Size(82, 16)
        Me.lblCurrentRow.TabIndex = 2
        Me.lblCurrentRow.Text = "current"
        Me.lblCurrentRow.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdPrev
        '
        Me.cmdPrev.Image = My.Resources.Resources.btnBack
        Me.cmdPrev.Location = New System.Drawing.Point(40, 34)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(29, 29)
        Me.cmdPrev.TabIndex = 1
        Me.cmdPrev.TabStop = False
        Me.cmdPrev.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Image = My.Resources.Resources.btnNext
        Me.cmdNext.Location = New System.Drawing.Point(85, 34)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(29, 29)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.TabStop = False
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'PatientForm
        '
        Me.ClientSize = New System.Drawing.Size(771, 443)
        Me.Name = "PatientForm"
        CType(Me.dvgDisplayHcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayHmain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayHmainRece, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayHmainRef, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelICD10.ResumeLayout(False)
        Me.PanelICD10.PerformLayout()
        CType(Me.dvgDisplayICD10_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayDocterICD10_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayICD10_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayDocterICD10_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelICDCM.ResumeLayout(False)
        Me.PanelICDCM.PerformLayout()
        CType(Me.dvgDisplayICDCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayDocterICDCM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
