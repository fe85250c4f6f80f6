<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportREP2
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
        Me.PanelResult = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSumReccord = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDelayEpac = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtNotResult = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtResult = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtNotResultDeny = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.lbCurrentProgress = New System.Windows.Forms.Label
        Me.pgbImport = New System.Windows.Forms.ProgressBar
        Me.btnImportREP = New System.Windows.Forms.Button
        Me.btnImport43file = New System.Windows.Forms.Button
        Me.sbr1 = New System.Windows.Forms.StatusBar
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.ExpTree1 = New ExpTreeLib.ExpTree
        Me.lv1 = New System.Windows.Forms.ListView
        Me.ColumnHeaderName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderSize = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderType = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderModifyDate = New System.Windows.Forms.ColumnHeader
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelResult.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelResult
        '
        Me.PanelResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.PanelResult, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.PanelResult, System.Drawing.Color.Empty)
        Me.PanelResult.Controls.Add(Me.Label5)
        Me.PanelResult.Controls.Add(Me.txtSumReccord)
        Me.PanelResult.Controls.Add(Me.Label7)
        Me.PanelResult.Controls.Add(Me.txtDelayEpac)
        Me.PanelResult.Controls.Add(Me.txtNotResult)
        Me.PanelResult.Controls.Add(Me.txtResult)
        Me.PanelResult.Controls.Add(Me.txtNotResultDeny)
        Me.PanelResult.Controls.Add(Me.Label4)
        Me.PanelResult.Controls.Add(Me.Label84)
        Me.PanelResult.Location = New System.Drawing.Point(629, 54)
        Me.PanelResult.Name = "PanelResult"
        Me._eClaim_Panel1.SetOrientation(Me.PanelResult, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.PanelResult.Size = New System.Drawing.Size(273, 247)
        Me.PanelResult.TabIndex = 323
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(3, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(175, 16)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "ข้อมูล e-Pac ไม่ทันวันตัดยอด :"
        Me.Label5.Visible = False
        '
        'txtSumReccord
        '
        Me.txtSumReccord.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtSumReccord.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSumReccord.Location = New System.Drawing.Point(6, 209)
        Me.txtSumReccord.Name = "txtSumReccord"
        Me.txtSumReccord.ReadOnly = True
        Me.txtSumReccord.Size = New System.Drawing.Size(100, 22)
        Me.txtSumReccord.TabIndex = 45
        Me.txtSumReccord.Text = "0"
        Me.txtSumReccord.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSumReccord.UseUpDownAsTab = True
        Me.txtSumReccord.value = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(3, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 16)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "จำนวนข้อมูล ทั้งหมด :"
        '
        'txtDelayEpac
        '
        Me.txtDelayEpac.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtDelayEpac.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDelayEpac.Location = New System.Drawing.Point(6, 150)
        Me.txtDelayEpac.Name = "txtDelayEpac"
        Me.txtDelayEpac.ReadOnly = True
        Me.txtDelayEpac.Size = New System.Drawing.Size(100, 22)
        Me.txtDelayEpac.TabIndex = 43
        Me.txtDelayEpac.Text = "0"
        Me.txtDelayEpac.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDelayEpac.UseUpDownAsTab = True
        Me.txtDelayEpac.value = 0
        Me.txtDelayEpac.Visible = False
        '
        'txtNotResult
        '
        Me.txtNotResult.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtNotResult.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtNotResult.Location = New System.Drawing.Point(6, 91)
        Me.txtNotResult.Name = "txtNotResult"
        Me.txtNotResult.ReadOnly = True
        Me.txtNotResult.Size = New System.Drawing.Size(100, 22)
        Me.txtNotResult.TabIndex = 42
        Me.txtNotResult.Text = "0"
        Me.txtNotResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNotResult.UseUpDownAsTab = True
        Me.txtNotResult.value = 0
        '
        'txtResult
        '
        Me.txtResult.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtResult.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtResult.Location = New System.Drawing.Point(6, 30)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ReadOnly = True
        Me.txtResult.Size = New System.Drawing.Size(100, 22)
        Me.txtResult.TabIndex = 41
        Me.txtResult.Text = "0"
        Me.txtResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtResult.UseUpDownAsTab = True
        Me.txtResult.value = 0
        '
        'txtNotResultDeny
        '
        Me.txtNotResultDeny.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtNotResultDeny.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtNotResultDeny.Location = New System.Drawing.Point(6, 209)
        Me.txtNotResultDeny.Name = "txtNotResultDeny"
        Me.txtNotResultDeny.ReadOnly = True
        Me.txtNotResultDeny.Size = New System.Drawing.Size(100, 22)
        Me.txtNotResultDeny.TabIndex = 40
        Me.txtNotResultDeny.Text = "0"
        Me.txtNotResultDeny.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNotResultDeny.UseUpDownAsTab = True
        Me.txtNotResultDeny.value = 0
        Me.txtNotResultDeny.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 16)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "ข้อมูลไม่ผ่านการตรวจสอบขั้นต้น จากสปสช. :"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(3, 11)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(235, 16)
        Me.Label84.TabIndex = 36
        Me.Label84.Text = "ข้อมูลผ่านการตรวจสอบขั้นต้น จากสปสช. :"
        '
        'Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.DataGridView1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.PanelResult)
        Me.Panel1.Controls.Add(Me.lbCurrentProgress)
        Me.Panel1.Controls.Add(Me.pgbImport)
        Me.Panel1.Controls.Add(Me.btnImportREP)
        Me.Panel1.Controls.Add(Me.btnImport43file)
        Me.Panel1.Controls.Add(Me.sbr1)
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.Panel1.Size = New System.Drawing.Size(1016, 656)
        Me.Panel1.TabIndex = 200
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(15, 323)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(989, 271)
        Me.DataGridView1.TabIndex = 325
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(626, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 16)
        Me.Label3.TabIndex = 324
        Me.Label3.Text = "สถานะข้อมูลนำเข้า"
        '
        'lbCurrentProgress
        '
        Me.lbCurrentProgress.AutoSize = True
        Me.lbCurrentProgress.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentProgress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbCurrentProgress.Location = New System.Drawing.Point(12, 597)
        Me.lbCurrentProgress.Name = "lbCurrentProgress"
        Me.lbCurrentProgress.Size = New System.Drawing.Size(105, 16)
        Me.lbCurrentProgress.TabIndex = 322
        Me.lbCurrentProgress.Text = "Current Progress"
        Me.lbCurrentProgress.Visible = False
        '
        'pgbImport
        '
        Me.pgbImport.Location = New System.Drawing.Point(14, 613)
        Me.pgbImport.Name = "pgbImport"
        Me.pgbImport.Size = New System.Drawing.Size(833, 20)
        Me.pgbImport.TabIndex = 321
        Me.pgbImport.Visible = False
        '
        'btnImportREP
        '
        Me.btnImportREP.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnImportREP.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_transfer
        Me.btnImportREP.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportREP.Location = New System.Drawing.Point(853, 611)
        Me.btnImportREP.Name = "btnImportREP"
        Me.btnImportREP.Size = New System.Drawing.Size(75, 25)
        Me.btnImportREP.TabIndex = 320
        Me.btnImportREP.Text = "   นำเข้า"
        Me.btnImportREP.UseVisualStyleBackColor = True
        '
        'btnImport43file
        '
        Me.btnImport43file.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnImport43file.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_transfer
        Me.btnImport43file.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport43file.Location = New System.Drawing.Point(753, 411)
        Me.btnImport43file.Name = "btnImport43file"
        Me.btnImport43file.Size = New System.Drawing.Size(75, 25)
        Me.btnImport43file.TabIndex = 326
        Me.btnImport43file.Text = "   นำเข้า43"
        Me.btnImport43file.UseVisualStyleBackColor = True
        '
        'sbr1
        '
        Me.sbr1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbr1.Location = New System.Drawing.Point(0, 638)
        Me.sbr1.Name = "sbr1"
        Me.sbr1.Size = New System.Drawing.Size(1016, 18)
        Me.sbr1.TabIndex = 319
        Me.sbr1.Text = "Ready"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdExit.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_exit_mini
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdExit.Location = New System.Drawing.Point(929, 611)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 25)
        Me.cmdExit.TabIndex = 318
        Me.cmdExit.Text = " ปิด"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(253, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 16)
        Me.Label2.TabIndex = 315
        Me.Label2.Text = "เลือกไฟล์ที่ต้องการนำเข้า"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(15, 35)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(131, 16)
        Me.Label52.TabIndex = 314
        Me.Label52.Text = "เลือกโฟลเดอร์ที่เก็บไฟล์"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SplitContainer1.Location = New System.Drawing.Point(15, 54)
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
        Me.SplitContainer1.Size = New System.Drawing.Size(610, 247)
        Me.SplitContainer1.SplitterDistance = 237
        Me.SplitContainer1.TabIndex = 313
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExpTree1.Location = New System.Drawing.Point(0, 0)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(234, 247)
        Me.ExpTree1.TabIndex = 2
        '
        'lv1
        '
        Me.lv1.CheckBoxes = True
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderName, Me.ColumnHeaderSize, Me.ColumnHeaderType, Me.ColumnHeaderModifyDate})
        Me.lv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv1.Location = New System.Drawing.Point(0, 0)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(369, 247)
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
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Button1.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_transfer
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(853, 588)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 25)
        Me.Button1.TabIndex = 327
        Me.Button1.Text = "   นำเข้า43แฟ้ม"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 16)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "รับข้อมูลผู้ป่วย จากสปสช."
        '
        'frmImportREP2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 656)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImportREP2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "นำเข้าข้อมูลผู้ป่วยใน"
        Me.PanelResult.ResumeLayout(False)
        Me.PanelResult.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelResult As System.Windows.Forms.Panel
    Friend WithEvents txtSumReccord As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDelayEpac As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtNotResult As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtResult As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtNotResultDeny As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbCurrentProgress As System.Windows.Forms.Label
    Friend WithEvents pgbImport As System.Windows.Forms.ProgressBar
    Friend WithEvents btnImportREP As System.Windows.Forms.Button
    Friend WithEvents btnImport43file As System.Windows.Forms.Button
    Friend WithEvents sbr1 As System.Windows.Forms.StatusBar
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderModifyDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
