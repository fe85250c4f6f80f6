<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttachment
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
        Me.PanelMainDrug = New System.Windows.Forms.Panel
        Me.lblLimitSize = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAttach = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.cmdClose = New System.Windows.Forms.Button
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMainDrug.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMainDrug
        '
        Me.PanelMainDrug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.PanelMainDrug, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMainDrug, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMainDrug.Controls.Add(Me.lblLimitSize)
        Me.PanelMainDrug.Controls.Add(Me.Label1)
        Me.PanelMainDrug.Controls.Add(Me.btnAttach)
        Me.PanelMainDrug.Controls.Add(Me.btnDelete)
        Me.PanelMainDrug.Controls.Add(Me.ListView1)
        Me.PanelMainDrug.Controls.Add(Me.cmdClose)
        Me.PanelMainDrug.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PanelMainDrug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainDrug.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainDrug.Name = "PanelMainDrug"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMainDrug, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMainDrug.Size = New System.Drawing.Size(402, 262)
        Me.PanelMainDrug.TabIndex = 0
        '
        'lblLimitSize
        '
        Me.lblLimitSize.AutoSize = True
        Me.lblLimitSize.BackColor = System.Drawing.Color.Transparent
        Me.lblLimitSize.Location = New System.Drawing.Point(236, 192)
        Me.lblLimitSize.Name = "lblLimitSize"
        Me.lblLimitSize.Size = New System.Drawing.Size(45, 13)
        Me.lblLimitSize.TabIndex = 323
        Me.lblLimitSize.Text = "1000KB"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(13, 192)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 13)
        Me.Label1.TabIndex = 322
        Me.Label1.Text = "-ไฟล์ที่รองรับ jpg, png, pdf ขนาดไม่เกินไฟล์ละ"
        '
        'btnAttach
        '
        Me.btnAttach.Image = My.Resources.Resources.btn_add
        Me.btnAttach.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAttach.Location = New System.Drawing.Point(214, 209)
        Me.btnAttach.Name = "btnAttach"
        Me.btnAttach.Size = New System.Drawing.Size(85, 23)
        Me.btnAttach.TabIndex = 321
        Me.btnAttach.Text = "เพิ่มรายการ"
        Me.btnAttach.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAttach.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Image = My.Resources.Resources.btn_del
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(305, 209)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(85, 23)
        Me.btnDelete.TabIndex = 320
        Me.btnDelete.Text = "ลบรายการ"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.Location = New System.Drawing.Point(11, 12)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(378, 177)
        Me.ListView1.TabIndex = 318
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(315, 233)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 24)
        Me.cmdClose.TabIndex = 317
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmAttachment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 262)
        Me.Controls.Add(Me.PanelMainDrug)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmAttachment"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายการอวัยวะเทียม/อุปกรณ์บำบัดรักษา"
        Me.PanelMainDrug.ResumeLayout(False)
        Me.PanelMainDrug.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMainDrug As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAttach As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblLimitSize As System.Windows.Forms.Label
End Class
