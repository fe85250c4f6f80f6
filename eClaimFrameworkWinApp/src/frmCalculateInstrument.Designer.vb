<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculateInstrument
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculateInstrument))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelMainInsturment = New System.Windows.Forms.Panel()
        Me.lblflag1 = New System.Windows.Forms.Label()
        Me.dvgInstModel = New System.Windows.Forms.DataGridView()
        Me.dvgLotNo = New System.Windows.Forms.DataGridView()
        Me.dvgInstType = New System.Windows.Forms.DataGridView()
        Me.dvgInstCompany = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtInstrument_Chose = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTotal_RATECOST = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lsvInstrumentList = New System.Windows.Forms.ListView()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmdCal_INSTRUMENT = New System.Windows.Forms.Button()
        Me.pnlInput = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtInstModel = New System.Windows.Forms.TextBox()
        Me.txtInstLotNo = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtInstType = New System.Windows.Forms.TextBox()
        Me.txtInstCompany = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TxtInstrumentSN = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtInstrument_Cost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInstrument_QYT = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtInstrument_TOTCOPay = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtInstrument_RateCost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtInstrument_TOTPay1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtInstrument_Unit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdDel_INSTRUMENT = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdAdd_INSTRUMENT = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtInstrumentName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtInstrumentID = New System.Windows.Forms.TextBox()
        Me.dvgDisplayInstrument = New System.Windows.Forms.DataGridView()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMainInsturment.SuspendLayout()
        CType(Me.dvgInstModel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgLotNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgInstType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvgInstCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInput.SuspendLayout()
        CType(Me.dvgDisplayInstrument, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelMainInsturment
        '
        Me.PanelMainInsturment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.PanelMainInsturment, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMainInsturment, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMainInsturment.Controls.Add(Me.lblflag1)
        Me.PanelMainInsturment.Controls.Add(Me.dvgInstModel)
        Me.PanelMainInsturment.Controls.Add(Me.dvgLotNo)
        Me.PanelMainInsturment.Controls.Add(Me.dvgInstType)
        Me.PanelMainInsturment.Controls.Add(Me.dvgInstCompany)
        Me.PanelMainInsturment.Controls.Add(Me.cmdClose)
        Me.PanelMainInsturment.Controls.Add(Me.cmdCancel)
        Me.PanelMainInsturment.Controls.Add(Me.Label10)
        Me.PanelMainInsturment.Controls.Add(Me.txtInstrument_Chose)
        Me.PanelMainInsturment.Controls.Add(Me.Label8)
        Me.PanelMainInsturment.Controls.Add(Me.lblSN)
        Me.PanelMainInsturment.Controls.Add(Me.Label7)
        Me.PanelMainInsturment.Controls.Add(Me.Label6)
        Me.PanelMainInsturment.Controls.Add(Me.txtTotal_RATECOST)
        Me.PanelMainInsturment.Controls.Add(Me.txtTotal_TOTCOPAY)
        Me.PanelMainInsturment.Controls.Add(Me.txtTotal_TOTPAY1)
        Me.PanelMainInsturment.Controls.Add(Me.Label5)
        Me.PanelMainInsturment.Controls.Add(Me.lsvInstrumentList)
        Me.PanelMainInsturment.Controls.Add(Me.Label52)
        Me.PanelMainInsturment.Controls.Add(Me.cmdCal_INSTRUMENT)
        Me.PanelMainInsturment.Controls.Add(Me.pnlInput)
        Me.PanelMainInsturment.Controls.Add(Me.dvgDisplayInstrument)
        Me.PanelMainInsturment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainInsturment.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainInsturment.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMainInsturment.Name = "PanelMainInsturment"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMainInsturment, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMainInsturment.Size = New System.Drawing.Size(757, 627)
        Me.PanelMainInsturment.TabIndex = 0
        '
        'lblflag1
        '
        Me.lblflag1.AutoSize = True
        Me.lblflag1.Location = New System.Drawing.Point(720, 75)
        Me.lblflag1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblflag1.Name = "lblflag1"
        Me.lblflag1.Size = New System.Drawing.Size(27, 17)
        Me.lblflag1.TabIndex = 326
        Me.lblflag1.Text = "FG"
        Me.lblflag1.Visible = False
        '
        'dvgInstModel
        '
        Me.dvgInstModel.AllowUserToAddRows = False
        Me.dvgInstModel.AllowUserToResizeColumns = False
        Me.dvgInstModel.AllowUserToResizeRows = False
        Me.dvgInstModel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgInstModel.BackgroundColor = System.Drawing.Color.White
        Me.dvgInstModel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgInstModel.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgInstModel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvgInstModel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgInstModel.ColumnHeadersVisible = False
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgInstModel.DefaultCellStyle = DataGridViewCellStyle19
        Me.dvgInstModel.Location = New System.Drawing.Point(761, 316)
        Me.dvgInstModel.Margin = New System.Windows.Forms.Padding(4)
        Me.dvgInstModel.Name = "dvgInstModel"
        Me.dvgInstModel.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgInstModel.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dvgInstModel.RowHeadersVisible = False
        Me.dvgInstModel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgInstModel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgInstModel.Size = New System.Drawing.Size(552, 144)
        Me.dvgInstModel.TabIndex = 325
        Me.dvgInstModel.Visible = False
        '
        'dvgLotNo
        '
        Me.dvgLotNo.AllowUserToAddRows = False
        Me.dvgLotNo.AllowUserToResizeColumns = False
        Me.dvgLotNo.AllowUserToResizeRows = False
        Me.dvgLotNo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgLotNo.BackgroundColor = System.Drawing.Color.White
        Me.dvgLotNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgLotNo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgLotNo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dvgLotNo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgLotNo.ColumnHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgLotNo.DefaultCellStyle = DataGridViewCellStyle4
        Me.dvgLotNo.Location = New System.Drawing.Point(788, 267)
        Me.dvgLotNo.Margin = New System.Windows.Forms.Padding(4)
        Me.dvgLotNo.Name = "dvgLotNo"
        Me.dvgLotNo.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgLotNo.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.dvgLotNo.RowHeadersVisible = False
        Me.dvgLotNo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgLotNo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgLotNo.Size = New System.Drawing.Size(552, 144)
        Me.dvgLotNo.TabIndex = 324
        Me.dvgLotNo.Visible = False
        '
        'dvgInstType
        '
        Me.dvgInstType.AllowUserToAddRows = False
        Me.dvgInstType.AllowUserToResizeColumns = False
        Me.dvgInstType.AllowUserToResizeRows = False
        Me.dvgInstType.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgInstType.BackgroundColor = System.Drawing.Color.White
        Me.dvgInstType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgInstType.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgInstType.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dvgInstType.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgInstType.ColumnHeadersVisible = False
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgInstType.DefaultCellStyle = DataGridViewCellStyle20
        Me.dvgInstType.Location = New System.Drawing.Point(788, 41)
        Me.dvgInstType.Margin = New System.Windows.Forms.Padding(4)
        Me.dvgInstType.Name = "dvgInstType"
        Me.dvgInstType.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgInstType.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dvgInstType.RowHeadersVisible = False
        Me.dvgInstType.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgInstType.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgInstType.Size = New System.Drawing.Size(552, 144)
        Me.dvgInstType.TabIndex = 323
        Me.dvgInstType.Visible = False
        '
        'dvgInstCompany
        '
        Me.dvgInstCompany.AllowUserToAddRows = False
        Me.dvgInstCompany.AllowUserToResizeColumns = False
        Me.dvgInstCompany.AllowUserToResizeRows = False
        Me.dvgInstCompany.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgInstCompany.BackgroundColor = System.Drawing.Color.White
        Me.dvgInstCompany.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgInstCompany.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgInstCompany.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.dvgInstCompany.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgInstCompany.ColumnHeadersVisible = False
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgInstCompany.DefaultCellStyle = DataGridViewCellStyle13
        Me.dvgInstCompany.Location = New System.Drawing.Point(761, 218)
        Me.dvgInstCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.dvgInstCompany.Name = "dvgInstCompany"
        Me.dvgInstCompany.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgInstCompany.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dvgInstCompany.RowHeadersVisible = False
        Me.dvgInstCompany.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgInstCompany.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgInstCompany.Size = New System.Drawing.Size(552, 144)
        Me.dvgInstCompany.TabIndex = 322
        Me.dvgInstCompany.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(473, 576)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(100, 30)
        Me.cmdClose.TabIndex = 250
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.btn_cancel
        Me.cmdCancel.Location = New System.Drawing.Point(581, 576)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 30)
        Me.cmdCancel.TabIndex = 251
        Me.cmdCancel.Text = "    ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 518)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(124, 20)
        Me.Label10.TabIndex = 316
        Me.Label10.Text = "เอกสารอ้างอิง :"
        Me.Label10.Visible = False
        '
        'txtInstrument_Chose
        '
        Me.txtInstrument_Chose.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrument_Chose.Location = New System.Drawing.Point(20, 543)
        Me.txtInstrument_Chose.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrument_Chose.Name = "txtInstrument_Chose"
        Me.txtInstrument_Chose.Size = New System.Drawing.Size(132, 26)
        Me.txtInstrument_Chose.TabIndex = 315
        Me.txtInstrument_Chose.TabStop = False
        Me.txtInstrument_Chose.UseUpDownAsTab = True
        Me.txtInstrument_Chose.value = CType(resources.GetObject("txtInstrument_Chose.value"), Object)
        Me.txtInstrument_Chose.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(601, 519)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 20)
        Me.Label8.TabIndex = 312
        Me.Label8.Text = "ส่วนเกิน :"
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Location = New System.Drawing.Point(720, 44)
        Me.lblSN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(27, 17)
        Me.lblSN.TabIndex = 320
        Me.lblSN.Text = "SN"
        Me.lblSN.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(513, 519)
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
        Me.Label6.Location = New System.Drawing.Point(416, 519)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 20)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "พึงเบิกได้ :"
        '
        'txtTotal_RATECOST
        '
        Me.txtTotal_RATECOST.DataFormat = "#,##0.00"
        Me.txtTotal_RATECOST.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_RATECOST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_RATECOST.Location = New System.Drawing.Point(420, 543)
        Me.txtTotal_RATECOST.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_RATECOST.Name = "txtTotal_RATECOST"
        Me.txtTotal_RATECOST.ReadOnly = True
        Me.txtTotal_RATECOST.Size = New System.Drawing.Size(81, 26)
        Me.txtTotal_RATECOST.TabIndex = 245
        Me.txtTotal_RATECOST.TabStop = False
        Me.txtTotal_RATECOST.Text = "0.00"
        Me.txtTotal_RATECOST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_RATECOST.UseUpDownAsTab = True
        Me.txtTotal_RATECOST.value = CType(0.0R, Object)
        '
        'txtTotal_TOTCOPAY
        '
        Me.txtTotal_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtTotal_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTCOPAY.Location = New System.Drawing.Point(605, 543)
        Me.txtTotal_TOTCOPAY.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_TOTCOPAY.Name = "txtTotal_TOTCOPAY"
        Me.txtTotal_TOTCOPAY.ReadOnly = True
        Me.txtTotal_TOTCOPAY.Size = New System.Drawing.Size(75, 26)
        Me.txtTotal_TOTCOPAY.TabIndex = 247
        Me.txtTotal_TOTCOPAY.TabStop = False
        Me.txtTotal_TOTCOPAY.Text = "0.00"
        Me.txtTotal_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTCOPAY.UseUpDownAsTab = True
        Me.txtTotal_TOTCOPAY.value = CType(0.0R, Object)
        '
        'txtTotal_TOTPAY1
        '
        Me.txtTotal_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtTotal_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTPAY1.Location = New System.Drawing.Point(511, 543)
        Me.txtTotal_TOTPAY1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal_TOTPAY1.Name = "txtTotal_TOTPAY1"
        Me.txtTotal_TOTPAY1.ReadOnly = True
        Me.txtTotal_TOTPAY1.Size = New System.Drawing.Size(85, 26)
        Me.txtTotal_TOTPAY1.TabIndex = 246
        Me.txtTotal_TOTPAY1.TabStop = False
        Me.txtTotal_TOTPAY1.Text = "0.00"
        Me.txtTotal_TOTPAY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTPAY1.UseUpDownAsTab = True
        Me.txtTotal_TOTPAY1.value = CType(0.0R, Object)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(361, 543)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 20)
        Me.Label5.TabIndex = 306
        Me.Label5.Text = "รวม :"
        '
        'lsvInstrumentList
        '
        Me.lsvInstrumentList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvInstrumentList.FullRowSelect = True
        Me.lsvInstrumentList.GridLines = True
        Me.lsvInstrumentList.Location = New System.Drawing.Point(20, 343)
        Me.lsvInstrumentList.Margin = New System.Windows.Forms.Padding(4)
        Me.lsvInstrumentList.Name = "lsvInstrumentList"
        Me.lsvInstrumentList.Size = New System.Drawing.Size(679, 165)
        Me.lsvInstrumentList.TabIndex = 260
        Me.lsvInstrumentList.UseCompatibleStateImageBehavior = False
        Me.lsvInstrumentList.View = System.Windows.Forms.View.Details
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(16, 11)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(558, 20)
        Me.Label52.TabIndex = 230
        Me.Label52.Text = "การผ่าตัดใส่อวัยวะเทียม และอุปกรณ์ในการบำบัดรักษาโรคภายในร่างกาย :"
        '
        'cmdCal_INSTRUMENT
        '
        Me.cmdCal_INSTRUMENT.Location = New System.Drawing.Point(20, 577)
        Me.cmdCal_INSTRUMENT.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCal_INSTRUMENT.Name = "cmdCal_INSTRUMENT"
        Me.cmdCal_INSTRUMENT.Size = New System.Drawing.Size(100, 28)
        Me.cmdCal_INSTRUMENT.TabIndex = 261
        Me.cmdCal_INSTRUMENT.TabStop = False
        Me.cmdCal_INSTRUMENT.Text = "คำนวณ"
        Me.cmdCal_INSTRUMENT.UseVisualStyleBackColor = True
        Me.cmdCal_INSTRUMENT.Visible = False
        '
        'pnlInput
        '
        Me.pnlInput.BackColor = System.Drawing.Color.Transparent
        Me._eClaim_Panel1.SetColorI(Me.pnlInput, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.pnlInput, System.Drawing.Color.Empty)
        Me.pnlInput.Controls.Add(Me.Label15)
        Me.pnlInput.Controls.Add(Me.Label14)
        Me.pnlInput.Controls.Add(Me.Label13)
        Me.pnlInput.Controls.Add(Me.txtInstModel)
        Me.pnlInput.Controls.Add(Me.txtInstLotNo)
        Me.pnlInput.Controls.Add(Me.Label12)
        Me.pnlInput.Controls.Add(Me.txtInstType)
        Me.pnlInput.Controls.Add(Me.txtInstCompany)
        Me.pnlInput.Controls.Add(Me.Label53)
        Me.pnlInput.Controls.Add(Me.TxtInstrumentSN)
        Me.pnlInput.Controls.Add(Me.Label57)
        Me.pnlInput.Controls.Add(Me.Label9)
        Me.pnlInput.Controls.Add(Me.txtInstrument_Cost)
        Me.pnlInput.Controls.Add(Me.Label1)
        Me.pnlInput.Controls.Add(Me.txtInstrument_QYT)
        Me.pnlInput.Controls.Add(Me.txtInstrument_TOTCOPay)
        Me.pnlInput.Controls.Add(Me.Label3)
        Me.pnlInput.Controls.Add(Me.txtInstrument_RateCost)
        Me.pnlInput.Controls.Add(Me.Label4)
        Me.pnlInput.Controls.Add(Me.txtInstrument_TOTPay1)
        Me.pnlInput.Controls.Add(Me.txtInstrument_Unit)
        Me.pnlInput.Controls.Add(Me.cmdDel_INSTRUMENT)
        Me.pnlInput.Controls.Add(Me.Label2)
        Me.pnlInput.Controls.Add(Me.cmdAdd_INSTRUMENT)
        Me.pnlInput.Controls.Add(Me.Label11)
        Me.pnlInput.Controls.Add(Me.txtInstrumentName)
        Me.pnlInput.Controls.Add(Me.txtInstrumentID)
        Me.pnlInput.Location = New System.Drawing.Point(20, 36)
        Me.pnlInput.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlInput.Name = "pnlInput"
        Me._eClaim_Panel1.SetOrientation(Me.pnlInput, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.pnlInput.Size = New System.Drawing.Size(692, 305)
        Me.pnlInput.TabIndex = 320
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(31, 111)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(174, 20)
        Me.Label15.TabIndex = 328
        Me.Label15.Text = "หมายเลขชุดการผลิต :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(375, 76)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 20)
        Me.Label14.TabIndex = 327
        Me.Label14.Text = "รุ่น :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(61, 76)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 20)
        Me.Label13.TabIndex = 326
        Me.Label13.Text = "บริษัท :"
        '
        'txtInstModel
        '
        Me.txtInstModel.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstModel.Location = New System.Drawing.Point(424, 74)
        Me.txtInstModel.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstModel.MaxLength = 255
        Me.txtInstModel.Name = "txtInstModel"
        Me.txtInstModel.ReadOnly = True
        Me.txtInstModel.Size = New System.Drawing.Size(255, 26)
        Me.txtInstModel.TabIndex = 236
        '
        'txtInstLotNo
        '
        Me.txtInstLotNo.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstLotNo.Location = New System.Drawing.Point(199, 108)
        Me.txtInstLotNo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstLotNo.MaxLength = 255
        Me.txtInstLotNo.Name = "txtInstLotNo"
        Me.txtInstLotNo.ReadOnly = True
        Me.txtInstLotNo.Size = New System.Drawing.Size(480, 26)
        Me.txtInstLotNo.TabIndex = 237
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 42)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(125, 20)
        Me.Label12.TabIndex = 323
        Me.Label12.Text = "ชนิดการผ่าตัด :"
        '
        'txtInstType
        '
        Me.txtInstType.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstType.Location = New System.Drawing.Point(128, 39)
        Me.txtInstType.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstType.MaxLength = 255
        Me.txtInstType.Name = "txtInstType"
        Me.txtInstType.ReadOnly = True
        Me.txtInstType.Size = New System.Drawing.Size(551, 26)
        Me.txtInstType.TabIndex = 234
        '
        'txtInstCompany
        '
        Me.txtInstCompany.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstCompany.Location = New System.Drawing.Point(128, 74)
        Me.txtInstCompany.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstCompany.MaxLength = 255
        Me.txtInstCompany.Name = "txtInstCompany"
        Me.txtInstCompany.ReadOnly = True
        Me.txtInstCompany.Size = New System.Drawing.Size(237, 26)
        Me.txtInstCompany.TabIndex = 235
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(20, 6)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(106, 20)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "รหัสอุปกรณ์ :"
        '
        'TxtInstrumentSN
        '
        Me.TxtInstrumentSN.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TxtInstrumentSN.Location = New System.Drawing.Point(199, 143)
        Me.TxtInstrumentSN.Margin = New System.Windows.Forms.Padding(4)
        Me.TxtInstrumentSN.MaxLength = 24
        Me.TxtInstrumentSN.Name = "TxtInstrumentSN"
        Me.TxtInstrumentSN.ReadOnly = True
        Me.TxtInstrumentSN.Size = New System.Drawing.Size(480, 26)
        Me.TxtInstrumentSN.TabIndex = 238
        Me.TxtInstrumentSN.UseUpDownAsTab = True
        Me.TxtInstrumentSN.value = CType(resources.GetObject("TxtInstrumentSN.value"), Object)
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(480, 201)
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
        Me.Label9.Location = New System.Drawing.Point(44, 201)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 20)
        Me.Label9.TabIndex = 314
        Me.Label9.Text = "หน่วย :"
        '
        'txtInstrument_Cost
        '
        Me.txtInstrument_Cost.DataFormat = "#,##0.00"
        Me.txtInstrument_Cost.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtInstrument_Cost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrument_Cost.Location = New System.Drawing.Point(351, 196)
        Me.txtInstrument_Cost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrument_Cost.Name = "txtInstrument_Cost"
        Me.txtInstrument_Cost.ReadOnly = True
        Me.txtInstrument_Cost.Size = New System.Drawing.Size(116, 26)
        Me.txtInstrument_Cost.TabIndex = 240
        Me.txtInstrument_Cost.TabStop = False
        Me.txtInstrument_Cost.Text = "0.00"
        Me.txtInstrument_Cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInstrument_Cost.UseUpDownAsTab = True
        Me.txtInstrument_Cost.value = CType(0.0R, Object)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(252, 201)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "ราคากลาง :"
        '
        'txtInstrument_QYT
        '
        Me.txtInstrument_QYT.DataType = _eClaim.Framework.Components.MISDataType.Numeric
        Me.txtInstrument_QYT.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrument_QYT.Location = New System.Drawing.Point(555, 196)
        Me.txtInstrument_QYT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrument_QYT.MaxLength = 5
        Me.txtInstrument_QYT.Name = "txtInstrument_QYT"
        Me.txtInstrument_QYT.Size = New System.Drawing.Size(51, 26)
        Me.txtInstrument_QYT.TabIndex = 241
        Me.txtInstrument_QYT.Text = "0"
        Me.txtInstrument_QYT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInstrument_QYT.UseUpDownAsTab = True
        Me.txtInstrument_QYT.value = CType(0, Object)
        '
        'txtInstrument_TOTCOPay
        '
        Me.txtInstrument_TOTCOPay.DataFormat = "#,##0.00"
        Me.txtInstrument_TOTCOPay.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtInstrument_TOTCOPay.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrument_TOTCOPay.Location = New System.Drawing.Point(555, 228)
        Me.txtInstrument_TOTCOPay.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrument_TOTCOPay.Name = "txtInstrument_TOTCOPay"
        Me.txtInstrument_TOTCOPay.ReadOnly = True
        Me.txtInstrument_TOTCOPay.Size = New System.Drawing.Size(108, 26)
        Me.txtInstrument_TOTCOPay.TabIndex = 244
        Me.txtInstrument_TOTCOPay.TabStop = False
        Me.txtInstrument_TOTCOPay.Text = "0.00"
        Me.txtInstrument_TOTCOPay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInstrument_TOTCOPay.UseUpDownAsTab = True
        Me.txtInstrument_TOTCOPay.value = CType(0.0R, Object)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(279, 231)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "ขอเบิก :"
        '
        'txtInstrument_RateCost
        '
        Me.txtInstrument_RateCost.DataFormat = "#,##0.00"
        Me.txtInstrument_RateCost.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtInstrument_RateCost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrument_RateCost.Location = New System.Drawing.Point(115, 228)
        Me.txtInstrument_RateCost.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrument_RateCost.Name = "txtInstrument_RateCost"
        Me.txtInstrument_RateCost.ReadOnly = True
        Me.txtInstrument_RateCost.Size = New System.Drawing.Size(132, 26)
        Me.txtInstrument_RateCost.TabIndex = 242
        Me.txtInstrument_RateCost.TabStop = False
        Me.txtInstrument_RateCost.Text = "0.00"
        Me.txtInstrument_RateCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInstrument_RateCost.UseUpDownAsTab = True
        Me.txtInstrument_RateCost.value = CType(0.0R, Object)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(472, 231)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 20)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "ส่วนเกิน :"
        '
        'txtInstrument_TOTPay1
        '
        Me.txtInstrument_TOTPay1.DataFormat = "#,##0.00"
        Me.txtInstrument_TOTPay1.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtInstrument_TOTPay1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrument_TOTPay1.Location = New System.Drawing.Point(351, 228)
        Me.txtInstrument_TOTPay1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrument_TOTPay1.MaxLength = 20
        Me.txtInstrument_TOTPay1.Name = "txtInstrument_TOTPay1"
        Me.txtInstrument_TOTPay1.Size = New System.Drawing.Size(116, 26)
        Me.txtInstrument_TOTPay1.TabIndex = 243
        Me.txtInstrument_TOTPay1.Text = "0.00"
        Me.txtInstrument_TOTPay1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInstrument_TOTPay1.UseUpDownAsTab = True
        Me.txtInstrument_TOTPay1.value = CType(0.0R, Object)
        '
        'txtInstrument_Unit
        '
        Me.txtInstrument_Unit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrument_Unit.Location = New System.Drawing.Point(115, 196)
        Me.txtInstrument_Unit.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrument_Unit.Name = "txtInstrument_Unit"
        Me.txtInstrument_Unit.ReadOnly = True
        Me.txtInstrument_Unit.Size = New System.Drawing.Size(132, 26)
        Me.txtInstrument_Unit.TabIndex = 239
        Me.txtInstrument_Unit.TabStop = False
        Me.txtInstrument_Unit.UseUpDownAsTab = True
        Me.txtInstrument_Unit.value = CType(resources.GetObject("txtInstrument_Unit.value"), Object)
        '
        'cmdDel_INSTRUMENT
        '
        Me.cmdDel_INSTRUMENT.Image = My.Resources.Resources.btn_del
        Me.cmdDel_INSTRUMENT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel_INSTRUMENT.Location = New System.Drawing.Point(545, 262)
        Me.cmdDel_INSTRUMENT.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDel_INSTRUMENT.Name = "cmdDel_INSTRUMENT"
        Me.cmdDel_INSTRUMENT.Size = New System.Drawing.Size(113, 28)
        Me.cmdDel_INSTRUMENT.TabIndex = 249
        Me.cmdDel_INSTRUMENT.Text = "ลบรายการ"
        Me.cmdDel_INSTRUMENT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDel_INSTRUMENT.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 231)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "พึงเบิกได้ :"
        '
        'cmdAdd_INSTRUMENT
        '
        Me.cmdAdd_INSTRUMENT.Image = My.Resources.Resources.btn_add
        Me.cmdAdd_INSTRUMENT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd_INSTRUMENT.Location = New System.Drawing.Point(424, 262)
        Me.cmdAdd_INSTRUMENT.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAdd_INSTRUMENT.Name = "cmdAdd_INSTRUMENT"
        Me.cmdAdd_INSTRUMENT.Size = New System.Drawing.Size(113, 28)
        Me.cmdAdd_INSTRUMENT.TabIndex = 248
        Me.cmdAdd_INSTRUMENT.Text = "เพิ่มรายการ"
        Me.cmdAdd_INSTRUMENT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd_INSTRUMENT.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(9, 145)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(191, 20)
        Me.Label11.TabIndex = 319
        Me.Label11.Text = "หมายเลขอุปกรณ์(S/N) :"
        '
        'txtInstrumentName
        '
        Me.txtInstrumentName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrumentName.Location = New System.Drawing.Point(269, 5)
        Me.txtInstrumentName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrumentName.Name = "txtInstrumentName"
        Me.txtInstrumentName.ReadOnly = True
        Me.txtInstrumentName.Size = New System.Drawing.Size(409, 26)
        Me.txtInstrumentName.TabIndex = 233
        Me.txtInstrumentName.TabStop = False
        Me.txtInstrumentName.UseUpDownAsTab = True
        Me.txtInstrumentName.value = CType(resources.GetObject("txtInstrumentName.value"), Object)
        '
        'txtInstrumentID
        '
        Me.txtInstrumentID.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtInstrumentID.Location = New System.Drawing.Point(128, 5)
        Me.txtInstrumentID.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInstrumentID.MaxLength = 10
        Me.txtInstrumentID.Name = "txtInstrumentID"
        Me.txtInstrumentID.Size = New System.Drawing.Size(132, 26)
        Me.txtInstrumentID.TabIndex = 232
        '
        'dvgDisplayInstrument
        '
        Me.dvgDisplayInstrument.AllowUserToAddRows = False
        Me.dvgDisplayInstrument.AllowUserToResizeColumns = False
        Me.dvgDisplayInstrument.AllowUserToResizeRows = False
        Me.dvgDisplayInstrument.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayInstrument.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayInstrument.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayInstrument.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayInstrument.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dvgDisplayInstrument.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayInstrument.ColumnHeadersVisible = False
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayInstrument.DefaultCellStyle = DataGridViewCellStyle18
        Me.dvgDisplayInstrument.Location = New System.Drawing.Point(761, 11)
        Me.dvgDisplayInstrument.Margin = New System.Windows.Forms.Padding(4)
        Me.dvgDisplayInstrument.Name = "dvgDisplayInstrument"
        Me.dvgDisplayInstrument.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayInstrument.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dvgDisplayInstrument.RowHeadersVisible = False
        Me.dvgDisplayInstrument.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayInstrument.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayInstrument.Size = New System.Drawing.Size(552, 144)
        Me.dvgDisplayInstrument.TabIndex = 305
        Me.dvgDisplayInstrument.Visible = False
        '
        'frmCalculateInstrument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 627)
        Me.Controls.Add(Me.PanelMainInsturment)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmCalculateInstrument"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายการอวัยวะเทียม/อุปกรณ์บำบัดรักษา"
        Me.PanelMainInsturment.ResumeLayout(False)
        Me.PanelMainInsturment.PerformLayout()
        CType(Me.dvgInstModel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgLotNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgInstType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvgInstCompany, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInput.ResumeLayout(False)
        Me.pnlInput.PerformLayout()
        CType(Me.dvgDisplayInstrument, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMainInsturment As System.Windows.Forms.Panel
    Friend WithEvents txtInstrument_QYT As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInstrument_Cost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtInstrumentName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtInstrumentID As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtInstrument_TOTPay1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtInstrument_RateCost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInstrument_TOTCOPay As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lsvInstrumentList As System.Windows.Forms.ListView
    Friend WithEvents cmdCal_INSTRUMENT As System.Windows.Forms.Button
    Friend WithEvents cmdDel_INSTRUMENT As System.Windows.Forms.Button
    Friend WithEvents cmdAdd_INSTRUMENT As System.Windows.Forms.Button
    Friend WithEvents dvgDisplayInstrument As System.Windows.Forms.DataGridView
    Friend WithEvents txtTotal_TOTCOPAY As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtTotal_TOTPAY1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_RATECOST As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtInstrument_Unit As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtInstrument_Chose As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtInstrumentSN As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
    Friend WithEvents lblSN As System.Windows.Forms.Label
    Friend WithEvents txtInstCompany As System.Windows.Forms.TextBox
    Friend WithEvents dvgInstCompany As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtInstModel As System.Windows.Forms.TextBox
    Friend WithEvents txtInstLotNo As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtInstType As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dvgInstType As System.Windows.Forms.DataGridView
    Friend WithEvents dvgLotNo As System.Windows.Forms.DataGridView
    Friend WithEvents dvgInstModel As System.Windows.Forms.DataGridView
    Friend WithEvents lblflag1 As System.Windows.Forms.Label
End Class
