<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackupRestoreDatabase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackupRestoreDatabase))
        Me._eClaim_Panel1 = New Framework.Components._eClaim_Panel(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.pgbBackup = New System.Windows.Forms.ProgressBar
        Me.cmdBackupAcc = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.pgbRestore = New System.Windows.Forms.ProgressBar
        Me.btnRestoreDatabase = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.pnlMain.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.pnlMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.pnlMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.cmdClose)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.TabControl1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me._eClaim_Panel1.SetOrientation(Me.pnlMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.pnlMain.Size = New System.Drawing.Size(403, 222)
        Me.pnlMain.TabIndex = 0
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(282, 192)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 317
        Me.cmdClose.Text = " ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(23, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 16)
        Me.Label2.TabIndex = 320
        Me.Label2.Text = "สำรองฐานข้อมูล / นำกลับฐานข้อมูล"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(54, 55)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(307, 131)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.TabPage1, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.TabPage1, System.Drawing.Color.Empty)
        Me.TabPage1.Controls.Add(Me.pgbBackup)
        Me.TabPage1.Controls.Add(Me.cmdBackupAcc)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me._eClaim_Panel1.SetOrientation(Me.TabPage1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(299, 105)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "สำรองฐานข้อมูล"
        '
        'pgbBackup
        '
        Me.pgbBackup.Location = New System.Drawing.Point(6, 76)
        Me.pgbBackup.Maximum = 20
        Me.pgbBackup.Name = "pgbBackup"
        Me.pgbBackup.Size = New System.Drawing.Size(287, 23)
        Me.pgbBackup.TabIndex = 317
        Me.pgbBackup.Visible = False
        '
        'cmdBackupAcc
        '
        Me.cmdBackupAcc.Image = CType(resources.GetObject("cmdBackupAcc.Image"), System.Drawing.Image)
        Me.cmdBackupAcc.Location = New System.Drawing.Point(110, 17)
        Me.cmdBackupAcc.Name = "cmdBackupAcc"
        Me.cmdBackupAcc.Size = New System.Drawing.Size(94, 50)
        Me.cmdBackupAcc.TabIndex = 316
        Me.cmdBackupAcc.Text = "สำรองฐานข้อมูล"
        Me.cmdBackupAcc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdBackupAcc.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.TabPage2, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.TabPage2, System.Drawing.Color.Empty)
        Me.TabPage2.Controls.Add(Me.pgbRestore)
        Me.TabPage2.Controls.Add(Me.btnRestoreDatabase)
        Me.TabPage2.Controls.Add(Me.btnBrowse)
        Me.TabPage2.Controls.Add(Me.txtFileName)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me._eClaim_Panel1.SetOrientation(Me.TabPage2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(299, 105)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "นำกลับฐานข้อมูล"
        '
        'pgbRestore
        '
        Me.pgbRestore.Location = New System.Drawing.Point(6, 76)
        Me.pgbRestore.Name = "pgbRestore"
        Me.pgbRestore.Size = New System.Drawing.Size(287, 23)
        Me.pgbRestore.TabIndex = 324
        Me.pgbRestore.Visible = False
        '
        'btnRestoreDatabase
        '
        Me.btnRestoreDatabase.Image = CType(resources.GetObject("btnRestoreDatabase.Image"), System.Drawing.Image)
        Me.btnRestoreDatabase.Location = New System.Drawing.Point(65, 34)
        Me.btnRestoreDatabase.Name = "btnRestoreDatabase"
        Me.btnRestoreDatabase.Size = New System.Drawing.Size(95, 40)
        Me.btnRestoreDatabase.TabIndex = 323
        Me.btnRestoreDatabase.Text = "นำกลับฐานข้อมูล"
        Me.btnRestoreDatabase.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRestoreDatabase.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = My.Resources.Resources.btn_browse
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse.Location = New System.Drawing.Point(202, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 322
        Me.btnBrowse.Text = "Browse.."
        Me.btnBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFileName.Location = New System.Drawing.Point(30, 12)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(166, 20)
        Me.txtFileName.TabIndex = 321
        '
        'frmBackupRestoreDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 222)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBackupRestoreDatabase"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmBackupRestoreDatabase"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As Framework.Components._eClaim_Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdBackupAcc As System.Windows.Forms.Button
    Friend WithEvents btnRestoreDatabase As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pgbBackup As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbRestore As System.Windows.Forms.ProgressBar

End Class
