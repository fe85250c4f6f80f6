<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchDataOPDandIPD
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchDataOPDandIPD))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboInscl1 = New _eClaim.Framework.WinApp.ComboInscl
        Me.lblAE = New System.Windows.Forms.Label
        Me.cboAE = New System.Windows.Forms.ComboBox
        Me.dgvResult = New System.Windows.Forms.DataGridView
        Me.dgcClaimNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcPid = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcFname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcLname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcHN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcAN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcDateAdmit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcTimeAdmit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtREP = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label16 = New System.Windows.Forms.Label
        Me.cmdDeleteAll = New System.Windows.Forms.Button
        Me.lblResultCount = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboPage = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.date2 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.txtAN = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cmdSearchData = New System.Windows.Forms.Button
        Me.lsvResult = New System.Windows.Forms.ListView
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtClaimCode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.date1 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.lblDateType = New System.Windows.Forms.Label
        Me.txtHN = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtID_Card = New System.Windows.Forms.MaskedTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.ComboInscl1)
        Me.Panel1.Controls.Add(Me.lblAE)
        Me.Panel1.Controls.Add(Me.cboAE)
        Me.Panel1.Controls.Add(Me.dgvResult)
        Me.Panel1.Controls.Add(Me.txtREP)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.cmdDeleteAll)
        Me.Panel1.Controls.Add(Me.lblResultCount)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.cboPage)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cmdDelete)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.date2)
        Me.Panel1.Controls.Add(Me.txtAN)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.cboStatus)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.cmdSearchData)
        Me.Panel1.Controls.Add(Me.lsvResult)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtClaimCode)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.date1)
        Me.Panel1.Controls.Add(Me.lblDateType)
        Me.Panel1.Controls.Add(Me.txtHN)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtID_Card)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel1.Size = New System.Drawing.Size(884, 489)
        Me.Panel1.TabIndex = 199
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(500, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 16)
        Me.Label17.TabIndex = 355
        Me.Label17.Text = "สิทธิประโยชน์ :"
        '
        'ComboInscl1
        '
        Me.ComboInscl1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboInscl1.Enable_Selectall = False
        Me.ComboInscl1.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ComboInscl1.FormattingEnabled = True
        Me.ComboInscl1.Location = New System.Drawing.Point(503, 129)
        Me.ComboInscl1.Name = "ComboInscl1"
        Me.ComboInscl1.Right_id = ""
        Me.ComboInscl1.Size = New System.Drawing.Size(121, 24)
        Me.ComboInscl1.TabIndex = 354
        '
        'lblAE
        '
        Me.lblAE.AutoSize = True
        Me.lblAE.BackColor = System.Drawing.Color.Transparent
        Me.lblAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblAE.Location = New System.Drawing.Point(357, 110)
        Me.lblAE.Name = "lblAE"
        Me.lblAE.Size = New System.Drawing.Size(102, 16)
        Me.lblAE.TabIndex = 353
        Me.lblAE.Text = "เงื่อนไขการเรียกเก็บ :"
        '
        'cboAE
        '
        Me.cboAE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAE.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.cboAE.FormattingEnabled = True
        Me.cboAE.Items.AddRange(New Object() {"ทั้งหมด"})
        Me.cboAE.Location = New System.Drawing.Point(358, 129)
        Me.cboAE.Name = "cboAE"
        Me.cboAE.Size = New System.Drawing.Size(119, 24)
        Me.cboAE.TabIndex = 352
        '
        'dgvResult
        '
        Me.dgvResult.AllowUserToAddRows = False
        Me.dgvResult.AllowUserToDeleteRows = False
        Me.dgvResult.AllowUserToResizeRows = False
        Me.dgvResult.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcClaimNo, Me.dgcPid, Me.dgcFname, Me.dgcLname, Me.dgcHN, Me.dgcAN, Me.dgcDateAdmit, Me.dgcTimeAdmit})
        Me.dgvResult.Location = New System.Drawing.Point(12, 377)
        Me.dgvResult.MultiSelect = False
        Me.dgvResult.Name = "dgvResult"
        Me.dgvResult.ReadOnly = True
        Me.dgvResult.RowHeadersVisible = False
        Me.dgvResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvResult.ShowEditingIcon = False
        Me.dgvResult.Size = New System.Drawing.Size(847, 54)
        Me.dgvResult.TabIndex = 351
        Me.dgvResult.Visible = False
        '
        'dgcClaimNo
        '
        Me.dgcClaimNo.DataPropertyName = "ECLAIM_NO"
        Me.dgcClaimNo.HeaderText = "ClaimNo"
        Me.dgcClaimNo.Name = "dgcClaimNo"
        Me.dgcClaimNo.ReadOnly = True
        '
        'dgcPid
        '
        Me.dgcPid.DataPropertyName = "PID"
        Me.dgcPid.HeaderText = "เลขที่บัตรประชาชน"
        Me.dgcPid.Name = "dgcPid"
        Me.dgcPid.ReadOnly = True
        Me.dgcPid.Width = 110
        '
        'dgcFname
        '
        Me.dgcFname.DataPropertyName = "FNAME"
        Me.dgcFname.HeaderText = "ชื่อ"
        Me.dgcFname.Name = "dgcFname"
        Me.dgcFname.ReadOnly = True
        '
        'dgcLname
        '
        Me.dgcLname.DataPropertyName = "LNAME"
        Me.dgcLname.HeaderText = "นามสกุล"
        Me.dgcLname.Name = "dgcLname"
        Me.dgcLname.ReadOnly = True
        '
        'dgcHN
        '
        Me.dgcHN.DataPropertyName = "HN"
        Me.dgcHN.HeaderText = "HN"
        Me.dgcHN.Name = "dgcHN"
        Me.dgcHN.ReadOnly = True
        '
        'dgcAN
        '
        Me.dgcAN.DataPropertyName = "AN"
        Me.dgcAN.HeaderText = "AN"
        Me.dgcAN.Name = "dgcAN"
        Me.dgcAN.ReadOnly = True
        '
        'dgcDateAdmit
        '
        Me.dgcDateAdmit.DataPropertyName = "DATEADM"
        Me.dgcDateAdmit.HeaderText = "Date Admit"
        Me.dgcDateAdmit.Name = "dgcDateAdmit"
        Me.dgcDateAdmit.ReadOnly = True
        '
        'dgcTimeAdmit
        '
        Me.dgcTimeAdmit.DataPropertyName = "TIMEADM"
        Me.dgcTimeAdmit.HeaderText = "Time Admit"
        Me.dgcTimeAdmit.Name = "dgcTimeAdmit"
        Me.dgcTimeAdmit.ReadOnly = True
        '
        'txtREP
        '
        Me.txtREP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtREP.Location = New System.Drawing.Point(558, 52)
        Me.txtREP.MaxLength = 10
        Me.txtREP.Name = "txtREP"
        Me.txtREP.Size = New System.Drawing.Size(97, 22)
        Me.txtREP.TabIndex = 350
        Me.txtREP.UseUpDownAsTab = True
        Me.txtREP.value = CType(resources.GetObject("txtREP.value"), Object)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(557, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 14)
        Me.Label16.TabIndex = 349
        Me.Label16.Text = "เลขที่ REP :"
        '
        'cmdDeleteAll
        '
        Me.cmdDeleteAll.Image = My.Resources.Resources.btn_del
        Me.cmdDeleteAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDeleteAll.Location = New System.Drawing.Point(769, 167)
        Me.cmdDeleteAll.Name = "cmdDeleteAll"
        Me.cmdDeleteAll.Size = New System.Drawing.Size(90, 23)
        Me.cmdDeleteAll.TabIndex = 348
        Me.cmdDeleteAll.Text = "     ลบทั้งหมด"
        Me.cmdDeleteAll.UseVisualStyleBackColor = True
        '
        'lblResultCount
        '
        Me.lblResultCount.AutoSize = True
        Me.lblResultCount.BackColor = System.Drawing.Color.Transparent
        Me.lblResultCount.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblResultCount.Location = New System.Drawing.Point(666, 436)
        Me.lblResultCount.Name = "lblResultCount"
        Me.lblResultCount.Size = New System.Drawing.Size(122, 14)
        Me.lblResultCount.TabIndex = 347
        Me.lblResultCount.Text = "ผลการค้นหา  0 รายการ"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(493, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 14)
        Me.Label15.TabIndex = 346
        Me.Label15.Text = "หน้าที่ :"
        '
        'cboPage
        '
        Me.cboPage.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboPage.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPage.Enabled = False
        Me.cboPage.FormattingEnabled = True
        Me.cboPage.Location = New System.Drawing.Point(541, 169)
        Me.cboPage.Name = "cboPage"
        Me.cboPage.Size = New System.Drawing.Size(60, 21)
        Me.cboPage.TabIndex = 345
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(32, 439)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(142, 13)
        Me.Label14.TabIndex = 344
        Me.Label14.Text = "ผ่านการตรวจสอบขั้นต้น รอส่ง"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(12, 437)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(17, 17)
        Me.Button1.TabIndex = 343
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = My.Resources.Resources.btn_del
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(688, 167)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 342
        Me.cmdDelete.Text = "ลบ"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(226, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 14)
        Me.Label13.TabIndex = 337
        Me.Label13.Text = "ถึง"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(284, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 14)
        Me.Label3.TabIndex = 336
        Me.Label3.Text = "เลขที่ผู้ป่วยใน (AN) :"
        '
        'date2
        '
        '
        '
        '
        Me.date2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.date2.DropDownCalendar.Name = ""
        Me.date2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.date2.DropDownCalendar.TabIndex = 0
        Me.date2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.date2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.date2.IsNullDate = True
        Me.date2.Location = New System.Drawing.Point(257, 83)
        Me.date2.Name = "date2"
        Me.date2.ShowNullButton = True
        Me.date2.Size = New System.Drawing.Size(101, 22)
        Me.date2.TabIndex = 321
        '
        'txtAN
        '
        Me.txtAN.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtAN.Location = New System.Drawing.Point(285, 52)
        Me.txtAN.MaxLength = 15
        Me.txtAN.Name = "txtAN"
        Me.txtAN.Size = New System.Drawing.Size(110, 22)
        Me.txtAN.TabIndex = 313
        Me.txtAN.UseUpDownAsTab = True
        Me.txtAN.value = CType(resources.GetObject("txtAN.value"), Object)
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(18, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 16)
        Me.Label12.TabIndex = 334
        Me.Label12.Text = "สถานะข้อมูล :"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"ทั้งหมด", "0=ผ่านการตรวจสอบขั้นต้น รอส่ง", "1=ส่งไปยังสปสช.", "2=ไม่ผ่านการตรวจสอบขั้นต้น(C)", "3=ไม่ผ่านการตรวจสอบจากสปสช.(C)", "4=ผ่านการตรวจสอบจากสปสช.(A)", "5=บันทึกข้อมูลไม่ผ่านการตรวจสอบที่แก้ไขแล้ว", "6=บันทึกของข้อมูลเก่าที่ขอแก้ไข e-Pac", "7=บันทึกของข้อมูลเก่าที่ขออุทธรณ์", "Z=ข้อมูลที่ส่ง e-Pac ไม่ทันวันตัดยอด", "X=ข้อมูลถูกยกเลิก", "V=ไม่ผ่านการตรวจสอบจากสปสช.(C) กรณีอุทธรณ์"})
        Me.cboStatus.Location = New System.Drawing.Point(21, 129)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(293, 24)
        Me.cboStatus.TabIndex = 323
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(414, 465)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(276, 13)
        Me.Label11.TabIndex = 332
        Me.Label11.Text = "บันทึกข้อมูลไม่ผ่านการตรวจสอบ\บันทึกข้อมูลขอแก้ e-Pac"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(231, 465)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(155, 13)
        Me.Label10.TabIndex = 331
        Me.Label10.Text = "ผ่านการตรวจสอบจากสปสช. (A)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 462)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 13)
        Me.Label9.TabIndex = 330
        Me.Label9.Text = "ไม่ผ่านการตรวจสอบจากสปสช. (C)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(355, 440)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 13)
        Me.Label8.TabIndex = 329
        Me.Label8.Text = "ไม่ผ่านการตรวจสอบขั้นต้น"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightGray
        Me._eClaim_Panel1.SetColorI(Me.Panel6, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel6, System.Drawing.Color.Empty)
        Me.Panel6.Location = New System.Drawing.Point(392, 462)
        Me.Panel6.Name = "Panel6"
        Me._eClaim_Panel1.SetOrientation(Me.Panel6, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel6.Size = New System.Drawing.Size(17, 17)
        Me.Panel6.TabIndex = 328
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.PaleTurquoise
        Me._eClaim_Panel1.SetColorI(Me.Panel5, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel5, System.Drawing.Color.Empty)
        Me.Panel5.Location = New System.Drawing.Point(211, 462)
        Me.Panel5.Name = "Panel5"
        Me._eClaim_Panel1.SetOrientation(Me.Panel5, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel5.Size = New System.Drawing.Size(17, 17)
        Me.Panel5.TabIndex = 327
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightSalmon
        Me._eClaim_Panel1.SetColorI(Me.Panel4, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel4, System.Drawing.Color.Empty)
        Me.Panel4.Location = New System.Drawing.Point(12, 461)
        Me.Panel4.Name = "Panel4"
        Me._eClaim_Panel1.SetOrientation(Me.Panel4, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel4.Size = New System.Drawing.Size(17, 17)
        Me.Panel4.TabIndex = 326
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightPink
        Me._eClaim_Panel1.SetColorI(Me.Panel3, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel3, System.Drawing.Color.Empty)
        Me.Panel3.Location = New System.Drawing.Point(335, 439)
        Me.Panel3.Name = "Panel3"
        Me._eClaim_Panel1.SetOrientation(Me.Panel3, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel3.Size = New System.Drawing.Size(17, 17)
        Me.Panel3.TabIndex = 325
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(231, 440)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 324
        Me.Label7.Text = "ส่งไปยังสปสช."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Khaki
        Me._eClaim_Panel1.SetColorI(Me.Panel2, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel2, System.Drawing.Color.Empty)
        Me.Panel2.Location = New System.Drawing.Point(211, 439)
        Me.Panel2.Name = "Panel2"
        Me._eClaim_Panel1.SetOrientation(Me.Panel2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel2.Size = New System.Drawing.Size(17, 17)
        Me.Panel2.TabIndex = 323
        '
        'cmdSearchData
        '
        Me.cmdSearchData.Image = My.Resources.Resources.btn_find
        Me.cmdSearchData.Location = New System.Drawing.Point(607, 167)
        Me.cmdSearchData.Name = "cmdSearchData"
        Me.cmdSearchData.Size = New System.Drawing.Size(75, 23)
        Me.cmdSearchData.TabIndex = 325
        Me.cmdSearchData.Text = "ค้นหา"
        Me.cmdSearchData.UseVisualStyleBackColor = True
        '
        'lsvResult
        '
        Me.lsvResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.GridLines = True
        Me.lsvResult.Location = New System.Drawing.Point(12, 196)
        Me.lsvResult.MultiSelect = False
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(860, 235)
        Me.lsvResult.TabIndex = 327
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 177)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(375, 16)
        Me.Label6.TabIndex = 320
        Me.Label6.Text = "แสดงข้อมูลจากการค้นหา(คลิกรายการที่ต้องการแก้ไขที่ตารางด้านล่าง)"
        '
        'txtClaimCode
        '
        Me.txtClaimCode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtClaimCode.Location = New System.Drawing.Point(411, 52)
        Me.txtClaimCode.MaxLength = 12
        Me.txtClaimCode.Name = "txtClaimCode"
        Me.txtClaimCode.Size = New System.Drawing.Size(132, 22)
        Me.txtClaimCode.TabIndex = 317
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(408, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 14)
        Me.Label4.TabIndex = 318
        Me.Label4.Text = "รหัส Claim Code :"
        '
        'date1
        '
        '
        '
        '
        Me.date1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.date1.DropDownCalendar.Name = ""
        Me.date1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.date1.DropDownCalendar.TabIndex = 0
        Me.date1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.date1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.date1.IsNullDate = True
        Me.date1.Location = New System.Drawing.Point(116, 83)
        Me.date1.Name = "date1"
        Me.date1.ShowNullButton = True
        Me.date1.Size = New System.Drawing.Size(101, 22)
        Me.date1.TabIndex = 319
        '
        'lblDateType
        '
        Me.lblDateType.AutoSize = True
        Me.lblDateType.BackColor = System.Drawing.Color.Transparent
        Me.lblDateType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblDateType.Location = New System.Drawing.Point(18, 86)
        Me.lblDateType.Name = "lblDateType"
        Me.lblDateType.Size = New System.Drawing.Size(98, 14)
        Me.lblDateType.TabIndex = 316
        Me.lblDateType.Text = "วันที่เข้ารับบริการ :"
        '
        'txtHN
        '
        Me.txtHN.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHN.Location = New System.Drawing.Point(159, 52)
        Me.txtHN.MaxLength = 15
        Me.txtHN.Name = "txtHN"
        Me.txtHN.Size = New System.Drawing.Size(119, 22)
        Me.txtHN.TabIndex = 311
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(156, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 14)
        Me.Label2.TabIndex = 314
        Me.Label2.Text = "เลขประจำตัวผู้ป่วย(HN) :"
        '
        'txtID_Card
        '
        Me.txtID_Card.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID_Card.Location = New System.Drawing.Point(21, 52)
        Me.txtID_Card.Mask = "0-0000-00000-00-0"
        Me.txtID_Card.Name = "txtID_Card"
        Me.txtID_Card.Size = New System.Drawing.Size(132, 22)
        Me.txtID_Card.TabIndex = 309
        Me.txtID_Card.Text = "0000000000000"
        Me.txtID_Card.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(18, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 14)
        Me.Label5.TabIndex = 312
        Me.Label5.Text = "เลขประจำตัวประชาชน :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 16)
        Me.Label1.TabIndex = 309
        Me.Label1.Text = "เงื่อนไขการค้นหา"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(796, 457)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 305
        Me.cmdClose.Text = " ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmSearchDataOPDandIPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 489)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSearchDataOPDandIPD"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ค้นหาข้อมูลผู้ป่วย"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtID_Card As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDateType As System.Windows.Forms.Label
    Friend WithEvents txtHN As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents date1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtClaimCode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents cmdSearchData As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents txtAN As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents date2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboPage As System.Windows.Forms.ComboBox
    Friend WithEvents lblResultCount As System.Windows.Forms.Label
    Friend WithEvents cmdDeleteAll As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dgvResult As System.Windows.Forms.DataGridView
    Friend WithEvents cboAE As System.Windows.Forms.ComboBox
    Friend WithEvents lblAE As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ComboInscl1 As _eClaim.Framework.WinApp.ComboInscl
    Friend WithEvents txtREP As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents dgcClaimNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcPid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcFname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcLname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcHN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDateAdmit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTimeAdmit As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
