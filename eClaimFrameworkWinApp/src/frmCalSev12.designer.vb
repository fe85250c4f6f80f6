<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalSev12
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalSev6))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.dgvItem = New System.Windows.Forms.DataGridView()
        Me.ECLAIMNODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HCODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ITEMNAME = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNITDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QTYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RATECOSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTPAY1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTCOPAYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MINSTRUMENTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EclaimDS = New _eClaim.Framework.BusinessEntity.EclaimDS()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotal_RATECOST = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.pnlInput = New System.Windows.Forms.Panel()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtQty = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTOTCOPay = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRateCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTOTPay1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAddItem = New System.Windows.Forms.Button()
        Me.txtName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdDelItem = New System.Windows.Forms.Button()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.txtUnit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.dgvDisplayItem = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain.SuspendLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MINSTRUMENTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInput.SuspendLayout()
        CType(Me.dgvDisplayItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMain, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'PanelMain
        '
        Me.PanelMain.Controls.Add(Me.dgvItem)
        Me.PanelMain.Controls.Add(Me.cmdClose)
        Me.PanelMain.Controls.Add(Me.cmdCancel)
        Me.PanelMain.Controls.Add(Me.Label8)
        Me.PanelMain.Controls.Add(Me.Label7)
        Me.PanelMain.Controls.Add(Me.Label6)
        Me.PanelMain.Controls.Add(Me.txtTotal_RATECOST)
        Me.PanelMain.Controls.Add(Me.txtTotal_TOTCOPAY)
        Me.PanelMain.Controls.Add(Me.txtTotal_TOTPAY1)
        Me.PanelMain.Controls.Add(Me.Label5)
        Me.PanelMain.Controls.Add(Me.Label52)
        Me.PanelMain.Controls.Add(Me.pnlInput)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMain.Size = New System.Drawing.Size(697, 409)
        Me.PanelMain.TabIndex = 0
        '
        'dgvItem
        '
        Me.dgvItem.AllowUserToAddRows = False
        Me.dgvItem.AllowUserToDeleteRows = False
        Me.dgvItem.AutoGenerateColumns = False
        Me.dgvItem.BackgroundColor = System.Drawing.Color.White
        Me.dgvItem.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ECLAIMNODataGridViewTextBoxColumn, Me.HCODEDataGridViewTextBoxColumn, Me.CODEDataGridViewTextBoxColumn, Me.ITEMNAME, Me.UNITDataGridViewTextBoxColumn, Me.QTYDataGridViewTextBoxColumn, Me.COSTDataGridViewTextBoxColumn, Me.RATECOSTDataGridViewTextBoxColumn, Me.TOTPAY1DataGridViewTextBoxColumn, Me.TOTCOPAYDataGridViewTextBoxColumn})
        Me.dgvItem.DataSource = Me.MINSTRUMENTBindingSource
        Me.dgvItem.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dgvItem.Location = New System.Drawing.Point(16, 176)
        Me.dgvItem.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvItem.MultiSelect = False
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.ReadOnly = True
        Me.dgvItem.RowHeadersVisible = False
        Me.dgvItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItem.Size = New System.Drawing.Size(663, 150)
        Me.dgvItem.TabIndex = 369
        '
        'ECLAIMNODataGridViewTextBoxColumn
        '
        Me.ECLAIMNODataGridViewTextBoxColumn.DataPropertyName = "ECLAIM_NO"
        Me.ECLAIMNODataGridViewTextBoxColumn.HeaderText = "ECLAIM_NO"
        Me.ECLAIMNODataGridViewTextBoxColumn.Name = "ECLAIMNODataGridViewTextBoxColumn"
        Me.ECLAIMNODataGridViewTextBoxColumn.ReadOnly = True
        Me.ECLAIMNODataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ECLAIMNODataGridViewTextBoxColumn.Visible = False
        '
        'HCODEDataGridViewTextBoxColumn
        '
        Me.HCODEDataGridViewTextBoxColumn.DataPropertyName = "HCODE"
        Me.HCODEDataGridViewTextBoxColumn.HeaderText = "HCODE"
        Me.HCODEDataGridViewTextBoxColumn.Name = "HCODEDataGridViewTextBoxColumn"
        Me.HCODEDataGridViewTextBoxColumn.ReadOnly = True
        Me.HCODEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HCODEDataGridViewTextBoxColumn.Visible = False
        '
        'CODEDataGridViewTextBoxColumn
        '
        Me.CODEDataGridViewTextBoxColumn.DataPropertyName = "CODE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CODEDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.CODEDataGridViewTextBoxColumn.HeaderText = "รหัส"
        Me.CODEDataGridViewTextBoxColumn.Name = "CODEDataGridViewTextBoxColumn"
        Me.CODEDataGridViewTextBoxColumn.ReadOnly = True
        Me.CODEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CODEDataGridViewTextBoxColumn.Width = 70
        '
        'ITEMNAME
        '
        Me.ITEMNAME.DataPropertyName = "NAME"
        Me.ITEMNAME.HeaderText = "รายการ"
        Me.ITEMNAME.Name = "NAME"
        Me.ITEMNAME.ReadOnly = True
        '
        'UNITDataGridViewTextBoxColumn
        '
        Me.UNITDataGridViewTextBoxColumn.DataPropertyName = "UNIT"
        Me.UNITDataGridViewTextBoxColumn.HeaderText = "หน่วย"
        Me.UNITDataGridViewTextBoxColumn.Name = "UNITDataGridViewTextBoxColumn"
        Me.UNITDataGridViewTextBoxColumn.ReadOnly = True
        Me.UNITDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.UNITDataGridViewTextBoxColumn.Width = 80
        '
        'QTYDataGridViewTextBoxColumn
        '
        Me.QTYDataGridViewTextBoxColumn.DataPropertyName = "QTY"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.QTYDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.QTYDataGridViewTextBoxColumn.HeaderText = "จำนวน"
        Me.QTYDataGridViewTextBoxColumn.Name = "QTYDataGridViewTextBoxColumn"
        Me.QTYDataGridViewTextBoxColumn.ReadOnly = True
        Me.QTYDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QTYDataGridViewTextBoxColumn.Width = 50
        '
        'COSTDataGridViewTextBoxColumn
        '
        Me.COSTDataGridViewTextBoxColumn.DataPropertyName = "COST"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.COSTDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.COSTDataGridViewTextBoxColumn.HeaderText = "ราคากลาง"
        Me.COSTDataGridViewTextBoxColumn.Name = "COSTDataGridViewTextBoxColumn"
        Me.COSTDataGridViewTextBoxColumn.ReadOnly = True
        Me.COSTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.COSTDataGridViewTextBoxColumn.Width = 70
        '
        'RATECOSTDataGridViewTextBoxColumn
        '
        Me.RATECOSTDataGridViewTextBoxColumn.DataPropertyName = "RATECOST"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.RATECOSTDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.RATECOSTDataGridViewTextBoxColumn.HeaderText = "พึงเบิกได้"
        Me.RATECOSTDataGridViewTextBoxColumn.Name = "RATECOSTDataGridViewTextBoxColumn"
        Me.RATECOSTDataGridViewTextBoxColumn.ReadOnly = True
        Me.RATECOSTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RATECOSTDataGridViewTextBoxColumn.Width = 70
        '
        'TOTPAY1DataGridViewTextBoxColumn
        '
        Me.TOTPAY1DataGridViewTextBoxColumn.DataPropertyName = "TOTPAY1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTPAY1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.TOTPAY1DataGridViewTextBoxColumn.HeaderText = "ขอเบิก"
        Me.TOTPAY1DataGridViewTextBoxColumn.Name = "TOTPAY1DataGridViewTextBoxColumn"
        Me.TOTPAY1DataGridViewTextBoxColumn.ReadOnly = True
        Me.TOTPAY1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TOTPAY1DataGridViewTextBoxColumn.Width = 70
        '
        'TOTCOPAYDataGridViewTextBoxColumn
        '
        Me.TOTCOPAYDataGridViewTextBoxColumn.DataPropertyName = "TOTCOPAY"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTCOPAYDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.TOTCOPAYDataGridViewTextBoxColumn.HeaderText = "ส่วนเกิน"
        Me.TOTCOPAYDataGridViewTextBoxColumn.Name = "TOTCOPAYDataGridViewTextBoxColumn"
        Me.TOTCOPAYDataGridViewTextBoxColumn.ReadOnly = True
        Me.TOTCOPAYDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TOTCOPAYDataGridViewTextBoxColumn.Width = 70
        '
        'MINSTRUMENTBindingSource
        '
        Me.MINSTRUMENTBindingSource.DataMember = "M_SEV12"
        Me.MINSTRUMENTBindingSource.DataSource = Me.EclaimDS
        '
        'EclaimDS
        '
        Me.EclaimDS.DataSetName = "EclaimDS"
        Me.EclaimDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(473, 378)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(100, 30)
        Me.cmdClose.TabIndex = 317
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.btn_cancel
        Me.cmdCancel.Location = New System.Drawing.Point(581, 378)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 30)
        Me.cmdCancel.TabIndex = 246
        Me.cmdCancel.Text = "    ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(601, 330)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 312
        Me.Label8.Text = "ส่วนเกิน :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(513, 330)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 20)
        Me.Label7.TabIndex = 311
        Me.Label7.Text = "ขอเบิก :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(416, 330)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "พึงเบิกได้ :"
        '
        'txtTotal_RATECOST
        '
        Me.txtTotal_RATECOST.DataFormat = "#,##0.00"
        Me.txtTotal_RATECOST.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtTotal_RATECOST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_RATECOST.Location = New System.Drawing.Point(420, 350)
        Me.txtTotal_RATECOST.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_RATECOST.Name = "txtTotal_RATECOST"
        Me.txtTotal_RATECOST.ReadOnly = True
        Me.txtTotal_RATECOST.Size = New System.Drawing.Size(81, 26)
        Me.txtTotal_RATECOST.TabIndex = 309
        Me.txtTotal_RATECOST.TabStop = False
        Me.txtTotal_RATECOST.Text = "0.00"
        Me.txtTotal_RATECOST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_RATECOST.UseUpDownAsTab = True
        Me.txtTotal_RATECOST.value = CType(0, Double)
        '
        'txtTotal_TOTCOPAY
        '
        Me.txtTotal_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtTotal_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtTotal_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTCOPAY.Location = New System.Drawing.Point(605, 350)
        Me.txtTotal_TOTCOPAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_TOTCOPAY.Name = "txtTotal_TOTCOPAY"
        Me.txtTotal_TOTCOPAY.ReadOnly = True
        Me.txtTotal_TOTCOPAY.Size = New System.Drawing.Size(75, 26)
        Me.txtTotal_TOTCOPAY.TabIndex = 308
        Me.txtTotal_TOTCOPAY.TabStop = False
        Me.txtTotal_TOTCOPAY.Text = "0.00"
        Me.txtTotal_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTCOPAY.UseUpDownAsTab = True
        Me.txtTotal_TOTCOPAY.value = CType(0, Double)
        '
        'txtTotal_TOTPAY1
        '
        Me.txtTotal_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtTotal_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtTotal_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTPAY1.Location = New System.Drawing.Point(511, 350)
        Me.txtTotal_TOTPAY1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_TOTPAY1.Name = "txtTotal_TOTPAY1"
        Me.txtTotal_TOTPAY1.ReadOnly = True
        Me.txtTotal_TOTPAY1.Size = New System.Drawing.Size(85, 26)
        Me.txtTotal_TOTPAY1.TabIndex = 307
        Me.txtTotal_TOTPAY1.TabStop = False
        Me.txtTotal_TOTPAY1.Text = "0.00"
        Me.txtTotal_TOTPAY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTPAY1.UseUpDownAsTab = True
        Me.txtTotal_TOTPAY1.value = CType(0, Double)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(361, 353)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 20)
        Me.Label5.TabIndex = 306
        Me.Label5.Text = "รวม :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(16, 11)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(304, 20)
        Me.Label52.TabIndex = 230
        Me.Label52.Text = "ค่าบริการทางการพยาบาล :"
        '
        'pnlInput
        '
        Me.pnlInput.BackColor = System.Drawing.Color.Transparent
        Me._eClaim_Panel1.SetColorI(Me.pnlInput, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.pnlInput, System.Drawing.Color.Empty)
        Me.pnlInput.Controls.Add(Me.Label53)
        Me.pnlInput.Controls.Add(Me.Label57)
        Me.pnlInput.Controls.Add(Me.Label9)
        Me.pnlInput.Controls.Add(Me.txtCost)
        Me.pnlInput.Controls.Add(Me.Label1)
        Me.pnlInput.Controls.Add(Me.txtQty)
        Me.pnlInput.Controls.Add(Me.txtTOTCOPay)
        Me.pnlInput.Controls.Add(Me.Label3)
        Me.pnlInput.Controls.Add(Me.txtRateCost)
        Me.pnlInput.Controls.Add(Me.Label4)
        Me.pnlInput.Controls.Add(Me.txtTOTPay1)
        Me.pnlInput.Controls.Add(Me.Label2)
        Me.pnlInput.Controls.Add(Me.cmdAddItem)
        Me.pnlInput.Controls.Add(Me.txtName)
        Me.pnlInput.Controls.Add(Me.cmdDelItem)
        Me.pnlInput.Controls.Add(Me.txtCode)
        Me.pnlInput.Controls.Add(Me.txtUnit)
        Me.pnlInput.Controls.Add(Me.dgvDisplayItem)
        Me.pnlInput.Location = New System.Drawing.Point(20, 34)
        Me.pnlInput.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInput.Name = "pnlInput"
        Me._eClaim_Panel1.SetOrientation(Me.pnlInput, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.pnlInput.Size = New System.Drawing.Size(677, 142)
        Me.pnlInput.TabIndex = 370
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(43, 9)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(51, 20)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "รหัส :"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(471, 44)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(71, 20)
        Me.Label57.TabIndex = 234
        Me.Label57.Text = "จำนวน :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 44)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 20)
        Me.Label9.TabIndex = 314
        Me.Label9.Text = "หน่วย :"
        '
        'txtCost
        '
        Me.txtCost.DataFormat = "#,##0.00"
        Me.txtCost.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtCost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtCost.Location = New System.Drawing.Point(341, 39)
        Me.txtCost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.ReadOnly = True
        Me.txtCost.Size = New System.Drawing.Size(116, 26)
        Me.txtCost.TabIndex = 235
        Me.txtCost.TabStop = False
        Me.txtCost.Text = "0.00"
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCost.UseUpDownAsTab = True
        Me.txtCost.value = CType(0, Double)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(243, 44)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "ราคากลาง :"
        '
        'txtQty
        '
        Me.txtQty.DataType = _eClaim.Framework.Components.MISDataType.Int
        Me.txtQty.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtQty.Location = New System.Drawing.Point(545, 39)
        Me.txtQty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQty.MaxLength = 5
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(51, 26)
        Me.txtQty.TabIndex = 236
        Me.txtQty.Text = "0"
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQty.UseUpDownAsTab = True
        Me.txtQty.value = CType(0, Integer)
        '
        'txtTOTCOPay
        '
        Me.txtTOTCOPay.DataFormat = "#,##0.00"
        Me.txtTOTCOPay.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtTOTCOPay.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTOTCOPay.Location = New System.Drawing.Point(545, 71)
        Me.txtTOTCOPay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTOTCOPay.Name = "txtTOTCOPay"
        Me.txtTOTCOPay.ReadOnly = True
        Me.txtTOTCOPay.Size = New System.Drawing.Size(108, 26)
        Me.txtTOTCOPay.TabIndex = 239
        Me.txtTOTCOPay.TabStop = False
        Me.txtTOTCOPay.Text = "0.00"
        Me.txtTOTCOPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTOTCOPay.UseUpDownAsTab = True
        Me.txtTOTCOPay.value = CType(0, Double)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(269, 75)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "ขอเบิก :"
        '
        'txtRateCost
        '
        Me.txtRateCost.DataFormat = "#,##0.00"
        Me.txtRateCost.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtRateCost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtRateCost.Location = New System.Drawing.Point(105, 71)
        Me.txtRateCost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRateCost.Name = "txtRateCost"
        Me.txtRateCost.ReadOnly = True
        Me.txtRateCost.Size = New System.Drawing.Size(132, 26)
        Me.txtRateCost.TabIndex = 237
        Me.txtRateCost.TabStop = False
        Me.txtRateCost.Text = "0.00"
        Me.txtRateCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRateCost.UseUpDownAsTab = True
        Me.txtRateCost.value = CType(0, Double)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(463, 75)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "ส่วนเกิน :"
        '
        'txtTOTPay1
        '
        Me.txtTOTPay1.DataFormat = "#,##0.00"
        Me.txtTOTPay1.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtTOTPay1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTOTPay1.Location = New System.Drawing.Point(341, 71)
        Me.txtTOTPay1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTOTPay1.MaxLength = 20
        Me.txtTOTPay1.Name = "txtTOTPay1"
        Me.txtTOTPay1.Size = New System.Drawing.Size(116, 26)
        Me.txtTOTPay1.TabIndex = 238
        Me.txtTOTPay1.Text = "0.00"
        Me.txtTOTPay1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTOTPay1.UseUpDownAsTab = True
        Me.txtTOTPay1.value = CType(0, Double)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "พึงเบิกได้ :"
        '
        'cmdAddItem
        '
        Me.cmdAddItem.Image = My.Resources.Resources.btn_add
        Me.cmdAddItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddItem.Location = New System.Drawing.Point(420, 106)
        Me.cmdAddItem.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAddItem.Name = "cmdAddItem"
        Me.cmdAddItem.Size = New System.Drawing.Size(113, 28)
        Me.cmdAddItem.TabIndex = 240
        Me.cmdAddItem.Text = "เพิ่มรายการ"
        Me.cmdAddItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAddItem.UseVisualStyleBackColor = True
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtName.Location = New System.Drawing.Point(247, 6)
        Me.txtName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(409, 26)
        Me.txtName.TabIndex = 233
        Me.txtName.TabStop = False
        Me.txtName.UseUpDownAsTab = True
        Me.txtName.value = resources.GetObject("txtName.value")
        '
        'cmdDelItem
        '
        Me.cmdDelItem.Image = My.Resources.Resources.btn_del
        Me.cmdDelItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelItem.Location = New System.Drawing.Point(541, 106)
        Me.cmdDelItem.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDelItem.Name = "cmdDelItem"
        Me.cmdDelItem.Size = New System.Drawing.Size(113, 28)
        Me.cmdDelItem.TabIndex = 241
        Me.cmdDelItem.Text = "ลบรายการ"
        Me.cmdDelItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDelItem.UseVisualStyleBackColor = True
        '
        'txtCode
        '
        Me.txtCode.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtCode.Location = New System.Drawing.Point(105, 6)
        Me.txtCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCode.MaxLength = 10
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(132, 26)
        Me.txtCode.TabIndex = 232
        '
        'txtUnit
        '
        Me.txtUnit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtUnit.Location = New System.Drawing.Point(105, 39)
        Me.txtUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.ReadOnly = True
        Me.txtUnit.Size = New System.Drawing.Size(132, 26)
        Me.txtUnit.TabIndex = 234
        Me.txtUnit.TabStop = False
        Me.txtUnit.UseUpDownAsTab = True
        Me.txtUnit.value = resources.GetObject("txtUnit.value")
        '
        'dgvDisplayItem
        '
        Me.dgvDisplayItem.AllowUserToAddRows = False
        Me.dgvDisplayItem.AllowUserToDeleteRows = False
        Me.dgvDisplayItem.AllowUserToResizeColumns = False
        Me.dgvDisplayItem.AllowUserToResizeRows = False
        Me.dgvDisplayItem.BackgroundColor = System.Drawing.Color.White
        Me.dgvDisplayItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvDisplayItem.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplayItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDisplayItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDisplayItem.ColumnHeadersVisible = False
        Me.dgvDisplayItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDisplayItem.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvDisplayItem.Location = New System.Drawing.Point(105, 33)
        Me.dgvDisplayItem.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDisplayItem.MultiSelect = False
        Me.dgvDisplayItem.Name = "dgvDisplayItem"
        Me.dgvDisplayItem.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplayItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvDisplayItem.RowHeadersVisible = False
        Me.dgvDisplayItem.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDisplayItem.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDisplayItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDisplayItem.Size = New System.Drawing.Size(568, 101)
        Me.dgvDisplayItem.TabIndex = 305
        Me.dgvDisplayItem.Visible = False
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "CODE"
        Me.Column1.FillWeight = 106.599!
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 70
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "NAME"
        Me.Column2.FillWeight = 188.6037!
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 280
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "COST"
        Me.Column3.FillWeight = 4.797345!
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 60
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "UNIT"
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'frmCalSev6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(697, 409)
        Me.Controls.Add(Me.PanelMain)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmCalSev6"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "บริการโลหิตและส่วนประกอบของโลหิต :"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MINSTRUMENTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInput.ResumeLayout(False)
        Me.pnlInput.PerformLayout()
        CType(Me.dgvDisplayItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents txtQty As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtTOTPay1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtRateCost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTOTCOPay As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDelItem As System.Windows.Forms.Button
    Friend WithEvents cmdAddItem As System.Windows.Forms.Button
    Friend WithEvents dgvDisplayItem As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotal_TOTCOPAY As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtTotal_TOTPAY1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_RATECOST As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents dgvItem As System.Windows.Forms.DataGridView
    Friend WithEvents EclaimDS As _eClaim.Framework.BusinessEntity.EclaimDS
    Friend WithEvents MINSTRUMENTBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHOICEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents ECLAIMNODataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HCODEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ITEMNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNITDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QTYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RATECOSTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTPAY1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTCOPAYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
