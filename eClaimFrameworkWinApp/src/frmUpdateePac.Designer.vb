<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateePac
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
        Me.components = New System.ComponentModel.Container()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lsvResult = New System.Windows.Forms.ListView()
        Me.colHN = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColDateAdm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colTimeAdm = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colResult = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnImportXml = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.pnlMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.pnlMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.lsvResult)
        Me.pnlMain.Controls.Add(Me.btnImportXml)
        Me.pnlMain.Controls.Add(Me.btnBrowse)
        Me.pnlMain.Controls.Add(Me.txtFileName)
        Me.pnlMain.Controls.Add(Me.cmdClose)
        Me.pnlMain.Controls.Add(Me.Label52)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me._eClaim_Panel1.SetOrientation(Me.pnlMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.pnlMain.Size = New System.Drawing.Size(514, 265)
        Me.pnlMain.TabIndex = 0
        '
        'lsvResult
        '
        Me.lsvResult.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colHN, Me.ColDateAdm, Me.colTimeAdm, Me.colResult})
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.GridLines = True
        Me.lsvResult.Location = New System.Drawing.Point(12, 125)
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(490, 126)
        Me.lsvResult.TabIndex = 324
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        '
        'colHN
        '
        Me.colHN.Text = "HN"
        Me.colHN.Width = 76
        '
        'ColDateAdm
        '
        Me.ColDateAdm.Text = "Date Admit"
        Me.ColDateAdm.Width = 73
        '
        'colTimeAdm
        '
        Me.colTimeAdm.Text = "Time Admit"
        Me.colTimeAdm.Width = 76
        '
        'colResult
        '
        Me.colResult.Text = ""
        Me.colResult.Width = 180
        '
        'btnImportXml
        '
        Me.btnImportXml.Image = My.Resources.Resources.btn_transfer
        Me.btnImportXml.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportXml.Location = New System.Drawing.Point(173, 85)
        Me.btnImportXml.Name = "btnImportXml"
        Me.btnImportXml.Size = New System.Drawing.Size(92, 23)
        Me.btnImportXml.TabIndex = 323
        Me.btnImportXml.Text = "นำเข้าข้อมูล"
        Me.btnImportXml.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnImportXml.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = My.Resources.Resources.btn_browse
        Me.btnBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowse.Location = New System.Drawing.Point(310, 47)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 322
        Me.btnBrowse.Text = "     Browse.."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtFileName.Location = New System.Drawing.Point(138, 49)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.Size = New System.Drawing.Size(166, 20)
        Me.txtFileName.TabIndex = 321
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(274, 85)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 320
        Me.cmdClose.Text = "ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(149, 16)
        Me.Label52.TabIndex = 319
        Me.Label52.Text = "ขอแก้ไขข้อมูล e-Appeal"
        '
        'frmUpdateePac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 265)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmUpdateePac"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmUpdateTableOffline"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents btnImportXml As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents colHN As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDateAdm As System.Windows.Forms.ColumnHeader
    Friend WithEvents colTimeAdm As System.Windows.Forms.ColumnHeader
    Friend WithEvents colResult As System.Windows.Forms.ColumnHeader
End Class
