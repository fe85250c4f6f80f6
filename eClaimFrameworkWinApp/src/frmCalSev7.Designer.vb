<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalSev7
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalSev7))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.dgvItem = New System.Windows.Forms.DataGridView
        Me.ECLAIMNODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HCODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UNITDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QTYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.COSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RATECOST = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TOTCOPAYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TOTCOPAY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TOTPAY1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RATECOSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MCV = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LABCODE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TMLTCODE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TMLTNAME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HCODE_PRICE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LOINC = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.MINSTRUMENTBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EclaimDS = New _eClaim.Framework.BusinessEntity.EclaimDS
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTotal_RATECOST = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.txtMcv = New System.Windows.Forms.MaskedTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.rdNE = New System.Windows.Forms.RadioButton
        Me.rdPO = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtHCT = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCostLab = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQty = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTOTCOPay = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRateCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTOTPay1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdAddItem = New System.Windows.Forms.Button
        Me.txtName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtNameLab = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdDelItem = New System.Windows.Forms.Button
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtCodeLab = New System.Windows.Forms.TextBox
        Me.txtUnit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTMLTCode = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtLOINC = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.dgvDisplayItem = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvDisplayItemTMLT = New System.Windows.Forms.DataGridView
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMain.SuspendLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MINSTRUMENTBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInput.SuspendLayout()
        CType(Me.dgvDisplayItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDisplayItemTMLT, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PanelMain.Size = New System.Drawing.Size(930, 620)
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
        Me.dgvItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ECLAIMNODataGridViewTextBoxColumn, Me.HCODEDataGridViewTextBoxColumn, Me.CODEDataGridViewTextBoxColumn, Me.NAMEDataGridViewTextBoxColumn, Me.UNITDataGridViewTextBoxColumn, Me.QTYDataGridViewTextBoxColumn, Me.COSTDataGridViewTextBoxColumn, Me.RATECOST, Me.TOTCOPAYDataGridViewTextBoxColumn, Me.TOTCOPAY, Me.TOTPAY1DataGridViewTextBoxColumn, Me.RATECOSTDataGridViewTextBoxColumn, Me.MCV, Me.LABCODE, Me.TMLTCODE, Me.TMLTNAME, Me.HCODE_PRICE, Me.LOINC})
        Me.dgvItem.DataSource = Me.MINSTRUMENTBindingSource
        Me.dgvItem.GridColor = System.Drawing.SystemColors.ControlLight
        Me.dgvItem.Location = New System.Drawing.Point(16, 320)
        Me.dgvItem.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvItem.MultiSelect = False
        Me.dgvItem.Name = "dgvItem"
        Me.dgvItem.ReadOnly = True
        Me.dgvItem.RowHeadersVisible = False
        Me.dgvItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvItem.Size = New System.Drawing.Size(877, 150)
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
        Me.CODEDataGridViewTextBoxColumn.HeaderText = "รหัส"
        Me.CODEDataGridViewTextBoxColumn.Name = "CODEDataGridViewTextBoxColumn"
        Me.CODEDataGridViewTextBoxColumn.ReadOnly = True
        Me.CODEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.CODEDataGridViewTextBoxColumn.Width = 70
        '
        'NAMEDataGridViewTextBoxColumn
        '
        Me.NAMEDataGridViewTextBoxColumn.DataPropertyName = "NAME"
        Me.NAMEDataGridViewTextBoxColumn.HeaderText = "รายการ"
        Me.NAMEDataGridViewTextBoxColumn.Name = "NAMEDataGridViewTextBoxColumn"
        Me.NAMEDataGridViewTextBoxColumn.ReadOnly = True
        Me.NAMEDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NAMEDataGridViewTextBoxColumn.Width = 200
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
        Me.QTYDataGridViewTextBoxColumn.HeaderText = "จำนวน"
        Me.QTYDataGridViewTextBoxColumn.Name = "QTYDataGridViewTextBoxColumn"
        Me.QTYDataGridViewTextBoxColumn.ReadOnly = True
        Me.QTYDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.QTYDataGridViewTextBoxColumn.Width = 50
        '
        'COSTDataGridViewTextBoxColumn
        '
        Me.COSTDataGridViewTextBoxColumn.DataPropertyName = "COST"
        Me.COSTDataGridViewTextBoxColumn.HeaderText = "ราคากลาง"
        Me.COSTDataGridViewTextBoxColumn.Name = "COSTDataGridViewTextBoxColumn"
        Me.COSTDataGridViewTextBoxColumn.ReadOnly = True
        Me.COSTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.COSTDataGridViewTextBoxColumn.Width = 70
        '
        'RATECOST
        '
        Me.RATECOST.DataPropertyName = "RATECOST"
        Me.RATECOST.HeaderText = "พึงเบิกได้"
        Me.RATECOST.Name = "RATECOST"
        Me.RATECOST.ReadOnly = True
        '
        'TOTCOPAYDataGridViewTextBoxColumn
        '
        Me.TOTCOPAYDataGridViewTextBoxColumn.DataPropertyName = "TOTPAY1"
        Me.TOTCOPAYDataGridViewTextBoxColumn.HeaderText = "ขอเบิก"
        Me.TOTCOPAYDataGridViewTextBoxColumn.Name = "TOTCOPAYDataGridViewTextBoxColumn"
        Me.TOTCOPAYDataGridViewTextBoxColumn.ReadOnly = True
        Me.TOTCOPAYDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TOTCOPAYDataGridViewTextBoxColumn.Width = 70
        '
        'TOTCOPAY
        '
        Me.TOTCOPAY.DataPropertyName = "TOTCOPAY"
        Me.TOTCOPAY.HeaderText = "ส่วนเกิน"
        Me.TOTCOPAY.Name = "TOTCOPAY"
        Me.TOTCOPAY.ReadOnly = True
        '
        'TOTPAY1DataGridViewTextBoxColumn
        '
        Me.TOTPAY1DataGridViewTextBoxColumn.DataPropertyName = "STATUS1"
        Me.TOTPAY1DataGridViewTextBoxColumn.HeaderText = "ผลตรวจ"
        Me.TOTPAY1DataGridViewTextBoxColumn.Name = "TOTPAY1DataGridViewTextBoxColumn"
        Me.TOTPAY1DataGridViewTextBoxColumn.ReadOnly = True
        Me.TOTPAY1DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TOTPAY1DataGridViewTextBoxColumn.Width = 70
        '
        'RATECOSTDataGridViewTextBoxColumn
        '
        Me.RATECOSTDataGridViewTextBoxColumn.DataPropertyName = "HCT"
        Me.RATECOSTDataGridViewTextBoxColumn.HeaderText = "HCT"
        Me.RATECOSTDataGridViewTextBoxColumn.Name = "RATECOSTDataGridViewTextBoxColumn"
        Me.RATECOSTDataGridViewTextBoxColumn.ReadOnly = True
        Me.RATECOSTDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RATECOSTDataGridViewTextBoxColumn.Width = 70
        '
        'MCV
        '
        Me.MCV.DataPropertyName = "MCV"
        Me.MCV.HeaderText = "MCV"
        Me.MCV.Name = "MCV"
        Me.MCV.ReadOnly = True
        '
        'LABCODE
        '
        Me.LABCODE.DataPropertyName = "LABCODE"
        Me.LABCODE.HeaderText = "LABCODE"
        Me.LABCODE.Name = "LABCODE"
        Me.LABCODE.ReadOnly = True
        '
        'TMLTCODE
        '
        Me.TMLTCODE.DataPropertyName = "TMLTCODE"
        Me.TMLTCODE.HeaderText = "TMLTCODE"
        Me.TMLTCODE.Name = "TMLTCODE"
        Me.TMLTCODE.ReadOnly = True
        '
        'TMLTNAME
        '
        Me.TMLTNAME.DataPropertyName = "TMLTNAME"
        Me.TMLTNAME.HeaderText = "TMLTNAME"
        Me.TMLTNAME.Name = "TMLTNAME"
        Me.TMLTNAME.ReadOnly = True
        Me.TMLTNAME.Visible = False
        '
        'HCODE_PRICE
        '
        Me.HCODE_PRICE.DataPropertyName = "HCODE_PRICE"
        Me.HCODE_PRICE.HeaderText = "HCODE_PRICE"
        Me.HCODE_PRICE.Name = "HCODE_PRICE"
        Me.HCODE_PRICE.ReadOnly = True
        Me.HCODE_PRICE.Visible = False
        '
        'LOINC
        '
        Me.LOINC.DataPropertyName = "LOINC"
        Me.LOINC.HeaderText = "LOINC"
        Me.LOINC.Name = "LOINC"
        Me.LOINC.ReadOnly = True
        '
        'MINSTRUMENTBindingSource
        '
        Me.MINSTRUMENTBindingSource.DataMember = "M_SEV7"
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
        Me.cmdClose.Location = New System.Drawing.Point(623, 570)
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
        Me.cmdCancel.Location = New System.Drawing.Point(731, 570)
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
        Me.Label8.Location = New System.Drawing.Point(751, 500)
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
        Me.Label7.Location = New System.Drawing.Point(663, 500)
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
        Me.Label6.Location = New System.Drawing.Point(566, 500)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "พึงเบิกได้ :"
        '
        'txtTotal_RATECOST
        '
        Me.txtTotal_RATECOST.DataFormat = "#,##0.00"
        Me.txtTotal_RATECOST.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtTotal_RATECOST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_RATECOST.Location = New System.Drawing.Point(570, 530)
        Me.txtTotal_RATECOST.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_RATECOST.Name = "txtTotal_RATECOST"
        Me.txtTotal_RATECOST.ReadOnly = True
        Me.txtTotal_RATECOST.Size = New System.Drawing.Size(81, 26)
        Me.txtTotal_RATECOST.TabIndex = 309
        Me.txtTotal_RATECOST.TabStop = False
        Me.txtTotal_RATECOST.Text = "0.00"
        Me.txtTotal_RATECOST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_RATECOST.UseUpDownAsTab = True
        Me.txtTotal_RATECOST.value = 0.0R
        '
        'txtTotal_TOTCOPAY
        '
        Me.txtTotal_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtTotal_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtTotal_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTCOPAY.Location = New System.Drawing.Point(755, 530)
        Me.txtTotal_TOTCOPAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_TOTCOPAY.Name = "txtTotal_TOTCOPAY"
        Me.txtTotal_TOTCOPAY.ReadOnly = True
        Me.txtTotal_TOTCOPAY.Size = New System.Drawing.Size(75, 26)
        Me.txtTotal_TOTCOPAY.TabIndex = 308
        Me.txtTotal_TOTCOPAY.TabStop = False
        Me.txtTotal_TOTCOPAY.Text = "0.00"
        Me.txtTotal_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTCOPAY.UseUpDownAsTab = True
        Me.txtTotal_TOTCOPAY.value = 0.0R
        '
        'txtTotal_TOTPAY1
        '
        Me.txtTotal_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtTotal_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtTotal_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTPAY1.Location = New System.Drawing.Point(661, 530)
        Me.txtTotal_TOTPAY1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_TOTPAY1.Name = "txtTotal_TOTPAY1"
        Me.txtTotal_TOTPAY1.ReadOnly = True
        Me.txtTotal_TOTPAY1.Size = New System.Drawing.Size(85, 26)
        Me.txtTotal_TOTPAY1.TabIndex = 307
        Me.txtTotal_TOTPAY1.TabStop = False
        Me.txtTotal_TOTPAY1.Text = "0.00"
        Me.txtTotal_TOTPAY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTPAY1.UseUpDownAsTab = True
        Me.txtTotal_TOTPAY1.value = 0.0R
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(511, 530)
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
        Me.Label52.Size = New System.Drawing.Size(379, 20)
        Me.Label52.TabIndex = 230
        Me.Label52.Text = "ตรวจวินิจฉัยทางเทคนิคการแพทย์และพยาธิวิทยา :"
        '
        'pnlInput
        '
        Me.pnlInput.BackColor = System.Drawing.Color.Transparent
        Me._eClaim_Panel1.SetColorI(Me.pnlInput, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.pnlInput, System.Drawing.Color.Empty)
        Me.pnlInput.Controls.Add(Me.txtMcv)
        Me.pnlInput.Controls.Add(Me.Label10)
        Me.pnlInput.Controls.Add(Me.Label13)
        Me.pnlInput.Controls.Add(Me.Label14)
        Me.pnlInput.Controls.Add(Me.rdNE)
        Me.pnlInput.Controls.Add(Me.rdPO)
        Me.pnlInput.Controls.Add(Me.Label12)
        Me.pnlInput.Controls.Add(Me.txtHCT)
        Me.pnlInput.Controls.Add(Me.Label11)
        Me.pnlInput.Controls.Add(Me.Label53)
        Me.pnlInput.Controls.Add(Me.Label63)
        Me.pnlInput.Controls.Add(Me.Label64)
        Me.pnlInput.Controls.Add(Me.Label65)
        Me.pnlInput.Controls.Add(Me.Label57)
        Me.pnlInput.Controls.Add(Me.Label9)
        Me.pnlInput.Controls.Add(Me.txtCostLab)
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
        Me.pnlInput.Controls.Add(Me.txtNameLab)
        Me.pnlInput.Controls.Add(Me.cmdDelItem)
        Me.pnlInput.Controls.Add(Me.txtCode)
        Me.pnlInput.Controls.Add(Me.txtCodeLab)
        Me.pnlInput.Controls.Add(Me.txtUnit)
        Me.pnlInput.Controls.Add(Me.txtTMLTCode)
        Me.pnlInput.Controls.Add(Me.txtLOINC)
        Me.pnlInput.Controls.Add(Me.dgvDisplayItem)
        Me.pnlInput.Controls.Add(Me.dgvDisplayItemTMLT)
        Me.pnlInput.Location = New System.Drawing.Point(20, 34)
        Me.pnlInput.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInput.Name = "pnlInput"
        Me._eClaim_Panel1.SetOrientation(Me.pnlInput, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.pnlInput.Size = New System.Drawing.Size(870, 280)
        Me.pnlInput.TabIndex = 370
        '
        'txtMcv
        '
        Me.txtMcv.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txtMcv.Enabled = False
        Me.txtMcv.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMcv.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.txtMcv.Location = New System.Drawing.Point(664, 160)
        Me.txtMcv.Mask = "00.00"
        Me.txtMcv.Name = "txtMcv"
        Me.txtMcv.Size = New System.Drawing.Size(56, 26)
        Me.txtMcv.TabIndex = 241
        Me.txtMcv.Text = "0000"
        Me.txtMcv.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 160)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 20)
        Me.Label10.TabIndex = 334
        Me.Label10.Text = "ผลตรวจ :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(724, 160)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 20)
        Me.Label13.TabIndex = 333
        Me.Label13.Text = "fl"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(598, 160)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 20)
        Me.Label14.TabIndex = 331
        Me.Label14.Text = "MCV :"
        '
        'rdNE
        '
        Me.rdNE.AutoSize = True
        Me.rdNE.Enabled = False
        Me.rdNE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rdNE.Location = New System.Drawing.Point(257, 160)
        Me.rdNE.Name = "rdNE"
        Me.rdNE.Size = New System.Drawing.Size(110, 22)
        Me.rdNE.TabIndex = 330
        Me.rdNE.TabStop = True
        Me.rdNE.Text = "NEGATIVE"
        Me.rdNE.UseVisualStyleBackColor = True
        '
        'rdPO
        '
        Me.rdPO.AutoSize = True
        Me.rdPO.Enabled = False
        Me.rdPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rdPO.Location = New System.Drawing.Point(108, 160)
        Me.rdPO.Name = "rdPO"
        Me.rdPO.Size = New System.Drawing.Size(103, 22)
        Me.rdPO.TabIndex = 329
        Me.rdPO.TabStop = True
        Me.rdPO.Text = "POSITIVE"
        Me.rdPO.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(542, 160)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 20)
        Me.Label12.TabIndex = 328
        Me.Label12.Text = "%"
        '
        'txtHCT
        '
        Me.txtHCT.DataFormat = "00"
        Me.txtHCT.DataType = _eClaim.Framework.Components.MISDataType.Integer
        Me.txtHCT.Enabled = False
        Me.txtHCT.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtHCT.Location = New System.Drawing.Point(483, 160)
        Me.txtHCT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtHCT.MaxLength = 2
        Me.txtHCT.Name = "txtHCT"
        Me.txtHCT.Size = New System.Drawing.Size(51, 26)
        Me.txtHCT.TabIndex = 240
        Me.txtHCT.Text = "00"
        Me.txtHCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtHCT.UseUpDownAsTab = True
        Me.txtHCT.value = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(416, 160)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 20)
        Me.Label11.TabIndex = 326
        Me.Label11.Text = "HCT :"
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
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label63.Location = New System.Drawing.Point(1, 47)
        Me.Label63.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(97, 20)
        Me.Label63.TabIndex = 231
        Me.Label63.Text = "TMLTCode"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label64.Location = New System.Drawing.Point(265, 47)
        Me.Label64.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(112, 20)
        Me.Label64.TabIndex = 231
        Me.Label64.Text = "LAbCode :"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label65.Location = New System.Drawing.Point(560, 47)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(77, 20)
        Me.Label65.TabIndex = 231
        Me.Label65.Text = "LOINC :"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(565, 82)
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
        Me.Label9.Location = New System.Drawing.Point(35, 80)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 20)
        Me.Label9.TabIndex = 314
        Me.Label9.Text = "หน่วย :"
        '
        'txtCostLab
        '
        Me.txtCostLab.DataFormat = "#,##0.00"
        Me.txtCostLab.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtCostLab.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtCostLab.Location = New System.Drawing.Point(389, 75)
        Me.txtCostLab.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCostLab.Name = "txtCostLab"
        Me.txtCostLab.ReadOnly = True
        Me.txtCostLab.Size = New System.Drawing.Size(116, 26)
        Me.txtCostLab.TabIndex = 235
        Me.txtCostLab.TabStop = False
        Me.txtCostLab.Text = "0.00"
        Me.txtCostLab.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCostLab.UseUpDownAsTab = True
        Me.txtCostLab.value = 0.0R
        Me.txtCostLab.Visible = False
        '
        'txtCost
        '
        Me.txtCost.DataFormat = "#,##0.00"
        Me.txtCost.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtCost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtCost.Location = New System.Drawing.Point(389, 80)
        Me.txtCost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.ReadOnly = True
        Me.txtCost.Size = New System.Drawing.Size(116, 26)
        Me.txtCost.TabIndex = 235
        Me.txtCost.TabStop = False
        Me.txtCost.Text = "0.00"
        Me.txtCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCost.UseUpDownAsTab = True
        Me.txtCost.value = 0.0R
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(265, 82)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "ราคากลาง :"
        '
        'txtQty
        '
        Me.txtQty.DataType = _eClaim.Framework.Components.MISDataType.Integer
        Me.txtQty.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtQty.Location = New System.Drawing.Point(655, 80)
        Me.txtQty.Margin = New System.Windows.Forms.Padding(4)
        Me.txtQty.MaxLength = 5
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(51, 26)
        Me.txtQty.TabIndex = 233
        Me.txtQty.Text = "0"
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQty.UseUpDownAsTab = True
        Me.txtQty.value = 0
        '
        'txtTOTCOPay
        '
        Me.txtTOTCOPay.DataFormat = "#,##0.00"
        Me.txtTOTCOPay.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtTOTCOPay.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTOTCOPay.Location = New System.Drawing.Point(655, 120)
        Me.txtTOTCOPay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTOTCOPay.Name = "txtTOTCOPay"
        Me.txtTOTCOPay.ReadOnly = True
        Me.txtTOTCOPay.Size = New System.Drawing.Size(108, 26)
        Me.txtTOTCOPay.TabIndex = 239
        Me.txtTOTCOPay.TabStop = False
        Me.txtTOTCOPay.Text = "0.00"
        Me.txtTOTCOPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTOTCOPay.UseUpDownAsTab = True
        Me.txtTOTCOPay.value = 0.0R
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(269, 120)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "ขอเบิก :"
        '
        'txtRateCost
        '
        Me.txtRateCost.DataFormat = "#,##0.00"
        Me.txtRateCost.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtRateCost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtRateCost.Location = New System.Drawing.Point(105, 120)
        Me.txtRateCost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRateCost.Name = "txtRateCost"
        Me.txtRateCost.ReadOnly = True
        Me.txtRateCost.Size = New System.Drawing.Size(132, 26)
        Me.txtRateCost.TabIndex = 237
        Me.txtRateCost.TabStop = False
        Me.txtRateCost.Text = "0.00"
        Me.txtRateCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRateCost.UseUpDownAsTab = True
        Me.txtRateCost.value = 0.0R
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(560, 120)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "ส่วนเกิน :"
        '
        'txtTOTPay1
        '
        Me.txtTOTPay1.DataFormat = "#,##0.00"
        Me.txtTOTPay1.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtTOTPay1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTOTPay1.Location = New System.Drawing.Point(389, 120)
        Me.txtTOTPay1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTOTPay1.MaxLength = 20
        Me.txtTOTPay1.Name = "txtTOTPay1"
        Me.txtTOTPay1.Size = New System.Drawing.Size(116, 26)
        Me.txtTOTPay1.TabIndex = 238
        Me.txtTOTPay1.Text = "0.00"
        Me.txtTOTPay1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTOTPay1.UseUpDownAsTab = True
        Me.txtTOTPay1.value = 0.0R
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 120)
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
        Me.cmdAddItem.Location = New System.Drawing.Point(513, 240)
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
        Me.txtName.Size = New System.Drawing.Size(543, 26)
        Me.txtName.TabIndex = 233
        Me.txtName.TabStop = False
        Me.txtName.UseUpDownAsTab = True
        Me.txtName.value = CType(resources.GetObject("txtName.value"), Object)
        '
        'txtNameLab
        '
        Me.txtNameLab.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtNameLab.Location = New System.Drawing.Point(247, 6)
        Me.txtNameLab.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNameLab.Name = "txtNameLab"
        Me.txtNameLab.ReadOnly = True
        Me.txtNameLab.Size = New System.Drawing.Size(543, 26)
        Me.txtNameLab.TabIndex = 233
        Me.txtNameLab.TabStop = False
        Me.txtNameLab.UseUpDownAsTab = True
        Me.txtNameLab.value = CType(resources.GetObject("txtNameLab.value"), Object)
        Me.txtNameLab.Visible = False
        '
        'cmdDelItem
        '
        Me.cmdDelItem.Image = My.Resources.Resources.btn_del
        Me.cmdDelItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelItem.Location = New System.Drawing.Point(634, 240)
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
        'txtCodeLab
        '
        Me.txtCodeLab.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtCodeLab.Location = New System.Drawing.Point(389, 45)
        Me.txtCodeLab.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCodeLab.Name = "txtCodeLab"
        Me.txtCodeLab.ReadOnly = True
        Me.txtCodeLab.Size = New System.Drawing.Size(132, 26)
        Me.txtCodeLab.TabIndex = 242
        '
        'txtUnit
        '
        Me.txtUnit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtUnit.Location = New System.Drawing.Point(105, 80)
        Me.txtUnit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.ReadOnly = True
        Me.txtUnit.Size = New System.Drawing.Size(132, 26)
        Me.txtUnit.TabIndex = 234
        Me.txtUnit.TabStop = False
        Me.txtUnit.UseUpDownAsTab = True
        Me.txtUnit.value = CType(resources.GetObject("txtUnit.value"), Object)
        '
        'txtTMLTCode
        '
        Me.txtTMLTCode.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTMLTCode.Location = New System.Drawing.Point(115, 45)
        Me.txtTMLTCode.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTMLTCode.MaxLength = 10
        Me.txtTMLTCode.Name = "txtTMLTCode"
        Me.txtTMLTCode.Size = New System.Drawing.Size(132, 26)
        Me.txtTMLTCode.TabIndex = 241
        Me.txtTMLTCode.ReadOnly = False
        Me.txtTMLTCode.value = CType(resources.GetObject("txtTMLTCode.value"), Object)
        Me.txtTMLTCode.TabStop = False
        Me.txtTMLTCode.UseUpDownAsTab = True
        '
        'txtLOINC
        '
        Me.txtLOINC.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtLOINC.Location = New System.Drawing.Point(655, 45)
        Me.txtLOINC.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLOINC.Name = "txtLOINC"
        Me.txtLOINC.ReadOnly = True
        Me.txtLOINC.Size = New System.Drawing.Size(132, 26)
        Me.txtLOINC.TabIndex = 234
        Me.txtLOINC.TabStop = False
        Me.txtLOINC.UseUpDownAsTab = True
        Me.txtLOINC.value = CType(resources.GetObject("txtLOINC.value"), Object)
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplayItem.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDisplayItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDisplayItem.ColumnHeadersVisible = False
        Me.dgvDisplayItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDisplayItem.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDisplayItem.Location = New System.Drawing.Point(105, 33)
        Me.dgvDisplayItem.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDisplayItem.MultiSelect = False
        Me.dgvDisplayItem.Name = "dgvDisplayItem"
        Me.dgvDisplayItem.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplayItem.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDisplayItem.RowHeadersVisible = False
        Me.dgvDisplayItem.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDisplayItem.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDisplayItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDisplayItem.Size = New System.Drawing.Size(685, 161)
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
        'Column5
        '
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column15
        '
        Me.Column15.DataPropertyName = "LABCODE"
        Me.Column15.HeaderText = "Column15"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Visible = False
        '
        'Column16
        '
        Me.Column16.DataPropertyName = "TMLTCODE"
        Me.Column16.HeaderText = "Column16"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Visible = False
        '
        'Column17
        '
        Me.Column17.DataPropertyName = "TMLTNAME"
        Me.Column17.HeaderText = "Column17"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Visible = False
        '
        'Column18
        '
        Me.Column18.DataPropertyName = "HCODE_PRICE"
        Me.Column18.HeaderText = "Column18"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.Visible = False
        '
        'Column19
        '
        Me.Column19.DataPropertyName = "LOINC"
        Me.Column19.HeaderText = "Column19"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.Visible = False
        '
        'dgvDisplayItemTMLT
        '
        Me.dgvDisplayItemTMLT.AllowUserToAddRows = False
        Me.dgvDisplayItemTMLT.AllowUserToDeleteRows = False
        Me.dgvDisplayItemTMLT.AllowUserToResizeColumns = False
        Me.dgvDisplayItemTMLT.AllowUserToResizeRows = False
        Me.dgvDisplayItemTMLT.BackgroundColor = System.Drawing.Color.White
        Me.dgvDisplayItemTMLT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvDisplayItemTMLT.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvDisplayItemTMLT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvDisplayItemTMLT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDisplayItemTMLT.ColumnHeadersVisible = False
        Me.dgvDisplayItemTMLT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column12, Me.Column10, Me.Column11, Me.Column13, Me.Column14})
        Me.dgvDisplayItemTMLT.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDisplayItemTMLT.Location = New System.Drawing.Point(105, 74)
        Me.dgvDisplayItemTMLT.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvDisplayItemTMLT.MultiSelect = False
        Me.dgvDisplayItemTMLT.Name = "dgvDisplayItemTMLT"
        Me.dgvDisplayItemTMLT.ReadOnly = True
        Me.dgvDisplayItemTMLT.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDisplayItemTMLT.RowHeadersVisible = False
        Me.dgvDisplayItemTMLT.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvDisplayItemTMLT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvDisplayItemTMLT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDisplayItemTMLT.Size = New System.Drawing.Size(770, 161)
        Me.dgvDisplayItemTMLT.TabIndex = 305
        Me.dgvDisplayItemTMLT.Visible = False
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "LABCODE"
        Me.Column6.HeaderText = "Column6"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 70
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "TMLTCODE"
        Me.Column7.HeaderText = "Column7"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 70
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "TMLTNAME"
        Me.Column8.HeaderText = "Column8"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 280
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "HCODE_PRICE"
        Me.Column9.HeaderText = "Column9"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Visible = False
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "COST"
        Me.Column12.FillWeight = 4.797345!
        Me.Column12.HeaderText = "Column12"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 60
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "LOINC"
        Me.Column10.HeaderText = "Column10"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "NAME"
        Me.Column11.FillWeight = 188.6037!
        Me.Column11.HeaderText = "Column11"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 280
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "CODE"
        Me.Column13.FillWeight = 106.599!
        Me.Column13.HeaderText = "Column13"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Visible = False
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "UNIT"
        Me.Column14.HeaderText = "Column14"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Visible = False
        '
        'frmCalSev7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 620)
        Me.Controls.Add(Me.PanelMain)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmCalSev7"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายการอวัยวะเทียม/อุปกรณ์บำบัดรักษา"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        CType(Me.dgvItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MINSTRUMENTBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInput.ResumeLayout(False)
        Me.pnlInput.PerformLayout()
        CType(Me.dgvDisplayItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDisplayItemTMLT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents txtQty As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCostLab As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtNameLab As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCodeLab As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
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
    Friend WithEvents txtTMLTCode As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtLOINC As _eClaim.Framework.Components._eClaim_TextBox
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
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents rdNE As System.Windows.Forms.RadioButton
    Friend WithEvents rdPO As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtHCT As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents HCTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MCVDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STATUSDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMcv As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dgvDisplayItemTMLT As System.Windows.Forms.DataGridView
    Friend WithEvents ECLAIMNODataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HCODEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CODEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNITDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QTYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RATECOST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTCOPAYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTCOPAY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTPAY1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RATECOSTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MCV As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LABCODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TMLTCODE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TMLTNAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HCODE_PRICE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LOINC As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
