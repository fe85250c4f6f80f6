<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserManagement
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserManagement))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.MisPWDAdmin = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MisUserAdmin = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdLoginAdmin = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.MisNewPwd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MisNewPwdAgain = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MisOldPwd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MisOldUserName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdChangPWD = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.MistxtPasswordAgainAdd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MistxtPasswordAdd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MistxtUserNameAdd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.chkUser = New System.Windows.Forms.CheckBox
        Me.chkAdmin = New System.Windows.Forms.CheckBox
        Me.lblUserName = New System.Windows.Forms.Label
        Me.cmdClear = New System.Windows.Forms.Button
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblPasswordAgain = New System.Windows.Forms.Label
        Me.cmdAddANDSave = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.MistxtEditPassword = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MistxtEditUserName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.chkStatus1 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdEditSave = New System.Windows.Forms.Button
        Me.chkStatus0 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.cmdAdjust = New System.Windows.Forms.Button
        Me.cmdClearAll = New System.Windows.Forms.Button
        Me.cmdSelectAll = New System.Windows.Forms.Button
        Me.dgvUserNameList = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.grbMain = New System.Windows.Forms.GroupBox
        Me.chkOprefer = New System.Windows.Forms.CheckBox
        Me.chkHelp = New System.Windows.Forms.CheckBox
        Me.chkSetting = New System.Windows.Forms.CheckBox
        Me.chkOPD = New System.Windows.Forms.CheckBox
        Me.chkIPD = New System.Windows.Forms.CheckBox
        Me.chkService = New System.Windows.Forms.CheckBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvUserNameList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.Panel1.Size = New System.Drawing.Size(656, 269)
        Me.Panel1.TabIndex = 199
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 16)
        Me.Label1.TabIndex = 320
        Me.Label1.Text = "ระบบจัดการให้สิทธิผู้เข้าใช้งาน"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 40)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(630, 186)
        Me.TabControl1.TabIndex = 20
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.TabPage4, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.TabPage4, System.Drawing.Color.Empty)
        Me.TabPage4.Controls.Add(Me.MisPWDAdmin)
        Me.TabPage4.Controls.Add(Me.MisUserAdmin)
        Me.TabPage4.Controls.Add(Me.cmdLoginAdmin)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me._eClaim_Panel1.SetOrientation(Me.TabPage4, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(622, 160)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "ยื่นยันการใช้งาน(admin)"
        '
        'MisPWDAdmin
        '
        Me.MisPWDAdmin.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MisPWDAdmin.Location = New System.Drawing.Point(75, 51)
        Me.MisPWDAdmin.MaxLength = 16
        Me.MisPWDAdmin.Name = "MisPWDAdmin"
        Me.MisPWDAdmin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MisPWDAdmin.Size = New System.Drawing.Size(121, 22)
        Me.MisPWDAdmin.TabIndex = 29
        Me.MisPWDAdmin.UseUpDownAsTab = True
        Me.MisPWDAdmin.value = CType(resources.GetObject("MisPWDAdmin.vaule"), Object)
        '
        'MisUserAdmin
        '
        Me.MisUserAdmin.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MisUserAdmin.Location = New System.Drawing.Point(75, 23)
        Me.MisUserAdmin.MaxLength = 16
        Me.MisUserAdmin.Name = "MisUserAdmin"
        Me.MisUserAdmin.Size = New System.Drawing.Size(121, 22)
        Me.MisUserAdmin.TabIndex = 28
        Me.MisUserAdmin.UseUpDownAsTab = True
        Me.MisUserAdmin.value = CType(resources.GetObject("MisUserAdmin.vaule"), Object)
        '
        'cmdLoginAdmin
        '
        Me.cmdLoginAdmin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdLoginAdmin.Location = New System.Drawing.Point(202, 23)
        Me.cmdLoginAdmin.Name = "cmdLoginAdmin"
        Me.cmdLoginAdmin.Size = New System.Drawing.Size(81, 23)
        Me.cmdLoginAdmin.TabIndex = 27
        Me.cmdLoginAdmin.Text = "ยืนยัน"
        Me.cmdLoginAdmin.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(10, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "Password :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "UserName :"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.TabPage5, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.TabPage5, System.Drawing.Color.Empty)
        Me.TabPage5.Controls.Add(Me.MisNewPwd)
        Me.TabPage5.Controls.Add(Me.MisNewPwdAgain)
        Me.TabPage5.Controls.Add(Me.MisOldPwd)
        Me.TabPage5.Controls.Add(Me.MisOldUserName)
        Me.TabPage5.Controls.Add(Me.cmdChangPWD)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.Label9)
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me._eClaim_Panel1.SetOrientation(Me.TabPage5, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TabPage5.Size = New System.Drawing.Size(622, 160)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "เปลี่ยนรหัสผ่าน"
        '
        'MisNewPwd
        '
        Me.MisNewPwd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MisNewPwd.Location = New System.Drawing.Point(131, 71)
        Me.MisNewPwd.MaxLength = 16
        Me.MisNewPwd.Name = "MisNewPwd"
        Me.MisNewPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MisNewPwd.Size = New System.Drawing.Size(100, 22)
        Me.MisNewPwd.TabIndex = 29
        Me.MisNewPwd.UseUpDownAsTab = True
        Me.MisNewPwd.value = CType(resources.GetObject("MisNewPwd.vaule"), Object)
        '
        'MisNewPwdAgain
        '
        Me.MisNewPwdAgain.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MisNewPwdAgain.Location = New System.Drawing.Point(131, 100)
        Me.MisNewPwdAgain.MaxLength = 16
        Me.MisNewPwdAgain.Name = "MisNewPwdAgain"
        Me.MisNewPwdAgain.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MisNewPwdAgain.Size = New System.Drawing.Size(100, 22)
        Me.MisNewPwdAgain.TabIndex = 30
        Me.MisNewPwdAgain.UseUpDownAsTab = True
        Me.MisNewPwdAgain.value = CType(resources.GetObject("MisNewPwdAgain.vaule"), Object)
        '
        'MisOldPwd
        '
        Me.MisOldPwd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MisOldPwd.Location = New System.Drawing.Point(131, 43)
        Me.MisOldPwd.MaxLength = 16
        Me.MisOldPwd.Name = "MisOldPwd"
        Me.MisOldPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MisOldPwd.Size = New System.Drawing.Size(100, 22)
        Me.MisOldPwd.TabIndex = 28
        Me.MisOldPwd.UseUpDownAsTab = True
        Me.MisOldPwd.value = CType(resources.GetObject("MisOldPwd.vaule"), Object)
        '
        'MisOldUserName
        '
        Me.MisOldUserName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MisOldUserName.Location = New System.Drawing.Point(131, 16)
        Me.MisOldUserName.MaxLength = 16
        Me.MisOldUserName.Name = "MisOldUserName"
        Me.MisOldUserName.Size = New System.Drawing.Size(100, 22)
        Me.MisOldUserName.TabIndex = 27
        Me.MisOldUserName.UseUpDownAsTab = True
        Me.MisOldUserName.value = CType(resources.GetObject("MisOldUserName.vaule"), Object)
        '
        'cmdChangPWD
        '
        Me.cmdChangPWD.Image = My.Resources.Resources.btn_save
        Me.cmdChangPWD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdChangPWD.Location = New System.Drawing.Point(237, 15)
        Me.cmdChangPWD.Name = "cmdChangPWD"
        Me.cmdChangPWD.Size = New System.Drawing.Size(69, 23)
        Me.cmdChangPWD.TabIndex = 26
        Me.cmdChangPWD.Text = "บันทึก"
        Me.cmdChangPWD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdChangPWD.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(58, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "UserName* :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(-1, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Confirm New Password* :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(37, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "New Password* :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(43, 52)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Old Password* :"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.TabPage1, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.TabPage1, System.Drawing.Color.Empty)
        Me.TabPage1.Controls.Add(Me.MistxtPasswordAgainAdd)
        Me.TabPage1.Controls.Add(Me.MistxtPasswordAdd)
        Me.TabPage1.Controls.Add(Me.MistxtUserNameAdd)
        Me.TabPage1.Controls.Add(Me.chkUser)
        Me.TabPage1.Controls.Add(Me.chkAdmin)
        Me.TabPage1.Controls.Add(Me.lblUserName)
        Me.TabPage1.Controls.Add(Me.cmdClear)
        Me.TabPage1.Controls.Add(Me.lblPassword)
        Me.TabPage1.Controls.Add(Me.lblPasswordAgain)
        Me.TabPage1.Controls.Add(Me.cmdAddANDSave)
        Me.TabPage1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me._eClaim_Panel1.SetOrientation(Me.TabPage1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(622, 160)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "เพิ่มผู้ใช้ระบบ"
        '
        'MistxtPasswordAgainAdd
        '
        Me.MistxtPasswordAgainAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtPasswordAgainAdd.Location = New System.Drawing.Point(103, 76)
        Me.MistxtPasswordAgainAdd.MaxLength = 16
        Me.MistxtPasswordAgainAdd.Name = "MistxtPasswordAgainAdd"
        Me.MistxtPasswordAgainAdd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MistxtPasswordAgainAdd.Size = New System.Drawing.Size(100, 22)
        Me.MistxtPasswordAgainAdd.TabIndex = 20
        Me.MistxtPasswordAgainAdd.UseUpDownAsTab = True
        Me.MistxtPasswordAgainAdd.value = CType(resources.GetObject("MistxtPasswordAgainAdd.vaule"), Object)
        '
        'MistxtPasswordAdd
        '
        Me.MistxtPasswordAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtPasswordAdd.Location = New System.Drawing.Point(103, 48)
        Me.MistxtPasswordAdd.MaxLength = 16
        Me.MistxtPasswordAdd.Name = "MistxtPasswordAdd"
        Me.MistxtPasswordAdd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MistxtPasswordAdd.Size = New System.Drawing.Size(100, 22)
        Me.MistxtPasswordAdd.TabIndex = 19
        Me.MistxtPasswordAdd.UseUpDownAsTab = True
        Me.MistxtPasswordAdd.value = CType(resources.GetObject("MistxtPasswordAdd.vaule"), Object)
        '
        'MistxtUserNameAdd
        '
        Me.MistxtUserNameAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtUserNameAdd.Location = New System.Drawing.Point(103, 20)
        Me.MistxtUserNameAdd.MaxLength = 16
        Me.MistxtUserNameAdd.Name = "MistxtUserNameAdd"
        Me.MistxtUserNameAdd.Size = New System.Drawing.Size(100, 22)
        Me.MistxtUserNameAdd.TabIndex = 18
        Me.MistxtUserNameAdd.UseUpDownAsTab = True
        Me.MistxtUserNameAdd.value = CType(resources.GetObject("MistxtUserNameAdd.vaule"), Object)
        '
        'chkUser
        '
        Me.chkUser.BackColor = System.Drawing.Color.Transparent
        Me.chkUser.Checked = True
        Me.chkUser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkUser.Location = New System.Drawing.Point(220, 20)
        Me.chkUser.Name = "chkUser"
        Me.chkUser.Size = New System.Drawing.Size(46, 17)
        Me.chkUser.TabIndex = 17
        Me.chkUser.Text = "user"
        Me.chkUser.UseVisualStyleBackColor = False
        '
        'chkAdmin
        '
        Me.chkAdmin.BackColor = System.Drawing.Color.Transparent
        Me.chkAdmin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkAdmin.Location = New System.Drawing.Point(220, 48)
        Me.chkAdmin.Name = "chkAdmin"
        Me.chkAdmin.Size = New System.Drawing.Size(54, 17)
        Me.chkAdmin.TabIndex = 16
        Me.chkAdmin.Text = "admin"
        Me.chkAdmin.UseVisualStyleBackColor = False
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserName.ForeColor = System.Drawing.Color.Black
        Me.lblUserName.Location = New System.Drawing.Point(36, 24)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(63, 13)
        Me.lblUserName.TabIndex = 12
        Me.lblUserName.Text = "UserName :"
        '
        'cmdClear
        '
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClear.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdClear.Location = New System.Drawing.Point(295, 55)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(82, 27)
        Me.cmdClear.TabIndex = 4
        Me.cmdClear.Text = "ล้างรายการ"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.ForeColor = System.Drawing.Color.Black
        Me.lblPassword.Location = New System.Drawing.Point(40, 52)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(59, 13)
        Me.lblPassword.TabIndex = 13
        Me.lblPassword.Text = "Password :"
        '
        'lblPasswordAgain
        '
        Me.lblPasswordAgain.AutoSize = True
        Me.lblPasswordAgain.BackColor = System.Drawing.Color.Transparent
        Me.lblPasswordAgain.ForeColor = System.Drawing.Color.Black
        Me.lblPasswordAgain.Location = New System.Drawing.Point(2, 80)
        Me.lblPasswordAgain.Name = "lblPasswordAgain"
        Me.lblPasswordAgain.Size = New System.Drawing.Size(97, 13)
        Me.lblPasswordAgain.TabIndex = 15
        Me.lblPasswordAgain.Text = "Confirm Password :"
        '
        'cmdAddANDSave
        '
        Me.cmdAddANDSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddANDSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAddANDSave.Location = New System.Drawing.Point(295, 21)
        Me.cmdAddANDSave.Name = "cmdAddANDSave"
        Me.cmdAddANDSave.Size = New System.Drawing.Size(82, 28)
        Me.cmdAddANDSave.TabIndex = 3
        Me.cmdAddANDSave.Text = "เพิ่มผู้ใช้ใหม่"
        Me.cmdAddANDSave.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.TabPage2, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.TabPage2, System.Drawing.Color.Empty)
        Me.TabPage2.Controls.Add(Me.MistxtEditPassword)
        Me.TabPage2.Controls.Add(Me.MistxtEditUserName)
        Me.TabPage2.Controls.Add(Me.chkStatus1)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.cmdEditSave)
        Me.TabPage2.Controls.Add(Me.chkStatus0)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me._eClaim_Panel1.SetOrientation(Me.TabPage2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(622, 160)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "แก้ไขสถานะ UserName"
        '
        'MistxtEditPassword
        '
        Me.MistxtEditPassword.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtEditPassword.Location = New System.Drawing.Point(86, 47)
        Me.MistxtEditPassword.MaxLength = 16
        Me.MistxtEditPassword.Name = "MistxtEditPassword"
        Me.MistxtEditPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MistxtEditPassword.Size = New System.Drawing.Size(100, 22)
        Me.MistxtEditPassword.TabIndex = 18
        Me.MistxtEditPassword.UseUpDownAsTab = True
        Me.MistxtEditPassword.value = CType(resources.GetObject("MistxtEditPassword.vaule"), Object)
        '
        'MistxtEditUserName
        '
        Me.MistxtEditUserName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtEditUserName.Location = New System.Drawing.Point(86, 19)
        Me.MistxtEditUserName.MaxLength = 16
        Me.MistxtEditUserName.Name = "MistxtEditUserName"
        Me.MistxtEditUserName.Size = New System.Drawing.Size(100, 22)
        Me.MistxtEditUserName.TabIndex = 17
        Me.MistxtEditUserName.UseUpDownAsTab = True
        Me.MistxtEditUserName.value = CType(resources.GetObject("MistxtEditUserName.vaule"), Object)
        '
        'chkStatus1
        '
        Me.chkStatus1.BackColor = System.Drawing.Color.Transparent
        Me.chkStatus1.ForeColor = System.Drawing.Color.Black
        Me.chkStatus1.Location = New System.Drawing.Point(86, 75)
        Me.chkStatus1.Name = "chkStatus1"
        Me.chkStatus1.Size = New System.Drawing.Size(47, 17)
        Me.chkStatus1.TabIndex = 16
        Me.chkStatus1.Text = "ปกติ"
        Me.chkStatus1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(21, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Password :"
        '
        'cmdEditSave
        '
        Me.cmdEditSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEditSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdEditSave.Location = New System.Drawing.Point(192, 19)
        Me.cmdEditSave.Name = "cmdEditSave"
        Me.cmdEditSave.Size = New System.Drawing.Size(112, 22)
        Me.cmdEditSave.TabIndex = 4
        Me.cmdEditSave.Text = "ปรับปรุงสถานะ"
        Me.cmdEditSave.UseVisualStyleBackColor = True
        '
        'chkStatus0
        '
        Me.chkStatus0.BackColor = System.Drawing.Color.Transparent
        Me.chkStatus0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkStatus0.ForeColor = System.Drawing.Color.Black
        Me.chkStatus0.Location = New System.Drawing.Point(139, 75)
        Me.chkStatus0.Name = "chkStatus0"
        Me.chkStatus0.Size = New System.Drawing.Size(58, 17)
        Me.chkStatus0.TabIndex = 1
        Me.chkStatus0.Text = "ยกเลิก"
        Me.chkStatus0.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(17, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "UserName :"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.TabPage3, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.TabPage3, System.Drawing.Color.Empty)
        Me.TabPage3.Controls.Add(Me.cmdAdjust)
        Me.TabPage3.Controls.Add(Me.cmdClearAll)
        Me.TabPage3.Controls.Add(Me.cmdSelectAll)
        Me.TabPage3.Controls.Add(Me.dgvUserNameList)
        Me.TabPage3.Controls.Add(Me.grbMain)
        Me.TabPage3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me._eClaim_Panel1.SetOrientation(Me.TabPage3, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(622, 160)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "กำหนดสิทธิ"
        '
        'cmdAdjust
        '
        Me.cmdAdjust.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAdjust.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAdjust.Location = New System.Drawing.Point(532, 47)
        Me.cmdAdjust.Name = "cmdAdjust"
        Me.cmdAdjust.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdjust.TabIndex = 7
        Me.cmdAdjust.Text = "ปรับปรุงสิทธิ"
        Me.cmdAdjust.UseVisualStyleBackColor = True
        '
        'cmdClearAll
        '
        Me.cmdClearAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClearAll.Location = New System.Drawing.Point(532, 76)
        Me.cmdClearAll.Name = "cmdClearAll"
        Me.cmdClearAll.Size = New System.Drawing.Size(75, 23)
        Me.cmdClearAll.TabIndex = 6
        Me.cmdClearAll.Text = "Clear All"
        Me.cmdClearAll.UseVisualStyleBackColor = True
        '
        'cmdSelectAll
        '
        Me.cmdSelectAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelectAll.Location = New System.Drawing.Point(532, 18)
        Me.cmdSelectAll.Name = "cmdSelectAll"
        Me.cmdSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelectAll.TabIndex = 5
        Me.cmdSelectAll.Text = "Select All"
        Me.cmdSelectAll.UseVisualStyleBackColor = True
        '
        'dgvUserNameList
        '
        Me.dgvUserNameList.AllowUserToAddRows = False
        Me.dgvUserNameList.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dgvUserNameList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvUserNameList.BackgroundColor = System.Drawing.Color.Ivory
        Me.dgvUserNameList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvUserNameList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUserNameList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.dgvUserNameList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvUserNameList.Location = New System.Drawing.Point(9, 6)
        Me.dgvUserNameList.MultiSelect = False
        Me.dgvUserNameList.Name = "dgvUserNameList"
        Me.dgvUserNameList.ReadOnly = True
        Me.dgvUserNameList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvUserNameList.Size = New System.Drawing.Size(367, 134)
        Me.dgvUserNameList.TabIndex = 1
        Me.dgvUserNameList.TabStop = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'grbMain
        '
        Me.grbMain.BackColor = System.Drawing.Color.Transparent
        Me.grbMain.Controls.Add(Me.chkOprefer)
        Me.grbMain.Controls.Add(Me.chkHelp)
        Me.grbMain.Controls.Add(Me.chkSetting)
        Me.grbMain.Controls.Add(Me.chkOPD)
        Me.grbMain.Controls.Add(Me.chkIPD)
        Me.grbMain.Controls.Add(Me.chkService)
        Me.grbMain.ForeColor = System.Drawing.Color.Black
        Me.grbMain.Location = New System.Drawing.Point(382, 3)
        Me.grbMain.Name = "grbMain"
        Me.grbMain.Size = New System.Drawing.Size(142, 137)
        Me.grbMain.TabIndex = 0
        Me.grbMain.TabStop = False
        Me.grbMain.Text = "สิทธิการใช้งาน"
        '
        'chkOprefer
        '
        Me.chkOprefer.AutoSize = True
        Me.chkOprefer.BackColor = System.Drawing.Color.Transparent
        Me.chkOprefer.Checked = True
        Me.chkOprefer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOprefer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkOprefer.ForeColor = System.Drawing.Color.Black
        Me.chkOprefer.Location = New System.Drawing.Point(13, 53)
        Me.chkOprefer.Name = "chkOprefer"
        Me.chkOprefer.Size = New System.Drawing.Size(131, 17)
        Me.chkOprefer.TabIndex = 5
        Me.chkOprefer.Text = "เมนูรับส่งต่อผู้ป่วยนอก"
        Me.chkOprefer.UseVisualStyleBackColor = False
        '
        'chkHelp
        '
        Me.chkHelp.AutoSize = True
        Me.chkHelp.BackColor = System.Drawing.Color.Transparent
        Me.chkHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHelp.ForeColor = System.Drawing.Color.Black
        Me.chkHelp.Location = New System.Drawing.Point(13, 104)
        Me.chkHelp.Name = "chkHelp"
        Me.chkHelp.Size = New System.Drawing.Size(90, 17)
        Me.chkHelp.TabIndex = 4
        Me.chkHelp.Text = "เมนูช่วยเหลือ"
        Me.chkHelp.UseVisualStyleBackColor = False
        '
        'chkSetting
        '
        Me.chkSetting.AutoSize = True
        Me.chkSetting.BackColor = System.Drawing.Color.Transparent
        Me.chkSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkSetting.ForeColor = System.Drawing.Color.Black
        Me.chkSetting.Location = New System.Drawing.Point(13, 87)
        Me.chkSetting.Name = "chkSetting"
        Me.chkSetting.Size = New System.Drawing.Size(70, 17)
        Me.chkSetting.TabIndex = 3
        Me.chkSetting.Text = "เมนูตั้งค่า"
        Me.chkSetting.UseVisualStyleBackColor = False
        '
        'chkOPD
        '
        Me.chkOPD.AutoSize = True
        Me.chkOPD.BackColor = System.Drawing.Color.Transparent
        Me.chkOPD.Checked = True
        Me.chkOPD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOPD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkOPD.ForeColor = System.Drawing.Color.Black
        Me.chkOPD.Location = New System.Drawing.Point(13, 36)
        Me.chkOPD.Name = "chkOPD"
        Me.chkOPD.Size = New System.Drawing.Size(87, 17)
        Me.chkOPD.TabIndex = 2
        Me.chkOPD.Text = "เมนูผู้ป่วยใน"
        Me.chkOPD.UseVisualStyleBackColor = False
        '
        'chkIPD
        '
        Me.chkIPD.AutoSize = True
        Me.chkIPD.BackColor = System.Drawing.Color.Transparent
        Me.chkIPD.Checked = True
        Me.chkIPD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIPD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkIPD.ForeColor = System.Drawing.Color.Black
        Me.chkIPD.Location = New System.Drawing.Point(13, 19)
        Me.chkIPD.Name = "chkIPD"
        Me.chkIPD.Size = New System.Drawing.Size(94, 17)
        Me.chkIPD.TabIndex = 1
        Me.chkIPD.Text = "เมนูผู้ป่วยนอก"
        Me.chkIPD.UseVisualStyleBackColor = False
        '
        'chkService
        '
        Me.chkService.AutoSize = True
        Me.chkService.BackColor = System.Drawing.Color.Transparent
        Me.chkService.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkService.ForeColor = System.Drawing.Color.Black
        Me.chkService.Location = New System.Drawing.Point(13, 70)
        Me.chkService.Name = "chkService"
        Me.chkService.Size = New System.Drawing.Size(77, 17)
        Me.chkService.TabIndex = 0
        Me.chkService.Text = "เมนูบริการ"
        Me.chkService.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdExit.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdExit.Location = New System.Drawing.Point(561, 232)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(81, 27)
        Me.cmdExit.TabIndex = 319
        Me.cmdExit.Text = "ปิด"
        '
        'frmUserManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 269)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUserManagement"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ระบบจัดการ UserName"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvUserNameList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbMain.ResumeLayout(False)
        Me.grbMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents MisPWDAdmin As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MisUserAdmin As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdLoginAdmin As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmdChangPWD As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkUser As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdmin As System.Windows.Forms.CheckBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblPasswordAgain As System.Windows.Forms.Label
    Friend WithEvents cmdAddANDSave As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chkStatus1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdEditSave As System.Windows.Forms.Button
    Friend WithEvents chkStatus0 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdAdjust As System.Windows.Forms.Button
    Friend WithEvents cmdClearAll As System.Windows.Forms.Button
    Friend WithEvents cmdSelectAll As System.Windows.Forms.Button
    Friend WithEvents dgvUserNameList As System.Windows.Forms.DataGridView
    Friend WithEvents grbMain As System.Windows.Forms.GroupBox
    Friend WithEvents chkSetting As System.Windows.Forms.CheckBox
    Friend WithEvents chkOPD As System.Windows.Forms.CheckBox
    Friend WithEvents chkIPD As System.Windows.Forms.CheckBox
    Friend WithEvents chkService As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents MisNewPwd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MisNewPwdAgain As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MisOldPwd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MisOldUserName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MistxtPasswordAgainAdd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MistxtPasswordAdd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MistxtUserNameAdd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MistxtEditPassword As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MistxtEditUserName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkHelp As System.Windows.Forms.CheckBox
    Friend WithEvents chkOprefer As System.Windows.Forms.CheckBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
