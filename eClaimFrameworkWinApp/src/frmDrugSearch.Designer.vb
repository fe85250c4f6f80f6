<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrugSearch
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboDosegefm = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbxStrength = New System.Windows.Forms.TextBox()
        Me.tbxDrugName = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.dgvDruglist = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.btnDrugSearch = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.HOSPDRUGCODE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TMTColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tradename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.drugname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.comp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNITPRICEColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateEffectiveColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvDruglist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.Panel1.Controls.Add(Me.cboDosegefm)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tbxStrength)
        Me.Panel1.Controls.Add(Me.tbxDrugName)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.dgvDruglist)
        Me.Panel1.Controls.Add(Me.cmdClose)
        Me.Panel1.Controls.Add(Me.btnDrugSearch)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel1.Size = New System.Drawing.Size(650, 304)
        Me.Panel1.TabIndex = 0
        '
        'cboDosegefm
        '
        Me.cboDosegefm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDosegefm.FormattingEnabled = True
        Me.cboDosegefm.Location = New System.Drawing.Point(410, 33)
        Me.cboDosegefm.Name = "cboDosegefm"
        Me.cboDosegefm.Size = New System.Drawing.Size(146, 21)
        Me.cboDosegefm.TabIndex = 346
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(407, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 16)
        Me.Label3.TabIndex = 345
        Me.Label3.Text = "รูปแบบยา :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(241, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 345
        Me.Label2.Text = "ขนาดยา :"
        '
        'tbxStrength
        '
        Me.tbxStrength.Location = New System.Drawing.Point(244, 33)
        Me.tbxStrength.Name = "tbxStrength"
        Me.tbxStrength.Size = New System.Drawing.Size(153, 20)
        Me.tbxStrength.TabIndex = 344
        '
        'tbxDrugName
        '
        Me.tbxDrugName.Location = New System.Drawing.Point(16, 33)
        Me.tbxDrugName.Name = "tbxDrugName"
        Me.tbxDrugName.Size = New System.Drawing.Size(220, 20)
        Me.tbxDrugName.TabIndex = 343
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.ok_btn
        Me.Button1.Location = New System.Drawing.Point(479, 273)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 342
        Me.Button1.Text = "ตกลง"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'dgvDruglist
        '
        Me.dgvDruglist.AllowUserToAddRows = False
        Me.dgvDruglist.AllowUserToDeleteRows = False
        Me.dgvDruglist.AllowUserToResizeRows = False
        Me.dgvDruglist.BackgroundColor = System.Drawing.Color.White
        Me.dgvDruglist.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDruglist.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvDruglist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvDruglist.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HOSPDRUGCODE, Me.TMTColumn, Me.tradename, Me.drugname, Me.comp, Me.unit, Me.UNITPRICEColumn, Me.DateEffectiveColumn})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDruglist.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDruglist.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvDruglist.Location = New System.Drawing.Point(11, 59)
        Me.dgvDruglist.MultiSelect = False
        Me.dgvDruglist.Name = "dgvDruglist"
        Me.dgvDruglist.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDruglist.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDruglist.RowHeadersVisible = False
        Me.dgvDruglist.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDruglist.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.dgvDruglist.RowTemplate.Height = 20
        Me.dgvDruglist.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDruglist.Size = New System.Drawing.Size(625, 207)
        Me.dgvDruglist.TabIndex = 340
        Me.dgvDruglist.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(562, 273)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 339
        Me.cmdClose.Text = " ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'btnDrugSearch
        '
        Me.btnDrugSearch.Image = My.Resources.Resources.btn_find
        Me.btnDrugSearch.Location = New System.Drawing.Point(562, 30)
        Me.btnDrugSearch.Name = "btnDrugSearch"
        Me.btnDrugSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnDrugSearch.TabIndex = 338
        Me.btnDrugSearch.Text = "ค้นหา"
        Me.btnDrugSearch.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 16)
        Me.Label1.TabIndex = 334
        Me.Label1.Text = "ชื่อยา :"
        '
        'HOSPDRUGCODE
        '
        Me.HOSPDRUGCODE.DataPropertyName = "HOSPDRUGCODE"
        Me.HOSPDRUGCODE.HeaderText = "Working Code"
        Me.HOSPDRUGCODE.Name = "HOSPDRUGCODE"
        Me.HOSPDRUGCODE.ReadOnly = True
        '
        'TMTColumn
        '
        Me.TMTColumn.DataPropertyName = "TMTID"
        Me.TMTColumn.HeaderText = "TMTID"
        Me.TMTColumn.Name = "TMTColumn"
        Me.TMTColumn.ReadOnly = True
        '
        'tradename
        '
        Me.tradename.DataPropertyName = "tradename"
        Me.tradename.HeaderText = "ชื่อการค้า"
        Me.tradename.Name = "tradename"
        Me.tradename.ReadOnly = True
        Me.tradename.Width = 150
        '
        'drugname
        '
        Me.drugname.DataPropertyName = "genericname"
        Me.drugname.HeaderText = "ชื่อสามัญ"
        Me.drugname.Name = "drugname"
        Me.drugname.ReadOnly = True
        Me.drugname.Width = 150
        '
        'comp
        '
        Me.comp.DataPropertyName = "MANUFACTURER"
        Me.comp.HeaderText = "ผู้ผลิต"
        Me.comp.Name = "comp"
        Me.comp.ReadOnly = True
        Me.comp.Width = 150
        '
        'unit
        '
        Me.unit.DataPropertyName = "CONTENT"
        Me.unit.HeaderText = "หน่วย"
        Me.unit.Name = "unit"
        Me.unit.ReadOnly = True
        Me.unit.Width = 80
        '
        'UNITPRICEColumn
        '
        Me.UNITPRICEColumn.DataPropertyName = "UNITPRICE"
        Me.UNITPRICEColumn.HeaderText = "ราคาขาย"
        Me.UNITPRICEColumn.Name = "UNITPRICEColumn"
        Me.UNITPRICEColumn.ReadOnly = True
        Me.UNITPRICEColumn.Width = 80
        '
        'DateEffectiveColumn
        '
        Me.DateEffectiveColumn.DataPropertyName = "DATEEFFECTIVE"
        Me.DateEffectiveColumn.HeaderText = "Date Effective"
        Me.DateEffectiveColumn.Name = "DateEffectiveColumn"
        Me.DateEffectiveColumn.ReadOnly = True
        '
        'frmDrugSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 304)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDrugSearch"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmDrugSearch"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvDruglist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As Global._eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDrugSearch As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents dgvDruglist As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tbxDrugName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbxStrength As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboDosegefm As System.Windows.Forms.ComboBox
    Friend WithEvents HOSPDRUGCODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TMTColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tradename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents drugname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents comp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNITPRICEColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateEffectiveColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
