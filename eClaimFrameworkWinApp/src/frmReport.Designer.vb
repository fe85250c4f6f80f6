<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()><Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class frmReport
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
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelHmain = New System.Windows.Forms.Panel
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtREP = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cboStatusData = New System.Windows.Forms.ComboBox
        Me.cmdClear = New System.Windows.Forms.Button
        Me.cboInscl = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtNumRW = New System.Windows.Forms.TextBox
        Me.cboCompare = New System.Windows.Forms.ComboBox
        Me.chkRW = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkNoteDate = New System.Windows.Forms.CheckBox
        Me.datesave2 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.Label16 = New System.Windows.Forms.Label
        Me.datesave1 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.chkDsc = New System.Windows.Forms.CheckBox
        Me.dateDsc2 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.Label15 = New System.Windows.Forms.Label
        Me.dateDsc1 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.chkAdm = New System.Windows.Forms.CheckBox
        Me.dateAdm2 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.Label11 = New System.Windows.Forms.Label
        Me.dateAdm1 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.chkAE = New System.Windows.Forms.CheckBox
        Me.chkHC = New System.Windows.Forms.CheckBox
        Me.cmdFind = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtID_Card = New System.Windows.Forms.MaskedTextBox
        Me.cboPersonType = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdExp = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lsvResult = New System.Windows.Forms.ListView
        Me.PanelData = New System.Windows.Forms.Panel
        Me.lblHcodeName = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDataOPD = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDataIPD = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAllData = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PanelType = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PanelMain.SuspendLayout()
        Me.PanelHmain.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PanelData.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.PanelHmain)
        Me.PanelMain.Controls.Add(Me.Panel3)
        Me.PanelMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMain.Size = New System.Drawing.Size(937, 624)
        Me.PanelMain.TabIndex = 199
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(439, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 16)
        Me.Label1.TabIndex = 313
        Me.Label1.Text = "รายงาน"
        '
        'PanelHmain
        '
        Me.PanelHmain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.PanelHmain, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.PanelHmain, System.Drawing.Color.Empty)
        Me.PanelHmain.Controls.Add(Me.Label17)
        Me.PanelHmain.Controls.Add(Me.txtREP)
        Me.PanelHmain.Controls.Add(Me.Label14)
        Me.PanelHmain.Controls.Add(Me.Label13)
        Me.PanelHmain.Controls.Add(Me.cboStatusData)
        Me.PanelHmain.Controls.Add(Me.cmdClear)
        Me.PanelHmain.Controls.Add(Me.cboInscl)
        Me.PanelHmain.Controls.Add(Me.GroupBox6)
        Me.PanelHmain.Controls.Add(Me.GroupBox2)
        Me.PanelHmain.Controls.Add(Me.GroupBox5)
        Me.PanelHmain.Controls.Add(Me.cmdFind)
        Me.PanelHmain.Controls.Add(Me.GroupBox1)
        Me.PanelHmain.Location = New System.Drawing.Point(28, 72)
        Me.PanelHmain.Name = "PanelHmain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelHmain, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelHmain.Size = New System.Drawing.Size(885, 164)
        Me.PanelHmain.TabIndex = 332
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label17.Location = New System.Drawing.Point(412, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 16)
        Me.Label17.TabIndex = 331
        Me.Label17.Text = "เลขที่ REP :"
        '
        'txtREP
        '
        Me.txtREP.Location = New System.Drawing.Point(493, 62)
        Me.txtREP.MaxLength = 7
        Me.txtREP.Name = "txtREP"
        Me.txtREP.Size = New System.Drawing.Size(100, 20)
        Me.txtREP.TabIndex = 330
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label14.Location = New System.Drawing.Point(715, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 16)
        Me.Label14.TabIndex = 329
        Me.Label14.Text = "สิทธิ"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(527, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 16)
        Me.Label13.TabIndex = 328
        Me.Label13.Text = "สถานะข้อมูล"
        '
        'cboStatusData
        '
        Me.cboStatusData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatusData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cboStatusData.FormattingEnabled = True
        Me.cboStatusData.Items.AddRange(New Object() {"ทั้งหมด", "0=ผ่านการตรวจสอบขั้นต้น รอส่ง", "1=ส่งไปยังสปสช.", "2=ไม่ผ่านการตรวจสอบขั้นต้น(C)", "3=ไม่ผ่านการตรวจสอบจากสปสช.(C)", "4=ผ่านการตรวจสอบจากสปสช.(A)"})
        Me.cboStatusData.Location = New System.Drawing.Point(526, 25)
        Me.cboStatusData.Name = "cboStatusData"
        Me.cboStatusData.Size = New System.Drawing.Size(182, 21)
        Me.cboStatusData.TabIndex = 9
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(628, 128)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(75, 23)
        Me.cmdClear.TabIndex = 257
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cboInscl
        '
        Me.cboInscl.FormattingEnabled = True
        Me.cboInscl.Items.AddRange(New Object() {"", "สิทธิ UC", "สิทธิอื่นๆ"})
        Me.cboInscl.Location = New System.Drawing.Point(718, 25)
        Me.cboInscl.Name = "cboInscl"
        Me.cboInscl.Size = New System.Drawing.Size(82, 21)
        Me.cboInscl.TabIndex = 256
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtNumRW)
        Me.GroupBox6.Controls.Add(Me.cboCompare)
        Me.GroupBox6.Controls.Add(Me.chkRW)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(376, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(144, 42)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "RW"
        '
        'txtNumRW
        '
        Me.txtNumRW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtNumRW.Location = New System.Drawing.Point(82, 17)
        Me.txtNumRW.Name = "txtNumRW"
        Me.txtNumRW.Size = New System.Drawing.Size(55, 20)
        Me.txtNumRW.TabIndex = 10
        '
        'cboCompare
        '
        Me.cboCompare.FormattingEnabled = True
        Me.cboCompare.Items.AddRange(New Object() {"<", ">", "="})
        Me.cboCompare.Location = New System.Drawing.Point(29, 16)
        Me.cboCompare.Name = "cboCompare"
        Me.cboCompare.Size = New System.Drawing.Size(51, 21)
        Me.cboCompare.TabIndex = 9
        '
        'chkRW
        '
        Me.chkRW.AutoSize = True
        Me.chkRW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chkRW.Location = New System.Drawing.Point(11, 19)
        Me.chkRW.Name = "chkRW"
        Me.chkRW.Size = New System.Drawing.Size(15, 14)
        Me.chkRW.TabIndex = 0
        Me.chkRW.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkNoteDate)
        Me.GroupBox2.Controls.Add(Me.datesave2)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.datesave1)
        Me.GroupBox2.Controls.Add(Me.chkDsc)
        Me.GroupBox2.Controls.Add(Me.dateDsc2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.dateDsc1)
        Me.GroupBox2.Controls.Add(Me.chkAdm)
        Me.GroupBox2.Controls.Add(Me.dateAdm2)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.dateAdm1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 97)
        Me.GroupBox2.TabIndex = 255
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ช่วงเวลา"
        '
        'chkNoteDate
        '
        Me.chkNoteDate.AutoSize = True
        Me.chkNoteDate.Location = New System.Drawing.Point(7, 67)
        Me.chkNoteDate.Name = "chkNoteDate"
        Me.chkNoteDate.Size = New System.Drawing.Size(121, 20)
        Me.chkNoteDate.TabIndex = 347
        Me.chkNoteDate.Text = "วันที่บันทึกข้อมูล :"
        Me.chkNoteDate.UseVisualStyleBackColor = True
        '
        'datesave2
        '
        Me.datesave2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.datesave2.DropDownCalendar.Name = ""
        Me.datesave2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.datesave2.DropDownCalendar.TabIndex = 0
        Me.datesave2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.datesave2.Enabled = False
        Me.datesave2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.datesave2.IsNullDate = True
        Me.datesave2.Location = New System.Drawing.Point(264, 67)
        Me.datesave2.Name = "datesave2"
        Me.datesave2.ShowNullButton = True
        Me.datesave2.Size = New System.Drawing.Size(101, 22)
        Me.datesave2.TabIndex = 346
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(238, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 345
        Me.Label16.Text = "ถึง"
        '
        'datesave1
        '
        Me.datesave1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.datesave1.DropDownCalendar.Name = ""
        Me.datesave1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.datesave1.DropDownCalendar.TabIndex = 0
        Me.datesave1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.datesave1.Enabled = False
        Me.datesave1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.datesave1.IsNullDate = True
        Me.datesave1.Location = New System.Drawing.Point(134, 67)
        Me.datesave1.Name = "datesave1"
        Me.datesave1.ShowNullButton = True
        Me.datesave1.Size = New System.Drawing.Size(101, 22)
        Me.datesave1.TabIndex = 344
        '
        'chkDsc
        '
        Me.chkDsc.AutoSize = True
        Me.chkDsc.Location = New System.Drawing.Point(7, 43)
        Me.chkDsc.Name = "chkDsc"
        Me.chkDsc.Size = New System.Drawing.Size(102, 20)
        Me.chkDsc.TabIndex = 343
        Me.chkDsc.Text = "วันที่จำหน่าย :"
        Me.chkDsc.UseVisualStyleBackColor = True
        '
        'dateDsc2
        '
        Me.dateDsc2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateDsc2.DropDownCalendar.Name = ""
        Me.dateDsc2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateDsc2.DropDownCalendar.TabIndex = 0
        Me.dateDsc2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dateDsc2.Enabled = False
        Me.dateDsc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateDsc2.IsNullDate = True
        Me.dateDsc2.Location = New System.Drawing.Point(264, 43)
        Me.dateDsc2.Name = "dateDsc2"
        Me.dateDsc2.ShowNullButton = True
        Me.dateDsc2.Size = New System.Drawing.Size(101, 22)
        Me.dateDsc2.TabIndex = 342
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(238, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 16)
        Me.Label15.TabIndex = 341
        Me.Label15.Text = "ถึง"
        '
        'dateDsc1
        '
        Me.dateDsc1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateDsc1.DropDownCalendar.Name = ""
        Me.dateDsc1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateDsc1.DropDownCalendar.TabIndex = 0
        Me.dateDsc1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dateDsc1.Enabled = False
        Me.dateDsc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateDsc1.IsNullDate = True
        Me.dateDsc1.Location = New System.Drawing.Point(134, 43)
        Me.dateDsc1.Name = "dateDsc1"
        Me.dateDsc1.ShowNullButton = True
        Me.dateDsc1.Size = New System.Drawing.Size(101, 22)
        Me.dateDsc1.TabIndex = 340
        '
        'chkAdm
        '
        Me.chkAdm.AutoSize = True
        Me.chkAdm.Location = New System.Drawing.Point(7, 19)
        Me.chkAdm.Name = "chkAdm"
        Me.chkAdm.Size = New System.Drawing.Size(127, 20)
        Me.chkAdm.TabIndex = 339
        Me.chkAdm.Text = "วันที่เข้ารับบริการ :"
        Me.chkAdm.UseVisualStyleBackColor = True
        '
        'dateAdm2
        '
        Me.dateAdm2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAdm2.DropDownCalendar.Name = ""
        Me.dateAdm2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAdm2.DropDownCalendar.TabIndex = 0
        Me.dateAdm2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dateAdm2.Enabled = False
        Me.dateAdm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateAdm2.IsNullDate = True
        Me.dateAdm2.Location = New System.Drawing.Point(264, 19)
        Me.dateAdm2.Name = "dateAdm2"
        Me.dateAdm2.ShowNullButton = True
        Me.dateAdm2.Size = New System.Drawing.Size(101, 22)
        Me.dateAdm2.TabIndex = 338
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(238, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 16)
        Me.Label11.TabIndex = 337
        Me.Label11.Text = "ถึง"
        '
        'dateAdm1
        '
        Me.dateAdm1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.dateAdm1.DropDownCalendar.Name = ""
        Me.dateAdm1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.dateAdm1.DropDownCalendar.TabIndex = 0
        Me.dateAdm1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2007
        Me.dateAdm1.Enabled = False
        Me.dateAdm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dateAdm1.IsNullDate = True
        Me.dateAdm1.Location = New System.Drawing.Point(134, 19)
        Me.dateAdm1.Name = "dateAdm1"
        Me.dateAdm1.ShowNullButton = True
        Me.dateAdm1.Size = New System.Drawing.Size(101, 22)
        Me.dateAdm1.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkAE)
        Me.GroupBox5.Controls.Add(Me.chkHC)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(314, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(51, 42)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "AE"
        '
        'chkAE
        '
        Me.chkAE.AutoSize = True
        Me.chkAE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chkAE.Location = New System.Drawing.Point(6, 21)
        Me.chkAE.Name = "chkAE"
        Me.chkAE.Size = New System.Drawing.Size(40, 17)
        Me.chkAE.TabIndex = 0
        Me.chkAE.Text = "AE"
        Me.chkAE.UseVisualStyleBackColor = True
        '
        'chkHC
        '
        Me.chkHC.AutoSize = True
        Me.chkHC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.chkHC.Location = New System.Drawing.Point(62, 21)
        Me.chkHC.Name = "chkHC"
        Me.chkHC.Size = New System.Drawing.Size(41, 17)
        Me.chkHC.TabIndex = 1
        Me.chkHC.Text = "HC"
        Me.chkHC.UseVisualStyleBackColor = True
        Me.chkHC.Visible = False
        '
        'cmdFind
        '
        Me.cmdFind.Image = My.Resources.Resources.btn_find
        Me.cmdFind.Location = New System.Drawing.Point(547, 128)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(75, 23)
        Me.cmdFind.TabIndex = 9
        Me.cmdFind.Text = "   ค้นหา"
        Me.cmdFind.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtID_Card)
        Me.GroupBox1.Controls.Add(Me.cboPersonType)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 50)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ประเภทผู้ป่วย"
        '
        'txtID_Card
        '
        Me.txtID_Card.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID_Card.Location = New System.Drawing.Point(157, 21)
        Me.txtID_Card.Mask = "0-0000-00000-00-0"
        Me.txtID_Card.Name = "txtID_Card"
        Me.txtID_Card.Size = New System.Drawing.Size(125, 22)
        Me.txtID_Card.TabIndex = 1
        Me.txtID_Card.Text = "0000000000000"
        Me.txtID_Card.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePrompt
        '
        'cboPersonType
        '
        Me.cboPersonType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cboPersonType.FormattingEnabled = True
        Me.cboPersonType.Items.AddRange(New Object() {"ทั้งหมด", "ผู้ป่วยนอก", "ผู้ป่วยใน", "รายบุคคล", "OP Refer"})
        Me.cboPersonType.Location = New System.Drawing.Point(7, 20)
        Me.cboPersonType.Name = "cboPersonType"
        Me.cboPersonType.Size = New System.Drawing.Size(144, 24)
        Me.cboPersonType.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.Panel3, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel3, System.Drawing.Color.Empty)
        Me.Panel3.Controls.Add(Me.cmdClose)
        Me.Panel3.Controls.Add(Me.cmdExp)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.lsvResult)
        Me.Panel3.Controls.Add(Me.PanelData)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Location = New System.Drawing.Point(14, 23)
        Me.Panel3.Name = "Panel3"
        Me._eClaim_Panel1.SetOrientation(Me.Panel3, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel3.Size = New System.Drawing.Size(913, 591)
        Me.Panel3.TabIndex = 334
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(808, 546)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 23)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = " ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdExp
        '
        Me.cmdExp.Image = My.Resources.Resources.btn_transfer
        Me.cmdExp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExp.Location = New System.Drawing.Point(808, 517)
        Me.cmdExp.Name = "cmdExp"
        Me.cmdExp.Size = New System.Drawing.Size(90, 23)
        Me.cmdExp.TabIndex = 14
        Me.cmdExp.Text = "ส่งข้อมูลออก"
        Me.cmdExp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExp.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 16)
        Me.Label3.TabIndex = 333
        Me.Label3.Text = "เงื่อนไขการเรียกดูข้อมูล :"
        '
        'lsvResult
        '
        Me.lsvResult.BackColor = System.Drawing.SystemColors.Window
        Me.lsvResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.GridLines = True
        Me.lsvResult.Location = New System.Drawing.Point(14, 212)
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(885, 296)
        Me.lsvResult.TabIndex = 10
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        '
        'PanelData
        '
        Me.PanelData.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.PanelData, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.PanelData, System.Drawing.Color.Empty)
        Me.PanelData.Controls.Add(Me.lblHcodeName)
        Me.PanelData.Controls.Add(Me.Label6)
        Me.PanelData.Location = New System.Drawing.Point(14, 3)
        Me.PanelData.Name = "PanelData"
        Me._eClaim_Panel1.SetOrientation(Me.PanelData, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelData.Size = New System.Drawing.Size(885, 28)
        Me.PanelData.TabIndex = 331
        '
        'lblHcodeName
        '
        Me.lblHcodeName.AutoSize = True
        Me.lblHcodeName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblHcodeName.ForeColor = System.Drawing.Color.Blue
        Me.lblHcodeName.Location = New System.Drawing.Point(412, 6)
        Me.lblHcodeName.Name = "lblHcodeName"
        Me.lblHcodeName.Size = New System.Drawing.Size(86, 16)
        Me.lblHcodeName.TabIndex = 327
        Me.lblHcodeName.Text = "ชื่อโรงพยาบาล"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(318, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 16)
        Me.Label6.TabIndex = 326
        Me.Label6.Text = "โรงพยาบาล :"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.Panel4, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel4, System.Drawing.Color.Empty)
        Me.Panel4.Controls.Add(Me.GroupBox3)
        Me.Panel4.Location = New System.Drawing.Point(14, 512)
        Me.Panel4.Name = "Panel4"
        Me._eClaim_Panel1.SetOrientation(Me.Panel4, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel4.Size = New System.Drawing.Size(788, 66)
        Me.Panel4.TabIndex = 335
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtDataOPD)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtDataIPD)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtAllData)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(19, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(766, 52)
        Me.GroupBox3.TabIndex = 258
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "สรุปจำนวนข้อมูล"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(707, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 16)
        Me.Label9.TabIndex = 342
        Me.Label9.Text = "รายการ"
        '
        'txtDataOPD
        '
        Me.txtDataOPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataOPD.Location = New System.Drawing.Point(632, 17)
        Me.txtDataOPD.MaxLength = 20
        Me.txtDataOPD.Name = "txtDataOPD"
        Me.txtDataOPD.ReadOnly = True
        Me.txtDataOPD.Size = New System.Drawing.Size(75, 22)
        Me.txtDataOPD.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(525, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 16)
        Me.Label10.TabIndex = 340
        Me.Label10.Text = "ข้อมูลผู้ป่วยนอก :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(445, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 16)
        Me.Label7.TabIndex = 339
        Me.Label7.Text = "รายการ"
        '
        'txtDataIPD
        '
        Me.txtDataIPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataIPD.Location = New System.Drawing.Point(369, 17)
        Me.txtDataIPD.MaxLength = 20
        Me.txtDataIPD.Name = "txtDataIPD"
        Me.txtDataIPD.ReadOnly = True
        Me.txtDataIPD.Size = New System.Drawing.Size(75, 22)
        Me.txtDataIPD.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(273, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 337
        Me.Label8.Text = "ข้อมูลผู้ป่วยใน :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(181, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(54, 16)
        Me.Label5.TabIndex = 336
        Me.Label5.Text = "รายการ"
        '
        'txtAllData
        '
        Me.txtAllData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllData.Location = New System.Drawing.Point(104, 16)
        Me.txtAllData.MaxLength = 20
        Me.txtAllData.Name = "txtAllData"
        Me.txtAllData.ReadOnly = True
        Me.txtAllData.Size = New System.Drawing.Size(75, 22)
        Me.txtAllData.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 16)
        Me.Label2.TabIndex = 334
        Me.Label2.Text = "ข้อมูลมีทั้งหมด :"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.Empty)
        Me.Panel1.Location = New System.Drawing.Point(6, 28)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel1.Size = New System.Drawing.Size(770, 145)
        Me.Panel1.TabIndex = 4
        '
        'PanelType
        '
        Me.PanelType.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.PanelType, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.PanelType, System.Drawing.Color.Empty)
        Me.PanelType.Location = New System.Drawing.Point(6, 376)
        Me.PanelType.Name = "PanelType"
        Me._eClaim_Panel1.SetOrientation(Me.PanelType, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelType.Size = New System.Drawing.Size(770, 68)
        Me.PanelType.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.Panel2, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel2, System.Drawing.Color.Empty)
        Me.Panel2.Location = New System.Drawing.Point(6, 199)
        Me.Panel2.Name = "Panel2"
        Me._eClaim_Panel1.SetOrientation(Me.Panel2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel2.Size = New System.Drawing.Size(770, 149)
        Me.Panel2.TabIndex = 5
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label151.ForeColor = System.Drawing.Color.Maroon
        Me.Label151.Location = New System.Drawing.Point(6, 180)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(126, 16)
        Me.Label151.TabIndex = 9
        Me.Label151.Text = "ข้อมูลด้านหน่วยบริการ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(6, 357)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 16)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "ข้อมูลประเภทการจำหน่าย"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(6, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "ข้อมูลทั่วไปผู้ป่วยใน"
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 624)
        Me.Controls.Add(Me.PanelMain)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายงานสรปจำนวน"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelHmain.ResumeLayout(False)
        Me.PanelHmain.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.PanelData.ResumeLayout(False)
        Me.PanelData.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents cmdExp As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelHmain As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents PanelType As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboPersonType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDataOPD As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDataIPD As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAllData As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtID_Card As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dateAdm1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents lblHcodeName As System.Windows.Forms.Label
    Friend WithEvents dateAdm2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboStatusData As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNumRW As System.Windows.Forms.TextBox
    Friend WithEvents cboCompare As System.Windows.Forms.ComboBox
    Friend WithEvents chkRW As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAE As System.Windows.Forms.CheckBox
    Friend WithEvents chkHC As System.Windows.Forms.CheckBox
    Friend WithEvents cboInscl As System.Windows.Forms.ComboBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkAdm As System.Windows.Forms.CheckBox
    Friend WithEvents chkDsc As System.Windows.Forms.CheckBox
    Friend WithEvents dateDsc2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dateDsc1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents chkNoteDate As System.Windows.Forms.CheckBox
    Friend WithEvents datesave2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents datesave1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtREP As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
End Class
