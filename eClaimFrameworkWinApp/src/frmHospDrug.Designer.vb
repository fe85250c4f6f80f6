<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHospDrug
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHospDrug))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelMainDrug = New System.Windows.Forms.Panel()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.dgvDrug = New System.Windows.Forms.DataGridView()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDrug_Strength = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDrug_Dosageform = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnDrugSearch = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDrug_Unit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdDel_INSTRUMENT = New System.Windows.Forms.Button()
        Me.cmdAdd_INSTRUMENT = New System.Windows.Forms.Button()
        Me.txtDrug_RateCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDrugName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDrugID = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.dvgDisplayDrug = New System.Windows.Forms.DataGridView()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMainDrug.SuspendLayout()
        CType(Me.dgvDrug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgDisplayDrug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelMainDrug
        '
        Me.PanelMainDrug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.PanelMainDrug, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMainDrug, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMainDrug.Controls.Add(Me.btnImport)
        Me.PanelMainDrug.Controls.Add(Me.dgvDrug)
        Me.PanelMainDrug.Controls.Add(Me.Label13)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_Strength)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_Dosageform)
        Me.PanelMainDrug.Controls.Add(Me.Label11)
        Me.PanelMainDrug.Controls.Add(Me.btnDrugSearch)
        Me.PanelMainDrug.Controls.Add(Me.cmdClose)
        Me.PanelMainDrug.Controls.Add(Me.Label9)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_Unit)
        Me.PanelMainDrug.Controls.Add(Me.cmdDel_INSTRUMENT)
        Me.PanelMainDrug.Controls.Add(Me.cmdAdd_INSTRUMENT)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_RateCost)
        Me.PanelMainDrug.Controls.Add(Me.Label2)
        Me.PanelMainDrug.Controls.Add(Me.Label1)
        Me.PanelMainDrug.Controls.Add(Me.txtDrugName)
        Me.PanelMainDrug.Controls.Add(Me.txtDrugID)
        Me.PanelMainDrug.Controls.Add(Me.Label53)
        Me.PanelMainDrug.Controls.Add(Me.dvgDisplayDrug)
        Me.PanelMainDrug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainDrug.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainDrug.Name = "PanelMainDrug"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMainDrug, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMainDrug.Size = New System.Drawing.Size(769, 485)
        Me.PanelMainDrug.TabIndex = 0
        '
        'btnImport
        '
        Me.btnImport.Image = My.Resources.Resources.btn_transfer
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(675, 56)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 361
        Me.btnImport.Text = "  import"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'dgvDrug
        '
        Me.dgvDrug.AllowUserToAddRows = False
        Me.dgvDrug.AllowUserToResizeRows = False
        Me.dgvDrug.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDrug.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDrug.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDrug.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDrug.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDrug.Location = New System.Drawing.Point(16, 182)
        Me.dgvDrug.MultiSelect = False
        Me.dgvDrug.Name = "dgvDrug"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDrug.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDrug.RowHeadersVisible = False
        Me.dgvDrug.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDrug.Size = New System.Drawing.Size(734, 239)
        Me.dgvDrug.TabIndex = 360
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(103, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(153, 16)
        Me.Label13.TabIndex = 359
        Me.Label13.Text = "(สามารถค้นหาได้จากชื่อยา)"
        '
        'txtDrug_Strength
        '
        Me.txtDrug_Strength.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_Strength.Location = New System.Drawing.Point(175, 119)
        Me.txtDrug_Strength.Name = "txtDrug_Strength"
        Me.txtDrug_Strength.ReadOnly = True
        Me.txtDrug_Strength.Size = New System.Drawing.Size(136, 22)
        Me.txtDrug_Strength.TabIndex = 350
        Me.txtDrug_Strength.TabStop = False
        Me.txtDrug_Strength.UseUpDownAsTab = True
        Me.txtDrug_Strength.value = resources.GetObject("txtDrug_Strength.vaule")
        '
        'txtDrug_Dosageform
        '
        Me.txtDrug_Dosageform.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_Dosageform.Location = New System.Drawing.Point(16, 119)
        Me.txtDrug_Dosageform.Name = "txtDrug_Dosageform"
        Me.txtDrug_Dosageform.ReadOnly = True
        Me.txtDrug_Dosageform.Size = New System.Drawing.Size(153, 22)
        Me.txtDrug_Dosageform.TabIndex = 349
        Me.txtDrug_Dosageform.TabStop = False
        Me.txtDrug_Dosageform.UseUpDownAsTab = True
        Me.txtDrug_Dosageform.value = resources.GetObject("txtDrug_Dosageform.vaule")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(436, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 16)
        Me.Label11.TabIndex = 348
        Me.Label11.Text = "หน่วย"
        '
        'btnDrugSearch
        '
        Me.btnDrugSearch.Image = CType(resources.GetObject("btnDrugSearch.Image"), System.Drawing.Image)
        Me.btnDrugSearch.Location = New System.Drawing.Point(596, 11)
        Me.btnDrugSearch.Name = "btnDrugSearch"
        Me.btnDrugSearch.Size = New System.Drawing.Size(74, 23)
        Me.btnDrugSearch.TabIndex = 344
        Me.btnDrugSearch.TabStop = False
        Me.btnDrugSearch.Text = "  ค้นหา"
        Me.btnDrugSearch.UseVisualStyleBackColor = True
        Me.btnDrugSearch.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(676, 448)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 24)
        Me.cmdClose.TabIndex = 317
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 16)
        Me.Label9.TabIndex = 314
        Me.Label9.Text = "รูปแบบยา"
        '
        'txtDrug_Unit
        '
        Me.txtDrug_Unit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_Unit.Location = New System.Drawing.Point(440, 119)
        Me.txtDrug_Unit.Name = "txtDrug_Unit"
        Me.txtDrug_Unit.ReadOnly = True
        Me.txtDrug_Unit.Size = New System.Drawing.Size(119, 22)
        Me.txtDrug_Unit.TabIndex = 234
        Me.txtDrug_Unit.TabStop = False
        Me.txtDrug_Unit.UseUpDownAsTab = True
        Me.txtDrug_Unit.value = resources.GetObject("txtDrug_Unit.vaule")
        '
        'cmdDel_INSTRUMENT
        '
        Me.cmdDel_INSTRUMENT.Image = My.Resources.Resources.btn_del
        Me.cmdDel_INSTRUMENT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel_INSTRUMENT.Location = New System.Drawing.Point(666, 148)
        Me.cmdDel_INSTRUMENT.Name = "cmdDel_INSTRUMENT"
        Me.cmdDel_INSTRUMENT.Size = New System.Drawing.Size(85, 23)
        Me.cmdDel_INSTRUMENT.TabIndex = 309
        Me.cmdDel_INSTRUMENT.Text = "ลบรายการ"
        Me.cmdDel_INSTRUMENT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDel_INSTRUMENT.UseVisualStyleBackColor = True
        '
        'cmdAdd_INSTRUMENT
        '
        Me.cmdAdd_INSTRUMENT.Image = My.Resources.Resources.btn_add
        Me.cmdAdd_INSTRUMENT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd_INSTRUMENT.Location = New System.Drawing.Point(575, 148)
        Me.cmdAdd_INSTRUMENT.Name = "cmdAdd_INSTRUMENT"
        Me.cmdAdd_INSTRUMENT.Size = New System.Drawing.Size(85, 23)
        Me.cmdAdd_INSTRUMENT.TabIndex = 307
        Me.cmdAdd_INSTRUMENT.Text = "เพิ่มรายการ"
        Me.cmdAdd_INSTRUMENT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd_INSTRUMENT.UseVisualStyleBackColor = True
        '
        'txtDrug_RateCost
        '
        Me.txtDrug_RateCost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_RateCost.Location = New System.Drawing.Point(316, 119)
        Me.txtDrug_RateCost.Name = "txtDrug_RateCost"
        Me.txtDrug_RateCost.ReadOnly = True
        Me.txtDrug_RateCost.Size = New System.Drawing.Size(118, 22)
        Me.txtDrug_RateCost.TabIndex = 237
        Me.txtDrug_RateCost.TabStop = False
        Me.txtDrug_RateCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDrug_RateCost.UseUpDownAsTab = True
        Me.txtDrug_RateCost.value = resources.GetObject("txtDrug_RateCost.vaule")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(173, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "ขนาดบรรจุ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(312, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "ราคากลาง"
        '
        'txtDrugName
        '
        Me.txtDrugName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrugName.Location = New System.Drawing.Point(201, 57)
        Me.txtDrugName.Name = "txtDrugName"
        Me.txtDrugName.ReadOnly = True
        Me.txtDrugName.Size = New System.Drawing.Size(469, 22)
        Me.txtDrugName.TabIndex = 233
        Me.txtDrugName.TabStop = False
        Me.txtDrugName.UseUpDownAsTab = True
        Me.txtDrugName.value = resources.GetObject("txtDrugName.vaule")
        '
        'txtDrugID
        '
        Me.txtDrugID.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrugID.Location = New System.Drawing.Point(15, 58)
        Me.txtDrugID.MaxLength = 24
        Me.txtDrugID.Name = "txtDrugID"
        Me.txtDrugID.Size = New System.Drawing.Size(180, 22)
        Me.txtDrugID.TabIndex = 232
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(12, 39)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(92, 16)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "รหัสยา 24 หลัก"
        '
        'dvgDisplayDrug
        '
        Me.dvgDisplayDrug.AllowUserToAddRows = False
        Me.dvgDisplayDrug.AllowUserToResizeColumns = False
        Me.dvgDisplayDrug.AllowUserToResizeRows = False
        Me.dvgDisplayDrug.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayDrug.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayDrug.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayDrug.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDrug.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dvgDisplayDrug.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayDrug.ColumnHeadersVisible = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayDrug.DefaultCellStyle = DataGridViewCellStyle5
        Me.dvgDisplayDrug.Location = New System.Drawing.Point(15, 79)
        Me.dvgDisplayDrug.Name = "dvgDisplayDrug"
        Me.dvgDisplayDrug.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDrug.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dvgDisplayDrug.RowHeadersVisible = False
        Me.dvgDisplayDrug.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayDrug.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayDrug.Size = New System.Drawing.Size(735, 92)
        Me.dvgDisplayDrug.TabIndex = 305
        Me.dvgDisplayDrug.Visible = False
        '
        'frmHospDrug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 485)
        Me.Controls.Add(Me.PanelMainDrug)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmHospDrug"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายการอวัยวะเทียม/อุปกรณ์บำบัดรักษา"
        Me.PanelMainDrug.ResumeLayout(False)
        Me.PanelMainDrug.PerformLayout()
        CType(Me.dgvDrug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgDisplayDrug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMainDrug As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDrugName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDrugID As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtDrug_RateCost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDel_INSTRUMENT As System.Windows.Forms.Button
    Friend WithEvents cmdAdd_INSTRUMENT As System.Windows.Forms.Button
    Friend WithEvents dvgDisplayDrug As System.Windows.Forms.DataGridView
    Friend WithEvents txtDrug_Unit As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents btnDrugSearch As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDrug_Strength As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDrug_Dosageform As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dgvDrug As System.Windows.Forms.DataGridView
    Friend WithEvents btnImport As System.Windows.Forms.Button
End Class
