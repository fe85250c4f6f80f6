<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidateData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValidateData))
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.cmdExp = New System.Windows.Forms.Button
        Me.lblNotResult = New System.Windows.Forms.Label
        Me.lblResult = New System.Windows.Forms.Label
        Me.lblData = New System.Windows.Forms.Label
        Me.cmdShowData = New System.Windows.Forms.Button
        Me.PanelPrograss = New System.Windows.Forms.Panel
        Me.cmdPause = New System.Windows.Forms.Button
        Me.ProgressBar4 = New System.Windows.Forms.ProgressBar
        Me.Label96 = New System.Windows.Forms.Label
        Me.lsvData = New System.Windows.Forms.ListView
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lsvNotResult = New System.Windows.Forms.ListView
        Me.cboValidate = New System.Windows.Forms.ComboBox
        Me.cmdValidate = New System.Windows.Forms.Button
        Me.lsvResult = New System.Windows.Forms.ListView
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me._eClaim_Panel2 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PanelMain.SuspendLayout()
        Me.PanelPrograss.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel2
        '
        Me._eClaim_Panel2.SetColorI(Me.PanelMain, System.Drawing.Color.Empty)
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        '_eClaim_Panel2
        '
        Me._eClaim_Panel2.SetColorII(Me.PanelMain, System.Drawing.Color.Empty)
        Me.PanelMain.Controls.Add(Me.cmdExp)
        Me.PanelMain.Controls.Add(Me.lblNotResult)
        Me.PanelMain.Controls.Add(Me.lblResult)
        Me.PanelMain.Controls.Add(Me.lblData)
        Me.PanelMain.Controls.Add(Me.cmdShowData)
        Me.PanelMain.Controls.Add(Me.PanelPrograss)
        Me.PanelMain.Controls.Add(Me.lsvData)
        Me.PanelMain.Controls.Add(Me.Label3)
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.lsvNotResult)
        Me.PanelMain.Controls.Add(Me.cboValidate)
        Me.PanelMain.Controls.Add(Me.cmdValidate)
        Me.PanelMain.Controls.Add(Me.lsvResult)
        Me.PanelMain.Controls.Add(Me.Label6)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.cmdClose)
        Me.PanelMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel2.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.PanelMain.Size = New System.Drawing.Size(789, 708)
        Me.PanelMain.TabIndex = 200
        '
        'cmdExp
        '
        Me.cmdExp.Image = My.Resources.Resources.btn_transfer
        Me.cmdExp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExp.Location = New System.Drawing.Point(604, 681)
        Me.cmdExp.Name = "cmdExp"
        Me.cmdExp.Size = New System.Drawing.Size(90, 23)
        Me.cmdExp.TabIndex = 335
        Me.cmdExp.Text = "ส่งข้อมูลออก"
        Me.cmdExp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExp.UseVisualStyleBackColor = True
        '
        'lblNotResult
        '
        Me.lblNotResult.AutoSize = True
        Me.lblNotResult.BackColor = System.Drawing.Color.Transparent
        Me.lblNotResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblNotResult.Location = New System.Drawing.Point(637, 474)
        Me.lblNotResult.Name = "lblNotResult"
        Me.lblNotResult.Size = New System.Drawing.Size(48, 14)
        Me.lblNotResult.TabIndex = 334
        Me.lblNotResult.Text = "จำนวน :"
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.BackColor = System.Drawing.Color.Transparent
        Me.lblResult.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblResult.Location = New System.Drawing.Point(637, 264)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(48, 14)
        Me.lblResult.TabIndex = 333
        Me.lblResult.Text = "จำนวน :"
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.BackColor = System.Drawing.Color.Transparent
        Me.lblData.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblData.Location = New System.Drawing.Point(637, 56)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(48, 14)
        Me.lblData.TabIndex = 332
        Me.lblData.Text = "จำนวน :"
        '
        'cmdShowData
        '
        Me.cmdShowData.Image = CType(resources.GetObject("cmdShowData.Image"), System.Drawing.Image)
        Me.cmdShowData.Location = New System.Drawing.Point(619, 30)
        Me.cmdShowData.Name = "cmdShowData"
        Me.cmdShowData.Size = New System.Drawing.Size(75, 23)
        Me.cmdShowData.TabIndex = 331
        Me.cmdShowData.Text = "LoadData"
        Me.cmdShowData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdShowData.UseVisualStyleBackColor = True
        '
        'PanelPrograss
        '
        Me._eClaim_Panel2.SetColorI(Me.PanelPrograss, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorI(Me.PanelPrograss, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelPrograss, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me._eClaim_Panel2.SetColorII(Me.PanelPrograss, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelPrograss.Controls.Add(Me.cmdPause)
        Me.PanelPrograss.Controls.Add(Me.ProgressBar4)
        Me.PanelPrograss.Controls.Add(Me.Label96)
        Me.PanelPrograss.Location = New System.Drawing.Point(222, 219)
        Me.PanelPrograss.Name = "PanelPrograss"
        Me._eClaim_Panel2.SetOrientation(Me.PanelPrograss, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me._eClaim_Panel1.SetOrientation(Me.PanelPrograss, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.PanelPrograss.Size = New System.Drawing.Size(377, 113)
        Me.PanelPrograss.TabIndex = 330
        Me.PanelPrograss.Visible = False
        '
        'cmdPause
        '
        Me.cmdPause.Image = My.Resources.Resources.btn_cancel
        Me.cmdPause.Location = New System.Drawing.Point(267, 74)
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.Size = New System.Drawing.Size(75, 23)
        Me.cmdPause.TabIndex = 306
        Me.cmdPause.Text = "หยุด"
        Me.cmdPause.UseVisualStyleBackColor = True
        '
        'ProgressBar4
        '
        Me.ProgressBar4.Location = New System.Drawing.Point(29, 26)
        Me.ProgressBar4.Name = "ProgressBar4"
        Me.ProgressBar4.Size = New System.Drawing.Size(313, 23)
        Me.ProgressBar4.Step = 1
        Me.ProgressBar4.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar4.TabIndex = 6
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(26, 5)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(32, 13)
        Me.Label96.TabIndex = 5
        Me.Label96.Text = "ข้อมูล"
        '
        'lsvData
        '
        Me.lsvData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvData.FullRowSelect = True
        Me.lsvData.GridLines = True
        Me.lsvData.Location = New System.Drawing.Point(12, 73)
        Me.lsvData.Name = "lsvData"
        Me.lsvData.Size = New System.Drawing.Size(763, 187)
        Me.lsvData.TabIndex = 329
        Me.lsvData.UseCompatibleStateImageBehavior = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 328
        Me.Label3.Text = "แสดงข้อมูล"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 472)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(238, 16)
        Me.Label2.TabIndex = 325
        Me.Label2.Text = "แสดงข้อมูลไม่ผ่านการตรวจสอบข้อมูลขั้นต้น"
        '
        'lsvNotResult
        '
        Me.lsvNotResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvNotResult.FullRowSelect = True
        Me.lsvNotResult.GridLines = True
        Me.lsvNotResult.Location = New System.Drawing.Point(12, 491)
        Me.lsvNotResult.Name = "lsvNotResult"
        Me.lsvNotResult.Size = New System.Drawing.Size(763, 187)
        Me.lsvNotResult.TabIndex = 324
        Me.lsvNotResult.UseCompatibleStateImageBehavior = False
        '
        'cboValidate
        '
        Me.cboValidate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboValidate.FormattingEnabled = True
        Me.cboValidate.Location = New System.Drawing.Point(15, 30)
        Me.cboValidate.Name = "cboValidate"
        Me.cboValidate.Size = New System.Drawing.Size(597, 21)
        Me.cboValidate.TabIndex = 323
        '
        'cmdValidate
        '
        Me.cmdValidate.Image = My.Resources.Resources.btn_validate
        Me.cmdValidate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdValidate.Location = New System.Drawing.Point(700, 30)
        Me.cmdValidate.Name = "cmdValidate"
        Me.cmdValidate.Size = New System.Drawing.Size(75, 23)
        Me.cmdValidate.TabIndex = 322
        Me.cmdValidate.Text = "ตรวจสอบ"
        Me.cmdValidate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdValidate.UseVisualStyleBackColor = True
        '
        'lsvResult
        '
        Me.lsvResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.GridLines = True
        Me.lsvResult.Location = New System.Drawing.Point(14, 282)
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(763, 187)
        Me.lsvResult.TabIndex = 321
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(224, 16)
        Me.Label6.TabIndex = 320
        Me.Label6.Text = "แสดงข้อมูลผ่านการตรวจสอบข้อมูลขั้นต้น"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 16)
        Me.Label1.TabIndex = 309
        Me.Label1.Text = "การตรวจสอบข้อมูลขั้นต้น"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(700, 681)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 305
        Me.cmdClose.Text = "ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmValidateData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 708)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmValidateData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ตรวจสอบข้อมูลขั้นต้น"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelPrograss.ResumeLayout(False)
        Me.PanelPrograss.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents cmdValidate As System.Windows.Forms.Button
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cboValidate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lsvNotResult As System.Windows.Forms.ListView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lsvData As System.Windows.Forms.ListView
    Friend WithEvents PanelPrograss As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar4 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents cmdShowData As System.Windows.Forms.Button
    Friend WithEvents _eClaim_Panel2 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdPause As System.Windows.Forms.Button
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents lblNotResult As System.Windows.Forms.Label
    Friend WithEvents cmdExp As System.Windows.Forms.Button
End Class
