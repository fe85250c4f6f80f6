<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportData2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExportData2))
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.cboMainInscl = New _eClaim.Framework.WinApp.ComboInscl()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.btnEcdFolder = New System.Windows.Forms.Button()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlLoginWS = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPWD = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtUserName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdLogin = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboStatus = New System.Windows.Forms.ComboBox()
        Me.cmdDisplayData = New System.Windows.Forms.Button()
        Me.lsvResult = New System.Windows.Forms.ListView()
        Me.dateDsc2 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.dateAdmit2 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.dateDsc1 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.dateAdmit1 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.cmdValidateData = New System.Windows.Forms.Button()
        Me.cboExportSource = New System.Windows.Forms.ComboBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdWeb = New System.Windows.Forms.Button()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.WebUrl = New System.Windows.Forms.WebBrowser()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoginWS.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(28, 26)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(87, 16)
        Me.Label84.TabIndex = 35
        Me.Label84.Text = "รูปแบบข้อมูล :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(23, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 16)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "ส่งออกข้อมูลไปยัง สปสช."
        '
        'PanelMain
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMain.Controls.Add(Me.cboMainInscl)
        Me.PanelMain.Controls.Add(Me.Label12)
        Me.PanelMain.Controls.Add(Me.dgv1)
        Me.PanelMain.Controls.Add(Me.Label14)
        Me.PanelMain.Controls.Add(Me.Label13)
        Me.PanelMain.Controls.Add(Me.cboType)
        Me.PanelMain.Controls.Add(Me.btnEcdFolder)
        Me.PanelMain.Controls.Add(Me.chkAll)
        Me.PanelMain.Controls.Add(Me.Label11)
        Me.PanelMain.Controls.Add(Me.Label10)
        Me.PanelMain.Controls.Add(Me.pnlLoginWS)
        Me.PanelMain.Controls.Add(Me.Panel2)
        Me.PanelMain.Controls.Add(Me.Label4)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.cboStatus)
        Me.PanelMain.Controls.Add(Me.cmdDisplayData)
        Me.PanelMain.Controls.Add(Me.lsvResult)
        Me.PanelMain.Controls.Add(Me.dateDsc2)
        Me.PanelMain.Controls.Add(Me.dateAdmit2)
        Me.PanelMain.Controls.Add(Me.dateDsc1)
        Me.PanelMain.Controls.Add(Me.dateAdmit1)
        Me.PanelMain.Controls.Add(Me.cmdValidateData)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.Label84)
        Me.PanelMain.Controls.Add(Me.cboExportSource)
        Me.PanelMain.Controls.Add(Me.cmdClose)
        Me.PanelMain.Controls.Add(Me.cmdExport)
        Me.PanelMain.Controls.Add(Me.cmdWeb)
        Me.PanelMain.Controls.Add(Me.Label85)
        Me.PanelMain.Controls.Add(Me.Label87)
        Me.PanelMain.Controls.Add(Me.WebUrl)
        Me.PanelMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.PanelMain.Size = New System.Drawing.Size(1016, 650)
        Me.PanelMain.TabIndex = 200
        '
        'cboMainInscl
        '
        Me.cboMainInscl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboMainInscl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMainInscl.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.cboMainInscl.FormattingEnabled = True
        Me.cboMainInscl.Location = New System.Drawing.Point(118, 85)
        Me.cboMainInscl.Name = "cboMainInscl"
        Me.cboMainInscl.Size = New System.Drawing.Size(198, 24)
        Me.cboMainInscl.TabIndex = 1043
        Me.cboMainInscl.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(25, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(91, 16)
        Me.Label12.TabIndex = 347
        Me.Label12.Text = "สิทธิประโยชน์ :"
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.ColumnHeadersVisible = False
        Me.dgv1.Location = New System.Drawing.Point(733, 24)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.RowHeadersVisible = False
        Me.dgv1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv1.Size = New System.Drawing.Size(236, 114)
        Me.dgv1.TabIndex = 346
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(737, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 16)
        Me.Label14.TabIndex = 345
        Me.Label14.Text = "จำนวนข้อมูลรอส่ง :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(4, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 16)
        Me.Label13.TabIndex = 343
        Me.Label13.Text = "ประเภทข้อมูลที่ส่ง :"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(118, 116)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(198, 24)
        Me.cboType.TabIndex = 342
        '
        'btnEcdFolder
        '
        Me.btnEcdFolder.Image = My.Resources.Resources.btn_browse
        Me.btnEcdFolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEcdFolder.Location = New System.Drawing.Point(853, 151)
        Me.btnEcdFolder.Name = "btnEcdFolder"
        Me.btnEcdFolder.Size = New System.Drawing.Size(106, 23)
        Me.btnEcdFolder.TabIndex = 339
        Me.btnEcdFolder.Text = "เปิด folder ecd"
        Me.btnEcdFolder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEcdFolder.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(34, 205)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(15, 14)
        Me.chkAll.TabIndex = 338
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(389, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 16)
        Me.Label11.TabIndex = 337
        Me.Label11.Text = "วันที่จำหน่าย :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(366, 26)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 16)
        Me.Label10.TabIndex = 336
        Me.Label10.Text = "วันที่เข้ารับบริการ :"
        '
        'pnlLoginWS
        '
        Me._eClaim_Panel1.SetColorI(Me.pnlLoginWS, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.pnlLoginWS, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me.pnlLoginWS.Controls.Add(Me.Label9)
        Me.pnlLoginWS.Controls.Add(Me.txtPWD)
        Me.pnlLoginWS.Controls.Add(Me.txtUserName)
        Me.pnlLoginWS.Controls.Add(Me.Label7)
        Me.pnlLoginWS.Controls.Add(Me.Label8)
        Me.pnlLoginWS.Controls.Add(Me.cmdCancel)
        Me.pnlLoginWS.Controls.Add(Me.cmdLogin)
        Me.pnlLoginWS.Location = New System.Drawing.Point(369, 326)
        Me.pnlLoginWS.Name = "pnlLoginWS"
        Me._eClaim_Panel1.SetOrientation(Me.pnlLoginWS, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.pnlLoginWS.Size = New System.Drawing.Size(268, 124)
        Me.pnlLoginWS.TabIndex = 334
        Me.pnlLoginWS.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(52, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(167, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Login เข้าระบบ Web Service"
        '
        'txtPWD
        '
        Me.txtPWD.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtPWD.Location = New System.Drawing.Point(92, 62)
        Me.txtPWD.MaxLength = 16
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(156, 22)
        Me.txtPWD.TabIndex = 17
        Me.txtPWD.Text = "password123"
        Me.txtPWD.UseUpDownAsTab = True
        Me.txtPWD.value = "password123"
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtUserName.Location = New System.Drawing.Point(92, 34)
        Me.txtUserName.MaxLength = 16
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(156, 22)
        Me.txtUserName.TabIndex = 16
        Me.txtUserName.Text = "100000000001"
        Me.txtUserName.UseUpDownAsTab = True
        Me.txtUserName.value = "100000000001"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(26, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Password:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(24, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Username:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.btn_cancel
        Me.cmdCancel.Location = New System.Drawing.Point(173, 90)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 15
        Me.cmdCancel.Text = "     Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdLogin
        '
        Me.cmdLogin.Image = My.Resources.Resources.ok_btn
        Me.cmdLogin.Location = New System.Drawing.Point(92, 90)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(75, 25)
        Me.cmdLogin.TabIndex = 14
        Me.cmdLogin.Text = "     Login"
        Me.cmdLogin.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSteelBlue
        Me._eClaim_Panel1.SetColorI(Me.Panel2, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel2, System.Drawing.Color.Empty)
        Me.Panel2.Controls.Add(Me.lblCount)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(298, 604)
        Me.Panel2.Name = "Panel2"
        Me._eClaim_Panel1.SetOrientation(Me.Panel2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel2.Size = New System.Drawing.Size(313, 34)
        Me.Panel2.TabIndex = 333
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblCount.Location = New System.Drawing.Point(98, 11)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(146, 16)
        Me.lblCount.TabIndex = 2
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(250, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "รายการ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "จำนวนข้อมูล"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(586, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 16)
        Me.Label4.TabIndex = 332
        Me.Label4.Text = "ถึง"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(586, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 16)
        Me.Label3.TabIndex = 331
        Me.Label3.Text = "ถึง"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(30, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 330
        Me.Label2.Text = "สถานะข้อมูล :"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"0=ผ่านการตรวจสอบขั้นต้น รอส่ง", "1=ส่งไปยังสปสช.", "2=ไม่ผ่านการตรวจสอบขั้นต้น(C)", "3=ไม่ผ่านการตรวจสอบจากสปสช.(C)", "4=ผ่านการตรวจสอบจากสปสช.(A)", "ทั้งหมด"})
        Me.cboStatus.Location = New System.Drawing.Point(118, 54)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(198, 24)
        Me.cboStatus.TabIndex = 329
        '
        'cmdDisplayData
        '
        Me.cmdDisplayData.Image = CType(resources.GetObject("cmdDisplayData.Image"), System.Drawing.Image)
        Me.cmdDisplayData.Location = New System.Drawing.Point(433, 151)
        Me.cmdDisplayData.Name = "cmdDisplayData"
        Me.cmdDisplayData.Size = New System.Drawing.Size(85, 23)
        Me.cmdDisplayData.TabIndex = 327
        Me.cmdDisplayData.Text = "แสดงข้อมูล"
        Me.cmdDisplayData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDisplayData.UseVisualStyleBackColor = True
        '
        'lsvResult
        '
        Me.lsvResult.CheckBoxes = True
        Me.lsvResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.GridLines = True
        Me.lsvResult.Location = New System.Drawing.Point(27, 199)
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(977, 399)
        Me.lsvResult.TabIndex = 326
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        Me.lsvResult.Visible = False
        '
        'dateDsc2
        '
        Me.dateDsc2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateDsc2.DropDownCalendar.Name = ""
        Me.dateDsc2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateDsc2.DropDownCalendar.TabIndex = 0
        Me.dateDsc2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateDsc2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateDsc2.IsNullDate = True
        Me.dateDsc2.Location = New System.Drawing.Point(614, 56)
        Me.dateDsc2.Name = "dateDsc2"
        Me.dateDsc2.ShowNullButton = True
        Me.dateDsc2.Size = New System.Drawing.Size(101, 22)
        Me.dateDsc2.TabIndex = 325
        '
        'dateAdmit2
        '
        Me.dateAdmit2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAdmit2.DropDownCalendar.Name = ""
        Me.dateAdmit2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAdmit2.DropDownCalendar.TabIndex = 0
        Me.dateAdmit2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateAdmit2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateAdmit2.IsNullDate = True
        Me.dateAdmit2.Location = New System.Drawing.Point(614, 23)
        Me.dateAdmit2.Name = "dateAdmit2"
        Me.dateAdmit2.ShowNullButton = True
        Me.dateAdmit2.Size = New System.Drawing.Size(101, 22)
        Me.dateAdmit2.TabIndex = 324
        '
        'dateDsc1
        '
        Me.dateDsc1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateDsc1.DropDownCalendar.Name = ""
        Me.dateDsc1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateDsc1.DropDownCalendar.TabIndex = 0
        Me.dateDsc1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateDsc1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateDsc1.IsNullDate = True
        Me.dateDsc1.Location = New System.Drawing.Point(478, 56)
        Me.dateDsc1.Name = "dateDsc1"
        Me.dateDsc1.ShowNullButton = True
        Me.dateDsc1.Size = New System.Drawing.Size(101, 22)
        Me.dateDsc1.TabIndex = 321
        '
        'dateAdmit1
        '
        Me.dateAdmit1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAdmit1.DropDownCalendar.Name = ""
        Me.dateAdmit1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAdmit1.DropDownCalendar.TabIndex = 0
        Me.dateAdmit1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.dateAdmit1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateAdmit1.IsNullDate = True
        Me.dateAdmit1.Location = New System.Drawing.Point(478, 23)
        Me.dateAdmit1.Name = "dateAdmit1"
        Me.dateAdmit1.ShowNullButton = True
        Me.dateAdmit1.Size = New System.Drawing.Size(101, 22)
        Me.dateAdmit1.TabIndex = 319
        '
        'cmdValidateData
        '
        Me.cmdValidateData.Image = My.Resources.Resources.btn_validate
        Me.cmdValidateData.Location = New System.Drawing.Point(518, 151)
        Me.cmdValidateData.Name = "cmdValidateData"
        Me.cmdValidateData.Size = New System.Drawing.Size(130, 23)
        Me.cmdValidateData.TabIndex = 39
        Me.cmdValidateData.Text = "ตรวจสอบข้อมูลขั้นต้น"
        Me.cmdValidateData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdValidateData.UseVisualStyleBackColor = True
        '
        'cboExportSource
        '
        Me.cboExportSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExportSource.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cboExportSource.FormattingEnabled = True
        Me.cboExportSource.Items.AddRange(New Object() {"เลือก", "1=ไฟล์สำหรับส่งไปยังสปสช.", "2=XML"})
        Me.cboExportSource.Location = New System.Drawing.Point(118, 23)
        Me.cboExportSource.Name = "cboExportSource"
        Me.cboExportSource.Size = New System.Drawing.Size(198, 24)
        Me.cboExportSource.TabIndex = 34
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(914, 615)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 33
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdExport
        '
        Me.cmdExport.Image = My.Resources.Resources.btn_transfer
        Me.cmdExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExport.Location = New System.Drawing.Point(648, 151)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(85, 23)
        Me.cmdExport.TabIndex = 32
        Me.cmdExport.Text = "ส่งออกข้อมูล"
        Me.cmdExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'cmdWeb
        '
        Me.cmdWeb.Image = CType(resources.GetObject("cmdWeb.Image"), System.Drawing.Image)
        Me.cmdWeb.Location = New System.Drawing.Point(733, 151)
        Me.cmdWeb.Name = "cmdWeb"
        Me.cmdWeb.Size = New System.Drawing.Size(120, 23)
        Me.cmdWeb.TabIndex = 31
        Me.cmdWeb.Text = "แนบไฟล์ไปสปสช."
        Me.cmdWeb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdWeb.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(90, 180)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(558, 16)
        Me.Label85.TabIndex = 30
        Me.Label85.Text = "เมื่อกดปุ่ม ส่งออกข้อมูล แล้วให้ท่านกดปุ่ม แนบไฟล์ไป สปสช. หรือ เข้า web http://" & _
            "eclaim.lornetro.go.th "
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(24, 180)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(64, 16)
        Me.Label87.TabIndex = 29
        Me.Label87.Text = "ข้อแนะนำ"
        '
        'WebUrl
        '
        Me.WebUrl.Location = New System.Drawing.Point(26, 199)
        Me.WebUrl.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebUrl.Name = "WebUrl"
        Me.WebUrl.Size = New System.Drawing.Size(978, 399)
        Me.WebUrl.TabIndex = 27
        '
        'frmExportData2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 650)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExportData2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ส่งออกข้อมูลผู้ป่วยใน"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoginWS.ResumeLayout(False)
        Me.pnlLoginWS.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents cboExportSource As System.Windows.Forms.ComboBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents cmdWeb As System.Windows.Forms.Button
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents WebUrl As System.Windows.Forms.WebBrowser
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdValidateData As System.Windows.Forms.Button
    Friend WithEvents dateDsc1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents dateAdmit1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents dateDsc2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents dateAdmit2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents cmdDisplayData As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlLoginWS As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPWD As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtUserName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents btnEcdFolder As System.Windows.Forms.Button
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboMainInscl As ComboInscl
End Class
