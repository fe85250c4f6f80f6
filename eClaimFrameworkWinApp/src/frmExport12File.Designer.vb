<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport12File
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
        Me.cmdExport = New System.Windows.Forms.Button()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.lbCurrentProgress = New System.Windows.Forms.Label()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.pgbExp = New System.Windows.Forms.ProgressBar()
        Me.sbr1 = New System.Windows.Forms.StatusBar()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ExpTree1 = New ExpTreeLib.ExpTree()
        Me.PanelMain.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdExport
        '
        Me.cmdExport.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdExport.Image = My.Resources.Resources.btn_transfer
        Me.cmdExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExport.Location = New System.Drawing.Point(210, 307)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(135, 25)
        Me.cmdExport.TabIndex = 0
        Me.cmdExport.Text = " ส่งออกข้อมูล 16 แฟ้ม"
        Me.cmdExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'PanelMain
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMain.Controls.Add(Me.lbCurrentProgress)
        Me.PanelMain.Controls.Add(Me.cmdExit)
        Me.PanelMain.Controls.Add(Me.pgbExp)
        Me.PanelMain.Controls.Add(Me.sbr1)
        Me.PanelMain.Controls.Add(Me.Label52)
        Me.PanelMain.Controls.Add(Me.Panel1)
        Me.PanelMain.Controls.Add(Me.cmdExport)
        Me.PanelMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.PanelMain.Size = New System.Drawing.Size(411, 356)
        Me.PanelMain.TabIndex = 199
        '
        'lbCurrentProgress
        '
        Me.lbCurrentProgress.AutoSize = True
        Me.lbCurrentProgress.BackColor = System.Drawing.Color.Transparent
        Me.lbCurrentProgress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lbCurrentProgress.Location = New System.Drawing.Point(5, 293)
        Me.lbCurrentProgress.Name = "lbCurrentProgress"
        Me.lbCurrentProgress.Size = New System.Drawing.Size(105, 16)
        Me.lbCurrentProgress.TabIndex = 320
        Me.lbCurrentProgress.Text = "Current Progress"
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdExit.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdExit.Location = New System.Drawing.Point(345, 307)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(60, 25)
        Me.cmdExit.TabIndex = 319
        Me.cmdExit.Text = " ปิด"
        '
        'pgbExp
        '
        Me.pgbExp.Location = New System.Drawing.Point(5, 310)
        Me.pgbExp.Name = "pgbExp"
        Me.pgbExp.Size = New System.Drawing.Size(205, 20)
        Me.pgbExp.TabIndex = 318
        '
        'sbr1
        '
        Me.sbr1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbr1.Location = New System.Drawing.Point(0, 338)
        Me.sbr1.Name = "sbr1"
        Me.sbr1.Size = New System.Drawing.Size(411, 18)
        Me.sbr1.TabIndex = 316
        Me.sbr1.Text = "Ready"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 21)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(228, 16)
        Me.Label52.TabIndex = 312
        Me.Label52.Text = "เลือกไดร์ที่เก็บไฟล์(ส่งออกข้อมูล 16 แฟ้ม)"
        '
        'Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.Empty)
        Me.Panel1.Controls.Add(Me.ExpTree1)
        Me.Panel1.Location = New System.Drawing.Point(12, 40)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel1.Size = New System.Drawing.Size(387, 250)
        Me.Panel1.TabIndex = 1
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExpTree1.Location = New System.Drawing.Point(0, 0)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(387, 250)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.MyComputer
        Me.ExpTree1.TabIndex = 3
        '
        'frmExport12File
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(411, 356)
        Me.Controls.Add(Me.PanelMain)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExport12File"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ส่งออกข้อมูล 16 แฟ้ม"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents sbr1 As System.Windows.Forms.StatusBar
    Friend WithEvents pgbExp As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lbCurrentProgress As System.Windows.Forms.Label
End Class
