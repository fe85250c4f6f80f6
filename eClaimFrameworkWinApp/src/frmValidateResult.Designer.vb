<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidateResult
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
        Me.pnlValidateResult = New System.Windows.Forms.Panel()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.lsvDenyResult = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lsvValidateResult = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdCloseValidateResultPanel = New System.Windows.Forms.Button()
        Me.pnlValidateResult.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlValidateResult
        '
        Me.pnlValidateResult.BackColor = System.Drawing.Color.White
        Me.pnlValidateResult.Controls.Add(Me.Label57)
        Me.pnlValidateResult.Controls.Add(Me.lsvDenyResult)
        Me.pnlValidateResult.Controls.Add(Me.lsvValidateResult)
        Me.pnlValidateResult.Controls.Add(Me.cmdCloseValidateResultPanel)
        Me.pnlValidateResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlValidateResult.Location = New System.Drawing.Point(0, 0)
        Me.pnlValidateResult.Name = "pnlValidateResult"
        Me.pnlValidateResult.Size = New System.Drawing.Size(588, 403)
        Me.pnlValidateResult.TabIndex = 1020
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(12, 191)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 309
        Me.Label57.Text = "Deny/Warning"
        '
        'lsvDenyResult
        '
        Me.lsvDenyResult.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader5})
        Me.lsvDenyResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvDenyResult.FullRowSelect = True
        Me.lsvDenyResult.GridLines = True
        Me.lsvDenyResult.Location = New System.Drawing.Point(12, 209)
        Me.lsvDenyResult.Name = "lsvDenyResult"
        Me.lsvDenyResult.ShowItemToolTips = True
        Me.lsvDenyResult.Size = New System.Drawing.Size(563, 148)
        Me.lsvDenyResult.TabIndex = 308
        Me.lsvDenyResult.UseCompatibleStateImageBehavior = False
        Me.lsvDenyResult.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "รหัส Deny"
        Me.ColumnHeader4.Width = 66
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "รหัสรายการ"
        Me.ColumnHeader6.Width = 73
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "รายการ"
        Me.ColumnHeader5.Width = 500
        '
        'lsvValidateResult
        '
        Me.lsvValidateResult.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lsvValidateResult.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvValidateResult.FullRowSelect = True
        Me.lsvValidateResult.GridLines = True
        Me.lsvValidateResult.Location = New System.Drawing.Point(12, 12)
        Me.lsvValidateResult.Name = "lsvValidateResult"
        Me.lsvValidateResult.ShowItemToolTips = True
        Me.lsvValidateResult.Size = New System.Drawing.Size(563, 173)
        Me.lsvValidateResult.TabIndex = 307
        Me.lsvValidateResult.UseCompatibleStateImageBehavior = False
        Me.lsvValidateResult.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "รหัส"
        Me.ColumnHeader1.Width = 51
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "รายการ"
        Me.ColumnHeader2.Width = 324
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "แนวทางการแก้ไข"
        Me.ColumnHeader3.Width = 285
        '
        'cmdCloseValidateResultPanel
        '
        Me.cmdCloseValidateResultPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCloseValidateResultPanel.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdCloseValidateResultPanel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCloseValidateResultPanel.Location = New System.Drawing.Point(500, 374)
        Me.cmdCloseValidateResultPanel.Name = "cmdCloseValidateResultPanel"
        Me.cmdCloseValidateResultPanel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCloseValidateResultPanel.TabIndex = 306
        Me.cmdCloseValidateResultPanel.Text = " ปิด"
        Me.cmdCloseValidateResultPanel.UseVisualStyleBackColor = True
        '
        'frmValidateResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 403)
        Me.Controls.Add(Me.pnlValidateResult)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmValidateResult"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmValidateResult"
        Me.TopMost = True
        Me.pnlValidateResult.ResumeLayout(False)
        Me.pnlValidateResult.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlValidateResult As System.Windows.Forms.Panel
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents lsvDenyResult As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsvValidateResult As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdCloseValidateResultPanel As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
End Class
