<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocter))
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.lsvDocter = New System.Windows.Forms.ListView
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSpecialist = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDocName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDocCode = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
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
        Me.pnlMain.Controls.Add(Me.cmdClose)
        Me.pnlMain.Controls.Add(Me.cmdSave)
        Me.pnlMain.Controls.Add(Me.cmdDelete)
        Me.pnlMain.Controls.Add(Me.lsvDocter)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.txtSpecialist)
        Me.pnlMain.Controls.Add(Me.txtDocName)
        Me.pnlMain.Controls.Add(Me.txtDocCode)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me._eClaim_Panel1.SetOrientation(Me.pnlMain, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.pnlMain.Size = New System.Drawing.Size(481, 359)
        Me.pnlMain.TabIndex = 0
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(386, 333)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 315
        Me.cmdClose.Text = " ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.btn_save
        Me.cmdSave.Location = New System.Drawing.Point(305, 126)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 314
        Me.cmdSave.Text = "   บันทึก"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = My.Resources.Resources.btn_del
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(386, 126)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 313
        Me.cmdDelete.Text = "  ลบ"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'lsvDocter
        '
        Me.lsvDocter.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lsvDocter.FullRowSelect = True
        Me.lsvDocter.GridLines = True
        Me.lsvDocter.Location = New System.Drawing.Point(20, 155)
        Me.lsvDocter.Name = "lsvDocter"
        Me.lsvDocter.Size = New System.Drawing.Size(441, 174)
        Me.lsvDocter.TabIndex = 312
        Me.lsvDocter.UseCompatibleStateImageBehavior = False
        Me.lsvDocter.View = System.Windows.Forms.View.Details
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(76, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "ชื่อ-นามสกุล"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(76, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "สาขา"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(76, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "รหัสแพทย์"
        '
        'txtSpecialist
        '
        Me.txtSpecialist.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtSpecialist.Location = New System.Drawing.Point(149, 92)
        Me.txtSpecialist.Name = "txtSpecialist"
        Me.txtSpecialist.Size = New System.Drawing.Size(167, 22)
        Me.txtSpecialist.TabIndex = 2
        Me.txtSpecialist.UseUpDownAsTab = True
        Me.txtSpecialist.value = resources.GetObject("txtSpecialist.vaule")
        '
        'txtDocName
        '
        Me.txtDocName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDocName.Location = New System.Drawing.Point(149, 64)
        Me.txtDocName.Name = "txtDocName"
        Me.txtDocName.Size = New System.Drawing.Size(167, 22)
        Me.txtDocName.TabIndex = 1
        Me.txtDocName.UseUpDownAsTab = True
        Me.txtDocName.value = resources.GetObject("txtDocName.vaule")
        '
        'txtDocCode
        '
        Me.txtDocCode.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDocCode.Location = New System.Drawing.Point(149, 36)
        Me.txtDocCode.Name = "txtDocCode"
        Me.txtDocCode.Size = New System.Drawing.Size(167, 22)
        Me.txtDocCode.TabIndex = 0
        Me.txtDocCode.UseUpDownAsTab = True
        Me.txtDocCode.value = resources.GetObject("txtDocCode.vaule")
        '
        'frmDocter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(481, 359)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDocter"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "จัดการข้อมูลแพทย์"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents txtSpecialist As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDocName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDocCode As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lsvDocter As System.Windows.Forms.ListView
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
