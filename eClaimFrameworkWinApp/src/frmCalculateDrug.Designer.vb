<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculateDrug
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculateDrug))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelMainDrug = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGrpname = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPA = New System.Windows.Forms.TextBox()
        Me.dgvDrug = New System.Windows.Forms.DataGridView()
        Me.ECLAIMNODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HCODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIDSTDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DIDNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.REGNODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DOSAGEFORMDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COMPANYNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.STRENGTHDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UNITDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QTYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.COSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RATECOSTDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTPAY1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TOTCOPAYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRPCODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GRPNAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CATEGORYDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CATENAMEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DTOTPAY1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DRUG_REMARK_CODEDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PA_NO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MDRUGBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EclaimDS = New EclaimDS()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDrug_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboNedReason = New System.Windows.Forms.ComboBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbnDrug02 = New System.Windows.Forms.RadioButton()
        Me.rbnDrug01 = New System.Windows.Forms.RadioButton()
        Me.txtDrug_Strength = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDrug_Dosageform = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnDrugSearch = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDrug_Unit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotal_RATECOST = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdCal_DRUG = New System.Windows.Forms.Button()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtDrug_TOTPay1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDrug_RateCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDrug_QYT = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtDrugName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtDrugID = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.dvgDisplayDrug = New System.Windows.Forms.DataGridView()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMainDrug.SuspendLayout()
        CType(Me.dgvDrug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MDRUGBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dvgDisplayDrug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelMainDrug
        '
        Me.PanelMainDrug.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.PanelMainDrug, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMainDrug, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMainDrug.Controls.Add(Me.Label16)
        Me.PanelMainDrug.Controls.Add(Me.txtGrpname)
        Me.PanelMainDrug.Controls.Add(Me.Label4)
        Me.PanelMainDrug.Controls.Add(Me.txtPA)
        Me.PanelMainDrug.Controls.Add(Me.dgvDrug)
        Me.PanelMainDrug.Controls.Add(Me.Label15)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_TOTCOPAY)
        Me.PanelMainDrug.Controls.Add(Me.Label14)
        Me.PanelMainDrug.Controls.Add(Me.cboNedReason)
        Me.PanelMainDrug.Controls.Add(Me.RadioButton2)
        Me.PanelMainDrug.Controls.Add(Me.RadioButton1)
        Me.PanelMainDrug.Controls.Add(Me.Label13)
        Me.PanelMainDrug.Controls.Add(Me.Label12)
        Me.PanelMainDrug.Controls.Add(Me.Panel1)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_Strength)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_Dosageform)
        Me.PanelMainDrug.Controls.Add(Me.Label11)
        Me.PanelMainDrug.Controls.Add(Me.btnDrugSearch)
        Me.PanelMainDrug.Controls.Add(Me.cmdClose)
        Me.PanelMainDrug.Controls.Add(Me.cmdCancel)
        Me.PanelMainDrug.Controls.Add(Me.Label9)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_Unit)
        Me.PanelMainDrug.Controls.Add(Me.Label8)
        Me.PanelMainDrug.Controls.Add(Me.Label7)
        Me.PanelMainDrug.Controls.Add(Me.Label6)
        Me.PanelMainDrug.Controls.Add(Me.txtTotal_RATECOST)
        Me.PanelMainDrug.Controls.Add(Me.txtTotal_TOTCOPAY)
        Me.PanelMainDrug.Controls.Add(Me.txtTotal_TOTPAY1)
        Me.PanelMainDrug.Controls.Add(Me.Label5)
        Me.PanelMainDrug.Controls.Add(Me.cmdCal_DRUG)
        Me.PanelMainDrug.Controls.Add(Me.cmdDel)
        Me.PanelMainDrug.Controls.Add(Me.cmdAdd)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_TOTPay1)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_RateCost)
        Me.PanelMainDrug.Controls.Add(Me.Label3)
        Me.PanelMainDrug.Controls.Add(Me.Label2)
        Me.PanelMainDrug.Controls.Add(Me.txtDrug_QYT)
        Me.PanelMainDrug.Controls.Add(Me.Label1)
        Me.PanelMainDrug.Controls.Add(Me.Label57)
        Me.PanelMainDrug.Controls.Add(Me.txtDrugName)
        Me.PanelMainDrug.Controls.Add(Me.txtDrugID)
        Me.PanelMainDrug.Controls.Add(Me.Label53)
        Me.PanelMainDrug.Controls.Add(Me.dvgDisplayDrug)
        Me.PanelMainDrug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainDrug.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainDrug.Name = "PanelMainDrug"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMainDrug, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMainDrug.Size = New System.Drawing.Size(860, 498)
        Me.PanelMainDrug.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(525, 92)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(51, 16)
        Me.Label16.TabIndex = 372
        Me.Label16.Text = "ประเภท"
        '
        'txtGrpname
        '
        Me.txtGrpname.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtGrpname.Location = New System.Drawing.Point(527, 111)
        Me.txtGrpname.Name = "txtGrpname"
        Me.txtGrpname.ReadOnly = True
        Me.txtGrpname.Size = New System.Drawing.Size(300, 22)
        Me.txtGrpname.TabIndex = 371
        Me.txtGrpname.TabStop = False
        Me.txtGrpname.UseUpDownAsTab = True
        Me.txtGrpname.value = resources.GetObject("txtGrpname.value")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(330, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 370
        Me.Label4.Text = "PA No."
        '
        'txtPA
        '
        Me.txtPA.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtPA.Location = New System.Drawing.Point(330, 167)
        Me.txtPA.MaxLength = 9
        Me.txtPA.Name = "txtPA"
        Me.txtPA.Size = New System.Drawing.Size(108, 22)
        Me.txtPA.TabIndex = 369
        '
        'dgvDrug
        '
        Me.dgvDrug.AllowUserToAddRows = False
        Me.dgvDrug.AllowUserToDeleteRows = False
        Me.dgvDrug.AutoGenerateColumns = False
        Me.dgvDrug.BackgroundColor = System.Drawing.Color.White
        Me.dgvDrug.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDrug.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ECLAIMNODataGridViewTextBoxColumn, Me.HCODEDataGridViewTextBoxColumn, Me.DIDSTDDataGridViewTextBoxColumn, Me.DIDNAMEDataGridViewTextBoxColumn, Me.REGNODataGridViewTextBoxColumn, Me.DOSAGEFORMDataGridViewTextBoxColumn, Me.COMPANYNAMEDataGridViewTextBoxColumn, Me.STRENGTHDataGridViewTextBoxColumn, Me.UNITDataGridViewTextBoxColumn, Me.QTYDataGridViewTextBoxColumn, Me.COSTDataGridViewTextBoxColumn, Me.RATECOSTDataGridViewTextBoxColumn, Me.TOTPAY1DataGridViewTextBoxColumn, Me.TOTCOPAYDataGridViewTextBoxColumn, Me.GRPCODEDataGridViewTextBoxColumn, Me.GRPNAMEDataGridViewTextBoxColumn, Me.CATEGORYDataGridViewTextBoxColumn, Me.CATENAMEDataGridViewTextBoxColumn, Me.DTOTPAY1DataGridViewTextBoxColumn, Me.DRUG_REMARK_CODEDataGridViewTextBoxColumn, Me.PA_NO})
        Me.dgvDrug.DataSource = Me.MDRUGBindingSource
        Me.dgvDrug.Location = New System.Drawing.Point(16, 217)
        Me.dgvDrug.MultiSelect = False
        Me.dgvDrug.Name = "dgvDrug"
        Me.dgvDrug.ReadOnly = True
        Me.dgvDrug.RowHeadersVisible = False
        Me.dgvDrug.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDrug.Size = New System.Drawing.Size(831, 183)
        Me.dgvDrug.TabIndex = 368
        '
        'ECLAIMNODataGridViewTextBoxColumn
        '
        Me.ECLAIMNODataGridViewTextBoxColumn.DataPropertyName = "ECLAIM_NO"
        Me.ECLAIMNODataGridViewTextBoxColumn.HeaderText = "ECLAIM_NO"
        Me.ECLAIMNODataGridViewTextBoxColumn.Name = "ECLAIMNODataGridViewTextBoxColumn"
        Me.ECLAIMNODataGridViewTextBoxColumn.ReadOnly = True
        Me.ECLAIMNODataGridViewTextBoxColumn.Visible = False
        '
        'HCODEDataGridViewTextBoxColumn
        '
        Me.HCODEDataGridViewTextBoxColumn.DataPropertyName = "HCODE"
        Me.HCODEDataGridViewTextBoxColumn.HeaderText = "HCODE"
        Me.HCODEDataGridViewTextBoxColumn.Name = "HCODEDataGridViewTextBoxColumn"
        Me.HCODEDataGridViewTextBoxColumn.ReadOnly = True
        Me.HCODEDataGridViewTextBoxColumn.Visible = False
        '
        'DIDSTDDataGridViewTextBoxColumn
        '
        Me.DIDSTDDataGridViewTextBoxColumn.DataPropertyName = "DIDSTD"
        Me.DIDSTDDataGridViewTextBoxColumn.HeaderText = "รหัสยา 24 หลัก"
        Me.DIDSTDDataGridViewTextBoxColumn.Name = "DIDSTDDataGridViewTextBoxColumn"
        Me.DIDSTDDataGridViewTextBoxColumn.ReadOnly = True
        Me.DIDSTDDataGridViewTextBoxColumn.Width = 160
        '
        'DIDNAMEDataGridViewTextBoxColumn
        '
        Me.DIDNAMEDataGridViewTextBoxColumn.DataPropertyName = "DIDNAME"
        Me.DIDNAMEDataGridViewTextBoxColumn.HeaderText = "รายการ"
        Me.DIDNAMEDataGridViewTextBoxColumn.Name = "DIDNAMEDataGridViewTextBoxColumn"
        Me.DIDNAMEDataGridViewTextBoxColumn.ReadOnly = True
        '
        'REGNODataGridViewTextBoxColumn
        '
        Me.REGNODataGridViewTextBoxColumn.DataPropertyName = "REGNO"
        Me.REGNODataGridViewTextBoxColumn.HeaderText = "REGNO"
        Me.REGNODataGridViewTextBoxColumn.Name = "REGNODataGridViewTextBoxColumn"
        Me.REGNODataGridViewTextBoxColumn.ReadOnly = True
        Me.REGNODataGridViewTextBoxColumn.Visible = False
        '
        'DOSAGEFORMDataGridViewTextBoxColumn
        '
        Me.DOSAGEFORMDataGridViewTextBoxColumn.DataPropertyName = "DOSAGEFORM"
        Me.DOSAGEFORMDataGridViewTextBoxColumn.HeaderText = "DOSAGEFORM"
        Me.DOSAGEFORMDataGridViewTextBoxColumn.Name = "DOSAGEFORMDataGridViewTextBoxColumn"
        Me.DOSAGEFORMDataGridViewTextBoxColumn.ReadOnly = True
        Me.DOSAGEFORMDataGridViewTextBoxColumn.Visible = False
        '
        'COMPANYNAMEDataGridViewTextBoxColumn
        '
        Me.COMPANYNAMEDataGridViewTextBoxColumn.DataPropertyName = "COMPANYNAME"
        Me.COMPANYNAMEDataGridViewTextBoxColumn.HeaderText = "COMPANYNAME"
        Me.COMPANYNAMEDataGridViewTextBoxColumn.Name = "COMPANYNAMEDataGridViewTextBoxColumn"
        Me.COMPANYNAMEDataGridViewTextBoxColumn.ReadOnly = True
        Me.COMPANYNAMEDataGridViewTextBoxColumn.Visible = False
        '
        'STRENGTHDataGridViewTextBoxColumn
        '
        Me.STRENGTHDataGridViewTextBoxColumn.DataPropertyName = "STRENGTH"
        Me.STRENGTHDataGridViewTextBoxColumn.HeaderText = "STRENGTH"
        Me.STRENGTHDataGridViewTextBoxColumn.Name = "STRENGTHDataGridViewTextBoxColumn"
        Me.STRENGTHDataGridViewTextBoxColumn.ReadOnly = True
        Me.STRENGTHDataGridViewTextBoxColumn.Visible = False
        '
        'UNITDataGridViewTextBoxColumn
        '
        Me.UNITDataGridViewTextBoxColumn.DataPropertyName = "UNIT"
        Me.UNITDataGridViewTextBoxColumn.HeaderText = "หน่วย"
        Me.UNITDataGridViewTextBoxColumn.Name = "UNITDataGridViewTextBoxColumn"
        Me.UNITDataGridViewTextBoxColumn.ReadOnly = True
        '
        'QTYDataGridViewTextBoxColumn
        '
        Me.QTYDataGridViewTextBoxColumn.DataPropertyName = "QTY"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.QTYDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.QTYDataGridViewTextBoxColumn.HeaderText = "จำนวน"
        Me.QTYDataGridViewTextBoxColumn.Name = "QTYDataGridViewTextBoxColumn"
        Me.QTYDataGridViewTextBoxColumn.ReadOnly = True
        Me.QTYDataGridViewTextBoxColumn.Width = 50
        '
        'COSTDataGridViewTextBoxColumn
        '
        Me.COSTDataGridViewTextBoxColumn.DataPropertyName = "COST"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.COSTDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.COSTDataGridViewTextBoxColumn.HeaderText = "ราคากลาง"
        Me.COSTDataGridViewTextBoxColumn.Name = "COSTDataGridViewTextBoxColumn"
        Me.COSTDataGridViewTextBoxColumn.ReadOnly = True
        Me.COSTDataGridViewTextBoxColumn.Width = 80
        '
        'RATECOSTDataGridViewTextBoxColumn
        '
        Me.RATECOSTDataGridViewTextBoxColumn.DataPropertyName = "RATECOST"
        Me.RATECOSTDataGridViewTextBoxColumn.HeaderText = "RATECOST"
        Me.RATECOSTDataGridViewTextBoxColumn.Name = "RATECOSTDataGridViewTextBoxColumn"
        Me.RATECOSTDataGridViewTextBoxColumn.ReadOnly = True
        Me.RATECOSTDataGridViewTextBoxColumn.Visible = False
        '
        'TOTPAY1DataGridViewTextBoxColumn
        '
        Me.TOTPAY1DataGridViewTextBoxColumn.DataPropertyName = "TOTPAY1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTPAY1DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.TOTPAY1DataGridViewTextBoxColumn.HeaderText = "ขอเบิก"
        Me.TOTPAY1DataGridViewTextBoxColumn.Name = "TOTPAY1DataGridViewTextBoxColumn"
        Me.TOTPAY1DataGridViewTextBoxColumn.ReadOnly = True
        Me.TOTPAY1DataGridViewTextBoxColumn.Width = 80
        '
        'TOTCOPAYDataGridViewTextBoxColumn
        '
        Me.TOTCOPAYDataGridViewTextBoxColumn.DataPropertyName = "TOTCOPAY"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTCOPAYDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.TOTCOPAYDataGridViewTextBoxColumn.HeaderText = "ส่วนเกิน"
        Me.TOTCOPAYDataGridViewTextBoxColumn.Name = "TOTCOPAYDataGridViewTextBoxColumn"
        Me.TOTCOPAYDataGridViewTextBoxColumn.ReadOnly = True
        Me.TOTCOPAYDataGridViewTextBoxColumn.Width = 80
        '
        'GRPCODEDataGridViewTextBoxColumn
        '
        Me.GRPCODEDataGridViewTextBoxColumn.DataPropertyName = "GRPCODE"
        Me.GRPCODEDataGridViewTextBoxColumn.HeaderText = "GRPCODE"
        Me.GRPCODEDataGridViewTextBoxColumn.Name = "GRPCODEDataGridViewTextBoxColumn"
        Me.GRPCODEDataGridViewTextBoxColumn.ReadOnly = True
        Me.GRPCODEDataGridViewTextBoxColumn.Visible = False
        '
        'GRPNAMEDataGridViewTextBoxColumn
        '
        Me.GRPNAMEDataGridViewTextBoxColumn.DataPropertyName = "GRPNAME"
        Me.GRPNAMEDataGridViewTextBoxColumn.HeaderText = "ประเภท"
        Me.GRPNAMEDataGridViewTextBoxColumn.Name = "GRPNAMEDataGridViewTextBoxColumn"
        Me.GRPNAMEDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CATEGORYDataGridViewTextBoxColumn
        '
        Me.CATEGORYDataGridViewTextBoxColumn.DataPropertyName = "CATEGORY"
        Me.CATEGORYDataGridViewTextBoxColumn.HeaderText = "CATEGORY"
        Me.CATEGORYDataGridViewTextBoxColumn.Name = "CATEGORYDataGridViewTextBoxColumn"
        Me.CATEGORYDataGridViewTextBoxColumn.ReadOnly = True
        Me.CATEGORYDataGridViewTextBoxColumn.Visible = False
        '
        'CATENAMEDataGridViewTextBoxColumn
        '
        Me.CATENAMEDataGridViewTextBoxColumn.DataPropertyName = "CATENAME"
        Me.CATENAMEDataGridViewTextBoxColumn.HeaderText = "หมวดยา"
        Me.CATENAMEDataGridViewTextBoxColumn.Name = "CATENAMEDataGridViewTextBoxColumn"
        Me.CATENAMEDataGridViewTextBoxColumn.ReadOnly = True
        '
        'DTOTPAY1DataGridViewTextBoxColumn
        '
        Me.DTOTPAY1DataGridViewTextBoxColumn.DataPropertyName = "DTOTPAY1"
        Me.DTOTPAY1DataGridViewTextBoxColumn.HeaderText = "DTOTPAY1"
        Me.DTOTPAY1DataGridViewTextBoxColumn.Name = "DTOTPAY1DataGridViewTextBoxColumn"
        Me.DTOTPAY1DataGridViewTextBoxColumn.ReadOnly = True
        Me.DTOTPAY1DataGridViewTextBoxColumn.Visible = False
        '
        'DRUG_REMARK_CODEDataGridViewTextBoxColumn
        '
        Me.DRUG_REMARK_CODEDataGridViewTextBoxColumn.DataPropertyName = "DRUG_REMARK_CODE"
        Me.DRUG_REMARK_CODEDataGridViewTextBoxColumn.HeaderText = "เหตุผล"
        Me.DRUG_REMARK_CODEDataGridViewTextBoxColumn.Name = "DRUG_REMARK_CODEDataGridViewTextBoxColumn"
        Me.DRUG_REMARK_CODEDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PA_NO
        '
        Me.PA_NO.DataPropertyName = "PA_NO"
        Me.PA_NO.HeaderText = "PA No."
        Me.PA_NO.Name = "PA_NO"
        Me.PA_NO.ReadOnly = True
        '
        'MDRUGBindingSource
        '
        Me.MDRUGBindingSource.DataMember = "M_DRUG"
        Me.MDRUGBindingSource.DataSource = Me.EclaimDS
        '
        'EclaimDS
        '
        Me.EclaimDS.DataSetName = "EclaimDS"
        Me.EclaimDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(602, 215)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 16)
        Me.Label15.TabIndex = 367
        Me.Label15.Text = "ส่วนเกิน"
        Me.Label15.Visible = False
        '
        'txtDrug_TOTCOPAY
        '
        Me.txtDrug_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtDrug_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtDrug_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_TOTCOPAY.Location = New System.Drawing.Point(605, 234)
        Me.txtDrug_TOTCOPAY.Name = "txtDrug_TOTCOPAY"
        Me.txtDrug_TOTCOPAY.ReadOnly = True
        Me.txtDrug_TOTCOPAY.Size = New System.Drawing.Size(65, 22)
        Me.txtDrug_TOTCOPAY.TabIndex = 366
        Me.txtDrug_TOTCOPAY.TabStop = False
        Me.txtDrug_TOTCOPAY.Text = "0.00"
        Me.txtDrug_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDrug_TOTCOPAY.UseUpDownAsTab = True
        Me.txtDrug_TOTCOPAY.value = 0
        Me.txtDrug_TOTCOPAY.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(13, 150)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(220, 16)
        Me.Label14.TabIndex = 365
        Me.Label14.Text = "เหตุผลการใช้ยานอกบัญชียาหลักแห่งชาติ"
        '
        'cboNedReason
        '
        Me.cboNedReason.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNedReason.FormattingEnabled = True
        Me.cboNedReason.Location = New System.Drawing.Point(16, 168)
        Me.cboNedReason.Name = "cboNedReason"
        Me.cboNedReason.Size = New System.Drawing.Size(309, 21)
        Me.cboNedReason.TabIndex = 364
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(404, 39)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(146, 17)
        Me.RadioButton2.TabIndex = 363
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "ยาที่ใช้ในหน่วยบริการ"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(307, 39)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton1.TabIndex = 362
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ทั้งหมด"
        Me.RadioButton1.UseVisualStyleBackColor = False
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
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(11, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 20)
        Me.Label12.TabIndex = 355
        Me.Label12.Text = "เลือกหมวดยา :"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.Empty)
        Me.Panel1.Controls.Add(Me.rbnDrug02)
        Me.Panel1.Controls.Add(Me.rbnDrug01)
        Me.Panel1.Location = New System.Drawing.Point(128, 8)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel1.Size = New System.Drawing.Size(622, 30)
        Me.Panel1.TabIndex = 356
        '
        'rbnDrug02
        '
        Me.rbnDrug02.AutoSize = True
        Me.rbnDrug02.Checked = True
        Me.rbnDrug02.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rbnDrug02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rbnDrug02.ForeColor = System.Drawing.Color.Maroon
        Me.rbnDrug02.Location = New System.Drawing.Point(345, 4)
        Me.rbnDrug02.Name = "rbnDrug02"
        Me.rbnDrug02.Size = New System.Drawing.Size(135, 20)
        Me.rbnDrug02.TabIndex = 354
        Me.rbnDrug02.TabStop = True
        Me.rbnDrug02.Text = "ยาที่นำไปใช้ต่อที่บ้าน"
        Me.rbnDrug02.UseVisualStyleBackColor = True
        '
        'rbnDrug01
        '
        Me.rbnDrug01.AutoSize = True
        Me.rbnDrug01.BackColor = System.Drawing.Color.Transparent
        Me.rbnDrug01.FlatAppearance.BorderColor = System.Drawing.Color.ForestGreen
        Me.rbnDrug01.FlatAppearance.BorderSize = 2
        Me.rbnDrug01.FlatAppearance.CheckedBackColor = System.Drawing.Color.Black
        Me.rbnDrug01.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbnDrug01.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rbnDrug01.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbnDrug01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.rbnDrug01.ForeColor = System.Drawing.Color.Maroon
        Me.rbnDrug01.Location = New System.Drawing.Point(25, 4)
        Me.rbnDrug01.Name = "rbnDrug01"
        Me.rbnDrug01.Size = New System.Drawing.Size(244, 20)
        Me.rbnDrug01.TabIndex = 353
        Me.rbnDrug01.Text = "ยาและสารอาหารทางเส้นเลือดที่ใช้ใน รพ."
        Me.rbnDrug01.UseVisualStyleBackColor = False
        '
        'txtDrug_Strength
        '
        Me.txtDrug_Strength.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_Strength.Location = New System.Drawing.Point(116, 111)
        Me.txtDrug_Strength.Name = "txtDrug_Strength"
        Me.txtDrug_Strength.ReadOnly = True
        Me.txtDrug_Strength.Size = New System.Drawing.Size(117, 22)
        Me.txtDrug_Strength.TabIndex = 350
        Me.txtDrug_Strength.TabStop = False
        Me.txtDrug_Strength.UseUpDownAsTab = True
        Me.txtDrug_Strength.value = resources.GetObject("txtDrug_Strength.value")
        '
        'txtDrug_Dosageform
        '
        Me.txtDrug_Dosageform.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_Dosageform.Location = New System.Drawing.Point(16, 111)
        Me.txtDrug_Dosageform.Name = "txtDrug_Dosageform"
        Me.txtDrug_Dosageform.ReadOnly = True
        Me.txtDrug_Dosageform.Size = New System.Drawing.Size(94, 22)
        Me.txtDrug_Dosageform.TabIndex = 349
        Me.txtDrug_Dosageform.TabStop = False
        Me.txtDrug_Dosageform.UseUpDownAsTab = True
        Me.txtDrug_Dosageform.value = resources.GetObject("txtDrug_Dosageform.value")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(307, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 16)
        Me.Label11.TabIndex = 348
        Me.Label11.Text = "หน่วย"
        '
        'btnDrugSearch
        '
        Me.btnDrugSearch.Image = My.Resources.Resources.btn_find
        Me.btnDrugSearch.Location = New System.Drawing.Point(676, 57)
        Me.btnDrugSearch.Name = "btnDrugSearch"
        Me.btnDrugSearch.Size = New System.Drawing.Size(74, 23)
        Me.btnDrugSearch.TabIndex = 344
        Me.btnDrugSearch.TabStop = False
        Me.btnDrugSearch.Text = "  ค้นหา"
        Me.btnDrugSearch.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(691, 461)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 24)
        Me.cmdClose.TabIndex = 317
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.btn_cancel
        Me.cmdCancel.Location = New System.Drawing.Point(772, 461)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 24)
        Me.cmdCancel.TabIndex = 246
        Me.cmdCancel.Text = "    ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 16)
        Me.Label9.TabIndex = 314
        Me.Label9.Text = "รูปแบบยา"
        '
        'txtDrug_Unit
        '
        Me.txtDrug_Unit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_Unit.Location = New System.Drawing.Point(311, 111)
        Me.txtDrug_Unit.Name = "txtDrug_Unit"
        Me.txtDrug_Unit.ReadOnly = True
        Me.txtDrug_Unit.Size = New System.Drawing.Size(93, 22)
        Me.txtDrug_Unit.TabIndex = 234
        Me.txtDrug_Unit.TabStop = False
        Me.txtDrug_Unit.UseUpDownAsTab = True
        Me.txtDrug_Unit.value = resources.GetObject("txtDrug_Unit.value")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(769, 403)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 16)
        Me.Label8.TabIndex = 312
        Me.Label8.Text = "ส่วนเกิน :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(688, 403)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 311
        Me.Label7.Text = "ขอเบิก :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(448, 216)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 16)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "พึงเบิกได้ :"
        Me.Label6.Visible = False
        '
        'txtTotal_RATECOST
        '
        Me.txtTotal_RATECOST.DataFormat = "#,##0.00"
        Me.txtTotal_RATECOST.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_RATECOST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_RATECOST.Location = New System.Drawing.Point(451, 235)
        Me.txtTotal_RATECOST.Name = "txtTotal_RATECOST"
        Me.txtTotal_RATECOST.ReadOnly = True
        Me.txtTotal_RATECOST.Size = New System.Drawing.Size(62, 22)
        Me.txtTotal_RATECOST.TabIndex = 309
        Me.txtTotal_RATECOST.TabStop = False
        Me.txtTotal_RATECOST.Text = "0.00"
        Me.txtTotal_RATECOST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_RATECOST.UseUpDownAsTab = True
        Me.txtTotal_RATECOST.value = 0
        Me.txtTotal_RATECOST.Visible = False
        '
        'txtTotal_TOTCOPAY
        '
        Me.txtTotal_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtTotal_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTCOPAY.Location = New System.Drawing.Point(772, 422)
        Me.txtTotal_TOTCOPAY.Name = "txtTotal_TOTCOPAY"
        Me.txtTotal_TOTCOPAY.ReadOnly = True
        Me.txtTotal_TOTCOPAY.Size = New System.Drawing.Size(75, 22)
        Me.txtTotal_TOTCOPAY.TabIndex = 308
        Me.txtTotal_TOTCOPAY.TabStop = False
        Me.txtTotal_TOTCOPAY.Text = "0.00"
        Me.txtTotal_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTCOPAY.UseUpDownAsTab = True
        Me.txtTotal_TOTCOPAY.value = 0
        '
        'txtTotal_TOTPAY1
        '
        Me.txtTotal_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtTotal_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTPAY1.Location = New System.Drawing.Point(691, 422)
        Me.txtTotal_TOTPAY1.Name = "txtTotal_TOTPAY1"
        Me.txtTotal_TOTPAY1.ReadOnly = True
        Me.txtTotal_TOTPAY1.Size = New System.Drawing.Size(75, 22)
        Me.txtTotal_TOTPAY1.TabIndex = 307
        Me.txtTotal_TOTPAY1.TabStop = False
        Me.txtTotal_TOTPAY1.Text = "0.00"
        Me.txtTotal_TOTPAY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTPAY1.UseUpDownAsTab = True
        Me.txtTotal_TOTPAY1.value = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(647, 424)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 306
        Me.Label5.Text = "รวม :"
        '
        'cmdCal_DRUG
        '
        Me.cmdCal_DRUG.Location = New System.Drawing.Point(524, 234)
        Me.cmdCal_DRUG.Name = "cmdCal_DRUG"
        Me.cmdCal_DRUG.Size = New System.Drawing.Size(75, 23)
        Me.cmdCal_DRUG.TabIndex = 242
        Me.cmdCal_DRUG.Text = "คำนวณ"
        Me.cmdCal_DRUG.UseVisualStyleBackColor = True
        Me.cmdCal_DRUG.Visible = False
        '
        'cmdDel
        '
        Me.cmdDel.Image = My.Resources.Resources.btn_del
        Me.cmdDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel.Location = New System.Drawing.Point(666, 188)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(85, 23)
        Me.cmdDel.TabIndex = 241
        Me.cmdDel.Text = "ลบรายการ"
        Me.cmdDel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = My.Resources.Resources.btn_add
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd.Location = New System.Drawing.Point(575, 188)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(85, 23)
        Me.cmdAdd.TabIndex = 240
        Me.cmdAdd.Text = "เพิ่มรายการ"
        Me.cmdAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'txtDrug_TOTPay1
        '
        Me.txtDrug_TOTPay1.DataFormat = "#,##0.00"
        Me.txtDrug_TOTPay1.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtDrug_TOTPay1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_TOTPay1.Location = New System.Drawing.Point(456, 111)
        Me.txtDrug_TOTPay1.MaxLength = 20
        Me.txtDrug_TOTPay1.Name = "txtDrug_TOTPay1"
        Me.txtDrug_TOTPay1.Size = New System.Drawing.Size(65, 22)
        Me.txtDrug_TOTPay1.TabIndex = 238
        Me.txtDrug_TOTPay1.Text = "0.00"
        Me.txtDrug_TOTPay1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDrug_TOTPay1.UseUpDownAsTab = True
        Me.txtDrug_TOTPay1.value = 0
        '
        'txtDrug_RateCost
        '
        Me.txtDrug_RateCost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_RateCost.Location = New System.Drawing.Point(240, 111)
        Me.txtDrug_RateCost.Name = "txtDrug_RateCost"
        Me.txtDrug_RateCost.ReadOnly = True
        Me.txtDrug_RateCost.Size = New System.Drawing.Size(65, 22)
        Me.txtDrug_RateCost.TabIndex = 237
        Me.txtDrug_RateCost.TabStop = False
        Me.txtDrug_RateCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDrug_RateCost.UseUpDownAsTab = True
        Me.txtDrug_RateCost.value = resources.GetObject("txtDrug_RateCost.value")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(453, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 16)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "ขอเบิก"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(114, 92)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "ขนาดบรรจุ"
        '
        'txtDrug_QYT
        '
        Me.txtDrug_QYT.DataType = _eClaim.Framework.Components.MISDataType.Numeric_Integer
        Me.txtDrug_QYT.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDrug_QYT.Location = New System.Drawing.Point(410, 111)
        Me.txtDrug_QYT.MaxLength = 4
        Me.txtDrug_QYT.Name = "txtDrug_QYT"
        Me.txtDrug_QYT.Size = New System.Drawing.Size(40, 22)
        Me.txtDrug_QYT.TabIndex = 236
        Me.txtDrug_QYT.Text = "0"
        Me.txtDrug_QYT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDrug_QYT.UseUpDownAsTab = True
        Me.txtDrug_QYT.value = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(237, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "ราคากลาง"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(406, 92)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(44, 16)
        Me.Label57.TabIndex = 234
        Me.Label57.Text = "จำนวน"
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
        Me.txtDrugName.value = resources.GetObject("txtDrugName.value")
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDrug.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dvgDisplayDrug.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayDrug.ColumnHeadersVisible = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayDrug.DefaultCellStyle = DataGridViewCellStyle6
        Me.dvgDisplayDrug.Location = New System.Drawing.Point(15, 79)
        Me.dvgDisplayDrug.Name = "dvgDisplayDrug"
        Me.dvgDisplayDrug.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayDrug.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dvgDisplayDrug.RowHeadersVisible = False
        Me.dvgDisplayDrug.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayDrug.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayDrug.Size = New System.Drawing.Size(832, 132)
        Me.dvgDisplayDrug.TabIndex = 305
        Me.dvgDisplayDrug.Visible = False
        '
        'frmCalculateDrug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(860, 498)
        Me.Controls.Add(Me.PanelMainDrug)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "frmCalculateDrug"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายการอวัยวะเทียม/อุปกรณ์บำบัดรักษา"
        Me.PanelMainDrug.ResumeLayout(False)
        Me.PanelMainDrug.PerformLayout()
        CType(Me.dgvDrug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MDRUGBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EclaimDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dvgDisplayDrug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMainDrug As System.Windows.Forms.Panel
    Friend WithEvents txtDrug_QYT As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtDrugName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDrugID As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtDrug_TOTPay1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDrug_RateCost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdCal_DRUG As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents dvgDisplayDrug As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotal_TOTCOPAY As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtTotal_TOTPAY1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_RATECOST As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDrug_Unit As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents btnDrugSearch As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDrug_Strength As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtDrug_Dosageform As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents rbnDrug02 As System.Windows.Forms.RadioButton
    Friend WithEvents rbnDrug01 As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents cboNedReason As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDrug_TOTCOPAY As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents dgvDrug As System.Windows.Forms.DataGridView
    Friend WithEvents MDRUGBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents EclaimDS As EclaimDS
    Friend WithEvents txtPA As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGrpname As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ECLAIMNODataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HCODEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIDSTDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DIDNAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents REGNODataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DOSAGEFORMDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COMPANYNAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STRENGTHDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNITDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QTYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RATECOSTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTPAY1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTCOPAYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GRPCODEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GRPNAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CATEGORYDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CATENAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DTOTPAY1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DRUG_REMARK_CODEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PA_NO As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
