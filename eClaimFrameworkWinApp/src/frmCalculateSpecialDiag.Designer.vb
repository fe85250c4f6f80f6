<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculateSpecialDiag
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculateSpecialDiag))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelMainServiceDetail = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTotal_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.txtService_Unit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtTotal_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lsvServiceDetailList = New System.Windows.Forms.ListView()
        Me.cmdDel_Service = New System.Windows.Forms.Button()
        Me.cmdAdd_Service = New System.Windows.Forms.Button()
        Me.txtService_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtService_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtService_RATECOST = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtService_QTY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtService_Cost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtServiceName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtServiceCode = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.dvgDisplayServiceDetail = New System.Windows.Forms.DataGridView()
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMainServiceDetail.SuspendLayout()
        CType(Me.dvgDisplayServiceDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelMainServiceDetail
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMainServiceDetail, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMainServiceDetail, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMainServiceDetail.Controls.Add(Me.Label8)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtTotal_TOTCOPAY)
        Me.PanelMainServiceDetail.Controls.Add(Me.cmdCancel)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtService_Unit)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label9)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label7)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtTotal_TOTPAY1)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label5)
        Me.PanelMainServiceDetail.Controls.Add(Me.cmdClose)
        Me.PanelMainServiceDetail.Controls.Add(Me.lsvServiceDetailList)
        Me.PanelMainServiceDetail.Controls.Add(Me.cmdDel_Service)
        Me.PanelMainServiceDetail.Controls.Add(Me.cmdAdd_Service)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtService_TOTCOPAY)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label4)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtService_TOTPAY1)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label3)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtService_RATECOST)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label2)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtService_QTY)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label1)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtService_Cost)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label57)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtServiceName)
        Me.PanelMainServiceDetail.Controls.Add(Me.txtServiceCode)
        Me.PanelMainServiceDetail.Controls.Add(Me.Label53)
        Me.PanelMainServiceDetail.Controls.Add(Me.lblTitle)
        Me.PanelMainServiceDetail.Controls.Add(Me.dvgDisplayServiceDetail)
        Me.PanelMainServiceDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMainServiceDetail.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainServiceDetail.Name = "PanelMainServiceDetail"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMainServiceDetail, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMainServiceDetail.Size = New System.Drawing.Size(635, 382)
        Me.PanelMainServiceDetail.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(556, 292)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 16)
        Me.Label8.TabIndex = 319
        Me.Label8.Text = "ส่วนเกิน :"
        '
        'txtTotal_TOTCOPAY
        '
        Me.txtTotal_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtTotal_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTCOPAY.Location = New System.Drawing.Point(545, 310)
        Me.txtTotal_TOTCOPAY.Name = "txtTotal_TOTCOPAY"
        Me.txtTotal_TOTCOPAY.ReadOnly = True
        Me.txtTotal_TOTCOPAY.Size = New System.Drawing.Size(75, 22)
        Me.txtTotal_TOTCOPAY.TabIndex = 318
        Me.txtTotal_TOTCOPAY.TabStop = False
        Me.txtTotal_TOTCOPAY.Text = "0.00"
        Me.txtTotal_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTCOPAY.UseUpDownAsTab = True
        Me.txtTotal_TOTCOPAY.value = 0
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_cancel
        Me.cmdCancel.Location = New System.Drawing.Point(545, 344)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 24)
        Me.cmdCancel.TabIndex = 317
        Me.cmdCancel.Text = "    ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'txtService_Unit
        '
        Me.txtService_Unit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_Unit.Location = New System.Drawing.Point(97, 68)
        Me.txtService_Unit.Name = "txtService_Unit"
        Me.txtService_Unit.ReadOnly = True
        Me.txtService_Unit.Size = New System.Drawing.Size(100, 22)
        Me.txtService_Unit.TabIndex = 314
        Me.txtService_Unit.TabStop = False
        Me.txtService_Unit.UseUpDownAsTab = True
        Me.txtService_Unit.value = CType(resources.GetObject("txtService_Unit.value"), Object)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(45, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 16)
        Me.Label9.TabIndex = 313
        Me.Label9.Text = "หน่วย :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(479, 292)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 16)
        Me.Label7.TabIndex = 311
        Me.Label7.Text = "ขอเบิก :"
        '
        'txtTotal_TOTPAY1
        '
        Me.txtTotal_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtTotal_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtTotal_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTPAY1.Location = New System.Drawing.Point(466, 310)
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
        Me.Label5.Location = New System.Drawing.Point(423, 313)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 306
        Me.Label5.Text = "รวม :"
        '
        'cmdClose
        '
        Me.cmdClose.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(467, 344)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 24)
        Me.cmdClose.TabIndex = 304
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lsvServiceDetailList
        '
        Me.lsvServiceDetailList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvServiceDetailList.FullRowSelect = True
        Me.lsvServiceDetailList.GridLines = True
        Me.lsvServiceDetailList.Location = New System.Drawing.Point(15, 157)
        Me.lsvServiceDetailList.Name = "lsvServiceDetailList"
        Me.lsvServiceDetailList.Size = New System.Drawing.Size(605, 133)
        Me.lsvServiceDetailList.TabIndex = 302
        Me.lsvServiceDetailList.TabStop = False
        Me.lsvServiceDetailList.UseCompatibleStateImageBehavior = False
        '
        'cmdDel_Service
        '
        Me.cmdDel_Service.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_del
        Me.cmdDel_Service.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel_Service.Location = New System.Drawing.Point(527, 128)
        Me.cmdDel_Service.Name = "cmdDel_Service"
        Me.cmdDel_Service.Size = New System.Drawing.Size(85, 23)
        Me.cmdDel_Service.TabIndex = 301
        Me.cmdDel_Service.Text = "ลบรายการ"
        Me.cmdDel_Service.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDel_Service.UseVisualStyleBackColor = True
        '
        'cmdAdd_Service
        '
        Me.cmdAdd_Service.Image = Global._eClaim.Framework.WinApp.My.Resources.Resources.btn_add
        Me.cmdAdd_Service.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd_Service.Location = New System.Drawing.Point(436, 128)
        Me.cmdAdd_Service.Name = "cmdAdd_Service"
        Me.cmdAdd_Service.Size = New System.Drawing.Size(85, 23)
        Me.cmdAdd_Service.TabIndex = 299
        Me.cmdAdd_Service.Text = "เพิ่มรายการ"
        Me.cmdAdd_Service.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd_Service.UseVisualStyleBackColor = True
        '
        'txtService_TOTCOPAY
        '
        Me.txtService_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtService_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtService_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_TOTCOPAY.Location = New System.Drawing.Point(441, 96)
        Me.txtService_TOTCOPAY.Name = "txtService_TOTCOPAY"
        Me.txtService_TOTCOPAY.ReadOnly = True
        Me.txtService_TOTCOPAY.Size = New System.Drawing.Size(73, 22)
        Me.txtService_TOTCOPAY.TabIndex = 243
        Me.txtService_TOTCOPAY.TabStop = False
        Me.txtService_TOTCOPAY.Text = "0.00"
        Me.txtService_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_TOTCOPAY.UseUpDownAsTab = True
        Me.txtService_TOTCOPAY.value = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(378, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "ส่วนเกิน :"
        '
        'txtService_TOTPAY1
        '
        Me.txtService_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtService_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtService_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_TOTPAY1.Location = New System.Drawing.Point(281, 97)
        Me.txtService_TOTPAY1.MaxLength = 20
        Me.txtService_TOTPAY1.Name = "txtService_TOTPAY1"
        Me.txtService_TOTPAY1.Size = New System.Drawing.Size(88, 22)
        Me.txtService_TOTPAY1.TabIndex = 241
        Me.txtService_TOTPAY1.Text = "0.00"
        Me.txtService_TOTPAY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_TOTPAY1.UseUpDownAsTab = True
        Me.txtService_TOTPAY1.value = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(226, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "ขอเบิก :"
        '
        'txtService_RATECOST
        '
        Me.txtService_RATECOST.DataFormat = "#,##0.00"
        Me.txtService_RATECOST.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtService_RATECOST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_RATECOST.Location = New System.Drawing.Point(97, 96)
        Me.txtService_RATECOST.Name = "txtService_RATECOST"
        Me.txtService_RATECOST.ReadOnly = True
        Me.txtService_RATECOST.Size = New System.Drawing.Size(100, 22)
        Me.txtService_RATECOST.TabIndex = 239
        Me.txtService_RATECOST.TabStop = False
        Me.txtService_RATECOST.Text = "0.00"
        Me.txtService_RATECOST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_RATECOST.UseUpDownAsTab = True
        Me.txtService_RATECOST.value = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "พึงเบิกได้ :"
        '
        'txtService_QTY
        '
        Me.txtService_QTY.DataType = _eClaim.Framework.Components.MISDataType.Number
        Me.txtService_QTY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_QTY.Location = New System.Drawing.Point(441, 68)
        Me.txtService_QTY.MaxLength = 5
        Me.txtService_QTY.Name = "txtService_QTY"
        Me.txtService_QTY.Size = New System.Drawing.Size(39, 22)
        Me.txtService_QTY.TabIndex = 237
        Me.txtService_QTY.Text = "0"
        Me.txtService_QTY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_QTY.UseUpDownAsTab = True
        Me.txtService_QTY.value = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(206, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "ราคากลาง :"
        '
        'txtService_Cost
        '
        Me.txtService_Cost.DataFormat = "#,##0.00"
        Me.txtService_Cost.DataType = _eClaim.Framework.Components.MISDataType.Currency
        Me.txtService_Cost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_Cost.Location = New System.Drawing.Point(281, 68)
        Me.txtService_Cost.MaxLength = 20
        Me.txtService_Cost.Name = "txtService_Cost"
        Me.txtService_Cost.ReadOnly = True
        Me.txtService_Cost.Size = New System.Drawing.Size(88, 22)
        Me.txtService_Cost.TabIndex = 235
        Me.txtService_Cost.TabStop = False
        Me.txtService_Cost.Text = "0.00"
        Me.txtService_Cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_Cost.UseUpDownAsTab = True
        Me.txtService_Cost.value = 0
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(384, 70)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(52, 16)
        Me.Label57.TabIndex = 234
        Me.Label57.Text = "จำนวน :"
        '
        'txtServiceName
        '
        Me.txtServiceName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtServiceName.Location = New System.Drawing.Point(203, 39)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.ReadOnly = True
        Me.txtServiceName.Size = New System.Drawing.Size(409, 22)
        Me.txtServiceName.TabIndex = 233
        Me.txtServiceName.TabStop = False
        Me.txtServiceName.UseUpDownAsTab = True
        Me.txtServiceName.value = CType(resources.GetObject("txtServiceName.value"), Object)
        '
        'txtServiceCode
        '
        Me.txtServiceCode.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtServiceCode.Location = New System.Drawing.Point(97, 39)
        Me.txtServiceCode.Name = "txtServiceCode"
        Me.txtServiceCode.Size = New System.Drawing.Size(100, 22)
        Me.txtServiceCode.TabIndex = 232
        Me.txtServiceCode.UseUpDownAsTab = True
        Me.txtServiceCode.value = CType(resources.GetObject("txtServiceCode.value"), Object)
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(12, 39)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 16)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "รหัสรายการ :"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(75, 16)
        Me.lblTitle.TabIndex = 230
        Me.lblTitle.Text = "ตรวจวินิจฉัย"
        '
        'dvgDisplayServiceDetail
        '
        Me.dvgDisplayServiceDetail.AllowUserToAddRows = False
        Me.dvgDisplayServiceDetail.AllowUserToResizeColumns = False
        Me.dvgDisplayServiceDetail.AllowUserToResizeRows = False
        Me.dvgDisplayServiceDetail.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayServiceDetail.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayServiceDetail.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayServiceDetail.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayServiceDetail.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dvgDisplayServiceDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayServiceDetail.ColumnHeadersVisible = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayServiceDetail.DefaultCellStyle = DataGridViewCellStyle10
        Me.dvgDisplayServiceDetail.Location = New System.Drawing.Point(97, 60)
        Me.dvgDisplayServiceDetail.Name = "dvgDisplayServiceDetail"
        Me.dvgDisplayServiceDetail.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayServiceDetail.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dvgDisplayServiceDetail.RowHeadersVisible = False
        Me.dvgDisplayServiceDetail.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayServiceDetail.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayServiceDetail.Size = New System.Drawing.Size(515, 93)
        Me.dvgDisplayServiceDetail.TabIndex = 305
        Me.dvgDisplayServiceDetail.Visible = False
        '
        'frmCalculateSpecialDiag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 382)
        Me.Controls.Add(Me.PanelMainServiceDetail)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCalculateSpecialDiag"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายการค่าพาหนะและบริการอื่น ๆที่ยังไม่จัดหมวด"
        Me.PanelMainServiceDetail.ResumeLayout(False)
        Me.PanelMainServiceDetail.PerformLayout()
        CType(Me.dvgDisplayServiceDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMainServiceDetail As System.Windows.Forms.Panel
    Friend WithEvents dvgDisplayServiceDetail As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_TOTPAY1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lsvServiceDetailList As System.Windows.Forms.ListView
    Friend WithEvents cmdDel_Service As System.Windows.Forms.Button
    Friend WithEvents cmdAdd_Service As System.Windows.Forms.Button
    Friend WithEvents txtService_TOTCOPAY As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtService_TOTPAY1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtService_RATECOST As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtService_QTY As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtService_Cost As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents txtServiceName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtServiceCode As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtService_Unit As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_TOTCOPAY As _eClaim.Framework.Components._eClaim_TextBox
End Class
