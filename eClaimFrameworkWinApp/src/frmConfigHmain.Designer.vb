<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigHmain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigHmain))
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.lblHtype = New System.Windows.Forms.Label
        Me.cboHtype = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboInscl1 = New ComboInscl
        Me.cmdSearchHCode = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtProvinceName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.txtProvinceID = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdCloseHcode = New System.Windows.Forms.Button
        Me.txtHcodeName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtHCode = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdSaveHcode = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.PanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.lblHtype)
        Me.PanelMain.Controls.Add(Me.cboHtype)
        Me.PanelMain.Controls.Add(Me.Label1)
        Me.PanelMain.Controls.Add(Me.ComboInscl1)
        Me.PanelMain.Controls.Add(Me.cmdSearchHCode)
        Me.PanelMain.Controls.Add(Me.Label14)
        Me.PanelMain.Controls.Add(Me.txtProvinceName)
        Me.PanelMain.Controls.Add(Me.Label15)
        Me.PanelMain.Controls.Add(Me.Label52)
        Me.PanelMain.Controls.Add(Me.txtProvinceID)
        Me.PanelMain.Controls.Add(Me.cmdCloseHcode)
        Me.PanelMain.Controls.Add(Me.txtHcodeName)
        Me.PanelMain.Controls.Add(Me.txtHCode)
        Me.PanelMain.Controls.Add(Me.cmdSaveHcode)
        Me.PanelMain.Controls.Add(Me.Label16)
        Me.PanelMain.Controls.Add(Me.Label17)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        Me.PanelMain.Size = New System.Drawing.Size(473, 273)
        Me.PanelMain.TabIndex = 196
        '
        'lblHtype
        '
        Me.lblHtype.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHtype.AutoSize = True
        Me.lblHtype.BackColor = System.Drawing.Color.Transparent
        Me.lblHtype.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHtype.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblHtype.ForeColor = System.Drawing.Color.Black
        Me.lblHtype.Location = New System.Drawing.Point(13, 204)
        Me.lblHtype.Name = "lblHtype"
        Me.lblHtype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHtype.Size = New System.Drawing.Size(181, 16)
        Me.lblHtype.TabIndex = 1054
        Me.lblHtype.Text = "ค่าเริ่มต้นประเภทสถานพยาบาล :"
        '
        'cboHtype
        '
        Me.cboHtype.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboHtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHtype.FormattingEnabled = True
        Me.cboHtype.Location = New System.Drawing.Point(194, 204)
        Me.cboHtype.Name = "cboHtype"
        Me.cboHtype.Size = New System.Drawing.Size(157, 21)
        Me.cboHtype.TabIndex = 1053
        Me.cboHtype.Tag = "0"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(55, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(139, 16)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "ค่าเริ่มต้นสิทธิประโยชน์ :"
        '
        'ComboInscl1
        '
        Me.ComboInscl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboInscl1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboInscl1.Enable_Selectall = False
        Me.ComboInscl1.FormattingEnabled = True
        Me.ComboInscl1.Location = New System.Drawing.Point(194, 177)
        Me.ComboInscl1.Name = "ComboInscl1"
        Me.ComboInscl1.Right_id = ""
        Me.ComboInscl1.Size = New System.Drawing.Size(151, 21)
        Me.ComboInscl1.TabIndex = 233
        '
        'cmdSearchHCode
        '
        Me.cmdSearchHCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSearchHCode.Image = My.Resources.Resources.btn_find
        Me.cmdSearchHCode.Location = New System.Drawing.Point(298, 55)
        Me.cmdSearchHCode.Name = "cmdSearchHCode"
        Me.cmdSearchHCode.Size = New System.Drawing.Size(75, 23)
        Me.cmdSearchHCode.TabIndex = 232
        Me.cmdSearchHCode.Text = "   ค้นหา"
        Me.cmdSearchHCode.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(119, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(74, 16)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "รหัสจังหวัด :"
        '
        'txtProvinceName
        '
        Me.txtProvinceName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProvinceName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtProvinceName.Location = New System.Drawing.Point(194, 148)
        Me.txtProvinceName.Name = "txtProvinceName"
        Me.txtProvinceName.ReadOnly = True
        Me.txtProvinceName.Size = New System.Drawing.Size(250, 22)
        Me.txtProvinceName.TabIndex = 18
        Me.txtProvinceName.UseUpDownAsTab = True
        Me.txtProvinceName.value = CType(resources.GetObject("txtProvinceName.value"), Object)
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(125, 150)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(68, 16)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "ชื่อจังหวัด :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(92, 16)
        Me.Label52.TabIndex = 231
        Me.Label52.Text = "ตั้งค่าการใช้งาน"
        '
        'txtProvinceID
        '
        Me.txtProvinceID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProvinceID.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtProvinceID.Location = New System.Drawing.Point(194, 121)
        Me.txtProvinceID.Name = "txtProvinceID"
        Me.txtProvinceID.ReadOnly = True
        Me.txtProvinceID.Size = New System.Drawing.Size(250, 22)
        Me.txtProvinceID.TabIndex = 17
        Me.txtProvinceID.UseUpDownAsTab = True
        Me.txtProvinceID.value = CType(resources.GetObject("txtProvinceID.value"), Object)
        '
        'cmdCloseHcode
        '
        Me.cmdCloseHcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCloseHcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdCloseHcode.ForeColor = System.Drawing.Color.Black
        Me.cmdCloseHcode.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdCloseHcode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCloseHcode.Location = New System.Drawing.Point(346, 238)
        Me.cmdCloseHcode.Name = "cmdCloseHcode"
        Me.cmdCloseHcode.Size = New System.Drawing.Size(75, 23)
        Me.cmdCloseHcode.TabIndex = 20
        Me.cmdCloseHcode.Text = " ปิด"
        Me.cmdCloseHcode.UseVisualStyleBackColor = True
        '
        'txtHcodeName
        '
        Me.txtHcodeName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHcodeName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtHcodeName.Location = New System.Drawing.Point(194, 83)
        Me.txtHcodeName.Multiline = True
        Me.txtHcodeName.Name = "txtHcodeName"
        Me.txtHcodeName.ReadOnly = True
        Me.txtHcodeName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHcodeName.Size = New System.Drawing.Size(250, 32)
        Me.txtHcodeName.TabIndex = 16
        Me.txtHcodeName.UseUpDownAsTab = True
        Me.txtHcodeName.value = CType(resources.GetObject("txtHcodeName.value"), Object)
        '
        'txtHCode
        '
        Me.txtHCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHCode.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtHCode.Location = New System.Drawing.Point(194, 55)
        Me.txtHCode.MaxLength = 5
        Me.txtHCode.Name = "txtHCode"
        Me.txtHCode.Size = New System.Drawing.Size(100, 22)
        Me.txtHCode.TabIndex = 15
        Me.txtHCode.UseUpDownAsTab = True
        Me.txtHCode.value = CType(resources.GetObject("txtHCode.value"), Object)
        '
        'cmdSaveHcode
        '
        Me.cmdSaveHcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSaveHcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdSaveHcode.ForeColor = System.Drawing.Color.Black
        Me.cmdSaveHcode.Image = My.Resources.Resources.btn_save
        Me.cmdSaveHcode.Location = New System.Drawing.Point(270, 238)
        Me.cmdSaveHcode.Name = "cmdSaveHcode"
        Me.cmdSaveHcode.Size = New System.Drawing.Size(75, 23)
        Me.cmdSaveHcode.TabIndex = 19
        Me.cmdSaveHcode.Text = "   บันทึก"
        Me.cmdSaveHcode.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(110, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(83, 16)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "ชื่อหน่วยงาน :"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(104, 57)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(89, 16)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "รหัสหน่วยงาน :"
        '
        'frmConfigHmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 273)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmConfigHmain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ตั้งค่าหน่วยบริการ"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents cmdCloseHcode As System.Windows.Forms.Button
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmdSaveHcode As System.Windows.Forms.Button
    Public WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtProvinceName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtProvinceID As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtHcodeName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtHCode As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents cmdSearchHCode As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboInscl1 As ComboInscl
    Public WithEvents lblHtype As System.Windows.Forms.Label
    Friend WithEvents cboHtype As System.Windows.Forms.ComboBox
End Class
