Partial Class frmImport12File
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.btnDeleteAll = New System.Windows.Forms.Button()
        Me.chkImportDuplicate = New System.Windows.Forms.CheckBox()
        Me.btnPrevalidate = New System.Windows.Forms.Button()
        Me.rbFileTypeDbf = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbFileTypeText = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboInscl = New _eClaim.Framework.WinApp.ComboInscl()
        Me.chkIP = New System.Windows.Forms.CheckBox()
        Me.chkOP = New System.Windows.Forms.CheckBox()
        Me.chkOnlyUC = New System.Windows.Forms.CheckBox()
        Me.lbCurrentProgress = New System.Windows.Forms.Label()
        Me.pgbImport = New System.Windows.Forms.ProgressBar()
        Me.btnImport12 = New System.Windows.Forms.Button()
        Me.sbr1 = New System.Windows.Forms.StatusBar()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ExpTree1 = New ExpTreeLib.ExpTree()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeaderName = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderSize = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderType = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderModifyDate = New System.Windows.Forms.ColumnHeader()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chkORF = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tipImportDuplicate = New System.Windows.Forms.ToolTip(Me.components)
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.btnDeleteAll)
        Me.PanelMain.Controls.Add(Me.chkImportDuplicate)
        Me.PanelMain.Controls.Add(Me.btnPrevalidate)
        Me.PanelMain.Controls.Add(Me.rbFileTypeDbf)
        Me.PanelMain.Controls.Add(Me.Label4)
        Me.PanelMain.Controls.Add(Me.rbFileTypeText)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.cboInscl)
        Me.PanelMain.Controls.Add(Me.chkIP)
        Me.PanelMain.Controls.Add(Me.chkOP)
        Me.PanelMain.Controls.Add(Me.chkOnlyUC)
        Me.PanelMain.Controls.Add(Me.lbCurrentProgress)
        Me.PanelMain.Controls.Add(Me.pgbImport)
        Me.PanelMain.Controls.Add(Me.btnImport12)
        Me.PanelMain.Controls.Add(Me.sbr1)
        Me.PanelMain.Controls.Add(Me.cmdExit)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.SplitContainer1)
        Me.PanelMain.Controls.Add(Me.Label52)
        Me.PanelMain.Controls.Add(Me.chkORF)
        Me.PanelMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.PanelMain.Size = New System.Drawing.Size(845, 582)
        Me.PanelMain.TabIndex = 199
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Image = My.Resources.Resources.btn_del
        Me.btnDeleteAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteAll.Location = New System.Drawing.Point(16, 480)
        Me.btnDeleteAll.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(195, 31)
        Me.btnDeleteAll.TabIndex = 331
        Me.btnDeleteAll.Text = "ลบข้อมูล 16 แฟ้มทั้งหมด"
        Me.btnDeleteAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteAll.UseVisualStyleBackColor = True
        '
        'chkImportDuplicate
        '
        Me.chkImportDuplicate.AutoSize = True
        Me.chkImportDuplicate.BackColor = System.Drawing.Color.Transparent
        Me.chkImportDuplicate.Location = New System.Drawing.Point(343, 486)
        Me.chkImportDuplicate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkImportDuplicate.Name = "chkImportDuplicate"
        Me.chkImportDuplicate.Size = New System.Drawing.Size(107, 21)
        Me.chkImportDuplicate.TabIndex = 330
        Me.chkImportDuplicate.Text = "นำเข้าข้อมูลซ้ำ"
        Me.chkImportDuplicate.UseVisualStyleBackColor = False
        '
        'btnPrevalidate
        '
        Me.btnPrevalidate.Image = My.Resources.Resources.btn_validate
        Me.btnPrevalidate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrevalidate.Location = New System.Drawing.Point(469, 480)
        Me.btnPrevalidate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPrevalidate.Name = "btnPrevalidate"
        Me.btnPrevalidate.Size = New System.Drawing.Size(145, 31)
        Me.btnPrevalidate.TabIndex = 329
        Me.btnPrevalidate.Text = "ตรวจสอบข้อมูล"
        Me.btnPrevalidate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrevalidate.UseVisualStyleBackColor = True
        '
        'rbFileTypeDbf
        '
        Me.rbFileTypeDbf.AutoSize = True
        Me.rbFileTypeDbf.BackColor = System.Drawing.Color.Transparent
        Me.rbFileTypeDbf.Checked = True
        Me.rbFileTypeDbf.Location = New System.Drawing.Point(268, 15)
        Me.rbFileTypeDbf.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbFileTypeDbf.Name = "rbFileTypeDbf"
        Me.rbFileTypeDbf.Size = New System.Drawing.Size(56, 21)
        Me.rbFileTypeDbf.TabIndex = 328
        Me.rbFileTypeDbf.TabStop = True
        Me.rbFileTypeDbf.Text = "DBF"
        Me.rbFileTypeDbf.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(152, 15)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 20)
        Me.Label4.TabIndex = 327
        Me.Label4.Text = "ชนิดของไฟล์"
        '
        'rbFileTypeText
        '
        Me.rbFileTypeText.AutoSize = True
        Me.rbFileTypeText.BackColor = System.Drawing.Color.Transparent
        Me.rbFileTypeText.Location = New System.Drawing.Point(337, 15)
        Me.rbFileTypeText.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbFileTypeText.Name = "rbFileTypeText"
        Me.rbFileTypeText.Size = New System.Drawing.Size(56, 21)
        Me.rbFileTypeText.TabIndex = 326
        Me.rbFileTypeText.TabStop = True
        Me.rbFileTypeText.Text = "Text"
        Me.rbFileTypeText.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(487, 442)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 18)
        Me.Label3.TabIndex = 325
        Me.Label3.Text = "ประเภทข้อมูล"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(487, 405)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 18)
        Me.Label2.TabIndex = 324
        Me.Label2.Text = "สิทธิประโยชน์"
        '
        'cboInscl
        '
        Me.cboInscl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboInscl.Enable_Selectall = False
        Me.cboInscl.FormattingEnabled = True
        Me.cboInscl.Location = New System.Drawing.Point(600, 401)
        Me.cboInscl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboInscl.Name = "cboInscl"
        Me.cboInscl.Right_id = ""
        Me.cboInscl.Size = New System.Drawing.Size(228, 24)
        Me.cboInscl.TabIndex = 323
        '
        'chkIP
        '
        Me.chkIP.AutoSize = True
        Me.chkIP.BackColor = System.Drawing.Color.Transparent
        Me.chkIP.Checked = True
        Me.chkIP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIP.Location = New System.Drawing.Point(764, 444)
        Me.chkIP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkIP.Name = "chkIP"
        Me.chkIP.Size = New System.Drawing.Size(42, 21)
        Me.chkIP.TabIndex = 321
        Me.chkIP.Text = "IP"
        Me.chkIP.UseVisualStyleBackColor = False
        '
        'chkOP
        '
        Me.chkOP.AutoSize = True
        Me.chkOP.BackColor = System.Drawing.Color.Transparent
        Me.chkOP.Checked = True
        Me.chkOP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOP.Location = New System.Drawing.Point(701, 444)
        Me.chkOP.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkOP.Name = "chkOP"
        Me.chkOP.Size = New System.Drawing.Size(50, 21)
        Me.chkOP.TabIndex = 320
        Me.chkOP.Text = "OP"
        Me.chkOP.UseVisualStyleBackColor = False
        '
        'chkOnlyUC
        '
        Me.chkOnlyUC.AutoSize = True
        Me.chkOnlyUC.BackColor = System.Drawing.Color.Transparent
        Me.chkOnlyUC.Location = New System.Drawing.Point(204, 406)
        Me.chkOnlyUC.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkOnlyUC.Name = "chkOnlyUC"
        Me.chkOnlyUC.Size = New System.Drawing.Size(87, 21)
        Me.chkOnlyUC.TabIndex = 319
        Me.chkOnlyUC.Text = "เฉพาะ UC"
        Me.chkOnlyUC.UseVisualStyleBackColor = False
        Me.chkOnlyUC.Visible = False
        '
        'lbCurrentProgress
        '
        Me.lbCurrentProgress.AutoSize = True
        Me.lbCurrentProgress.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentProgress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbCurrentProgress.Location = New System.Drawing.Point(12, 510)
        Me.lbCurrentProgress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCurrentProgress.Name = "lbCurrentProgress"
        Me.lbCurrentProgress.Size = New System.Drawing.Size(134, 21)
        Me.lbCurrentProgress.TabIndex = 318
        Me.lbCurrentProgress.Text = "Current Progress"
        '
        'pgbImport
        '
        Me.pgbImport.Location = New System.Drawing.Point(16, 529)
        Me.pgbImport.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pgbImport.Name = "pgbImport"
        Me.pgbImport.Size = New System.Drawing.Size(813, 25)
        Me.pgbImport.Step = 1
        Me.pgbImport.TabIndex = 317
        '
        'btnImport12
        '
        Me.btnImport12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnImport12.Image = My.Resources.Resources.btn_transfer
        Me.btnImport12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport12.Location = New System.Drawing.Point(621, 480)
        Me.btnImport12.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnImport12.Name = "btnImport12"
        Me.btnImport12.Size = New System.Drawing.Size(100, 31)
        Me.btnImport12.TabIndex = 316
        Me.btnImport12.Text = "   นำเข้า"
        Me.btnImport12.UseVisualStyleBackColor = True
        '
        'sbr1
        '
        Me.sbr1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbr1.Location = New System.Drawing.Point(0, 560)
        Me.sbr1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sbr1.Name = "sbr1"
        Me.sbr1.Size = New System.Drawing.Size(845, 22)
        Me.sbr1.TabIndex = 315
        Me.sbr1.Text = "Ready"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdExit.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdExit.Location = New System.Drawing.Point(729, 480)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(100, 31)
        Me.cmdExit.TabIndex = 314
        Me.cmdExit.Text = "  ปิด"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(333, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 20)
        Me.Label1.TabIndex = 313
        Me.Label1.Text = "แสดงไฟล์ในโฟลเดอร์"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(16, 71)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.SplitContainer1.Panel1, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.SplitContainer1.Panel1, System.Drawing.Color.Empty)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ExpTree1)
        Me._eClaim_Panel1.SetOrientation(Me.SplitContainer1.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        '
        'SplitContainer1.Panel2
        '
        Me._eClaim_Panel1.SetColorI(Me.SplitContainer1.Panel2, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.SplitContainer1.Panel2, System.Drawing.Color.Empty)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lv1)
        Me._eClaim_Panel1.SetOrientation(Me.SplitContainer1.Panel2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.SplitContainer1.Size = New System.Drawing.Size(813, 313)
        Me.SplitContainer1.SplitterDistance = 315
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 312
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExpTree1.Location = New System.Drawing.Point(0, 0)
        Me.ExpTree1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(315, 313)
        Me.ExpTree1.TabIndex = 2
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderName, Me.ColumnHeaderSize, Me.ColumnHeaderType, Me.ColumnHeaderModifyDate})
        Me.lv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.Location = New System.Drawing.Point(0, 0)
        Me.lv1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(493, 313)
        Me.lv1.TabIndex = 6
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderName
        '
        Me.ColumnHeaderName.Text = "Name"
        Me.ColumnHeaderName.Width = 180
        '
        'ColumnHeaderSize
        '
        Me.ColumnHeaderSize.Text = "Size"
        Me.ColumnHeaderSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderSize.Width = 80
        '
        'ColumnHeaderType
        '
        Me.ColumnHeaderType.Text = "Type"
        Me.ColumnHeaderType.Width = 100
        '
        'ColumnHeaderModifyDate
        '
        Me.ColumnHeaderModifyDate.Text = "Modified"
        Me.ColumnHeaderModifyDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderModifyDate.Width = 80
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(16, 48)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(185, 20)
        Me.Label52.TabIndex = 311
        Me.Label52.Text = "เลือกโฟลเดอร์ที่เก็บไฟล์"
        '
        'chkORF
        '
        Me.chkORF.AutoSize = True
        Me.chkORF.BackColor = System.Drawing.Color.Transparent
        Me.chkORF.Location = New System.Drawing.Point(600, 444)
        Me.chkORF.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkORF.Name = "chkORF"
        Me.chkORF.Size = New System.Drawing.Size(89, 21)
        Me.chkORF.TabIndex = 322
        Me.chkORF.Text = "OP Refer"
        Me.chkORF.UseVisualStyleBackColor = False
        '
        'frmImport12File
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 582)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmImport12File"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "at199"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderModifyDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnImport12 As System.Windows.Forms.Button
    Friend WithEvents sbr1 As System.Windows.Forms.StatusBar
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lbCurrentProgress As System.Windows.Forms.Label
    Friend WithEvents pgbImport As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkOnlyUC As System.Windows.Forms.CheckBox
    Friend WithEvents chkIP As System.Windows.Forms.CheckBox
End Class
