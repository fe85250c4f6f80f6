<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculateSeviceOth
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculateSeviceOth))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelMainServiceOther = New System.Windows.Forms.Panel
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me._eClaim_TextBox10 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTotal_RATECOST = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtTotal_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lsvServiceOtherList = New System.Windows.Forms.ListView
        Me.cmdCal_Service = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.pnlInput = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtDay = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtServiceCode = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtServiceName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label57 = New System.Windows.Forms.Label
        Me.txtService_Cost = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtService_Unit = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtService_QTY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtService_RATECOST = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtService_TOTPAY1 = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtService_TOTCOPAY = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdAdd_Service = New System.Windows.Forms.Button
        Me.cmdDel_Service = New System.Windows.Forms.Button
        Me.dvgDisplayServiceOther = New System.Windows.Forms.DataGridView
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMainServiceOther.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        CType(Me.dvgDisplayServiceOther, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelMainServiceOther
        '
        Me.PanelMainServiceOther.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.PanelMainServiceOther, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMainServiceOther, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.PanelMainServiceOther.Controls.Add(Me.cmdCancel)
        Me.PanelMainServiceOther.Controls.Add(Me.Label10)
        Me.PanelMainServiceOther.Controls.Add(Me._eClaim_TextBox10)
        Me.PanelMainServiceOther.Controls.Add(Me.Label8)
        Me.PanelMainServiceOther.Controls.Add(Me.Label7)
        Me.PanelMainServiceOther.Controls.Add(Me.Label6)
        Me.PanelMainServiceOther.Controls.Add(Me.txtTotal_RATECOST)
        Me.PanelMainServiceOther.Controls.Add(Me.txtTotal_TOTCOPAY)
        Me.PanelMainServiceOther.Controls.Add(Me.txtTotal_TOTPAY1)
        Me.PanelMainServiceOther.Controls.Add(Me.Label5)
        Me.PanelMainServiceOther.Controls.Add(Me.cmdClose)
        Me.PanelMainServiceOther.Controls.Add(Me.lsvServiceOtherList)
        Me.PanelMainServiceOther.Controls.Add(Me.cmdCal_Service)
        Me.PanelMainServiceOther.Controls.Add(Me.Label2)
        Me.PanelMainServiceOther.Controls.Add(Me.Label52)
        Me.PanelMainServiceOther.Controls.Add(Me.pnlInput)
        Me.PanelMainServiceOther.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainServiceOther.Name = "PanelMainServiceOther"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMainServiceOther, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMainServiceOther.Size = New System.Drawing.Size(523, 332)
        Me.PanelMainServiceOther.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.btn_cancel
        Me.cmdCancel.Location = New System.Drawing.Point(436, 301)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 24)
        Me.cmdCancel.TabIndex = 317
        Me.cmdCancel.Text = "    ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(12, 255)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 16)
        Me.Label10.TabIndex = 316
        Me.Label10.Text = "หมายเหตุ :"
        '
        '_eClaim_TextBox10
        '
        Me._eClaim_TextBox10.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me._eClaim_TextBox10.Location = New System.Drawing.Point(15, 274)
        Me._eClaim_TextBox10.Multiline = True
        Me._eClaim_TextBox10.Name = "_eClaim_TextBox10"
        Me._eClaim_TextBox10.ReadOnly = True
        Me._eClaim_TextBox10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me._eClaim_TextBox10.Size = New System.Drawing.Size(256, 51)
        Me._eClaim_TextBox10.TabIndex = 315
        Me._eClaim_TextBox10.TabStop = False
        Me._eClaim_TextBox10.Text = resources.GetString("_eClaim_TextBox10.Text")
        Me._eClaim_TextBox10.UseUpDownAsTab = True
        Me._eClaim_TextBox10.value = resources.GetString("_eClaim_TextBox10.value")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(451, 255)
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
        Me.Label7.Location = New System.Drawing.Point(385, 255)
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
        Me.Label6.Location = New System.Drawing.Point(312, 255)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 16)
        Me.Label6.TabIndex = 310
        Me.Label6.Text = "พึงเบิกได้ :"
        '
        'txtTotal_RATECOST
        '
        Me.txtTotal_RATECOST.DataFormat = "#,##0.00"
        Me.txtTotal_RATECOST.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Currency
        Me.txtTotal_RATECOST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_RATECOST.Location = New System.Drawing.Point(315, 274)
        Me.txtTotal_RATECOST.Name = "txtTotal_RATECOST"
        Me.txtTotal_RATECOST.ReadOnly = True
        Me.txtTotal_RATECOST.Size = New System.Drawing.Size(62, 22)
        Me.txtTotal_RATECOST.TabIndex = 309
        Me.txtTotal_RATECOST.TabStop = False
        Me.txtTotal_RATECOST.Text = "0.00"
        Me.txtTotal_RATECOST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_RATECOST.UseUpDownAsTab = True
        Me.txtTotal_RATECOST.value = 0.0
        '
        'txtTotal_TOTCOPAY
        '
        Me.txtTotal_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtTotal_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Currency
        Me.txtTotal_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTCOPAY.Location = New System.Drawing.Point(454, 274)
        Me.txtTotal_TOTCOPAY.Name = "txtTotal_TOTCOPAY"
        Me.txtTotal_TOTCOPAY.ReadOnly = True
        Me.txtTotal_TOTCOPAY.Size = New System.Drawing.Size(57, 22)
        Me.txtTotal_TOTCOPAY.TabIndex = 308
        Me.txtTotal_TOTCOPAY.TabStop = False
        Me.txtTotal_TOTCOPAY.Text = "0.00"
        Me.txtTotal_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTCOPAY.UseUpDownAsTab = True
        Me.txtTotal_TOTCOPAY.value = 0.0
        '
        'txtTotal_TOTPAY1
        '
        Me.txtTotal_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtTotal_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Currency
        Me.txtTotal_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtTotal_TOTPAY1.Location = New System.Drawing.Point(383, 274)
        Me.txtTotal_TOTPAY1.Name = "txtTotal_TOTPAY1"
        Me.txtTotal_TOTPAY1.ReadOnly = True
        Me.txtTotal_TOTPAY1.Size = New System.Drawing.Size(65, 22)
        Me.txtTotal_TOTPAY1.TabIndex = 307
        Me.txtTotal_TOTPAY1.TabStop = False
        Me.txtTotal_TOTPAY1.Text = "0.00"
        Me.txtTotal_TOTPAY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTotal_TOTPAY1.UseUpDownAsTab = True
        Me.txtTotal_TOTPAY1.value = 0.0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(271, 280)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 16)
        Me.Label5.TabIndex = 306
        Me.Label5.Text = "รวม :"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(358, 301)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 24)
        Me.cmdClose.TabIndex = 304
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'lsvServiceOtherList
        '
        Me.lsvServiceOtherList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lsvServiceOtherList.FullRowSelect = True
        Me.lsvServiceOtherList.GridLines = True
        Me.lsvServiceOtherList.Location = New System.Drawing.Point(15, 152)
        Me.lsvServiceOtherList.Name = "lsvServiceOtherList"
        Me.lsvServiceOtherList.Size = New System.Drawing.Size(496, 97)
        Me.lsvServiceOtherList.TabIndex = 302
        Me.lsvServiceOtherList.UseCompatibleStateImageBehavior = False
        '
        'cmdCal_Service
        '
        Me.cmdCal_Service.Location = New System.Drawing.Point(436, 9)
        Me.cmdCal_Service.Name = "cmdCal_Service"
        Me.cmdCal_Service.Size = New System.Drawing.Size(75, 23)
        Me.cmdCal_Service.TabIndex = 300
        Me.cmdCal_Service.Text = "คำนวณ"
        Me.cmdCal_Service.UseVisualStyleBackColor = True
        Me.cmdCal_Service.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(27, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 238
        Me.Label2.Text = "พึงเบิกได้ :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(232, 16)
        Me.Label52.TabIndex = 230
        Me.Label52.Text = "ค่าพาหนะและบริการอื่น ๆ ที่ยังไม่จัดหมวด"
        '
        'pnlInput
        '
        Me.pnlInput.BackColor = System.Drawing.Color.Transparent
        Me._eClaim_Panel1.SetColorI(Me.pnlInput, System.Drawing.Color.Empty)
        Me._eClaim_Panel1.SetColorII(Me.pnlInput, System.Drawing.Color.Empty)
        Me.pnlInput.Controls.Add(Me.Label12)
        Me.pnlInput.Controls.Add(Me.Label53)
        Me.pnlInput.Controls.Add(Me.Label11)
        Me.pnlInput.Controls.Add(Me.txtDay)
        Me.pnlInput.Controls.Add(Me.txtServiceCode)
        Me.pnlInput.Controls.Add(Me.txtServiceName)
        Me.pnlInput.Controls.Add(Me.Label57)
        Me.pnlInput.Controls.Add(Me.txtService_Cost)
        Me.pnlInput.Controls.Add(Me.txtService_Unit)
        Me.pnlInput.Controls.Add(Me.Label1)
        Me.pnlInput.Controls.Add(Me.Label9)
        Me.pnlInput.Controls.Add(Me.txtService_QTY)
        Me.pnlInput.Controls.Add(Me.txtService_RATECOST)
        Me.pnlInput.Controls.Add(Me.Label3)
        Me.pnlInput.Controls.Add(Me.txtService_TOTPAY1)
        Me.pnlInput.Controls.Add(Me.Label4)
        Me.pnlInput.Controls.Add(Me.txtService_TOTCOPAY)
        Me.pnlInput.Controls.Add(Me.cmdAdd_Service)
        Me.pnlInput.Controls.Add(Me.cmdDel_Service)
        Me.pnlInput.Controls.Add(Me.dvgDisplayServiceOther)
        Me.pnlInput.Location = New System.Drawing.Point(3, 29)
        Me.pnlInput.Name = "pnlInput"
        Me._eClaim_Panel1.SetOrientation(Me.pnlInput, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.pnlInput.Size = New System.Drawing.Size(517, 124)
        Me.pnlInput.TabIndex = 321
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 95)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 16)
        Me.Label12.TabIndex = 320
        Me.Label12.Text = "จำนวนวันที่ขอเบิก :"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(9, 10)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(80, 16)
        Me.Label53.TabIndex = 231
        Me.Label53.Text = "รหัสรายการ :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(161, 95)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 16)
        Me.Label11.TabIndex = 319
        Me.Label11.Text = "วัน"
        '
        'txtDay
        '
        Me.txtDay.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Integer
        Me.txtDay.Enabled = False
        Me.txtDay.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtDay.Location = New System.Drawing.Point(116, 93)
        Me.txtDay.MaxLength = 3
        Me.txtDay.Name = "txtDay"
        Me.txtDay.Size = New System.Drawing.Size(39, 22)
        Me.txtDay.TabIndex = 242
        Me.txtDay.Text = "0"
        Me.txtDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDay.UseUpDownAsTab = True
        Me.txtDay.value = 0
        '
        'txtServiceCode
        '
        Me.txtServiceCode.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtServiceCode.Location = New System.Drawing.Point(94, 8)
        Me.txtServiceCode.Name = "txtServiceCode"
        Me.txtServiceCode.Size = New System.Drawing.Size(100, 22)
        Me.txtServiceCode.TabIndex = 232
        Me.txtServiceCode.UseUpDownAsTab = True
        Me.txtServiceCode.value = resources.GetObject("txtServiceCode.value")
        '
        'txtServiceName
        '
        Me.txtServiceName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtServiceName.Location = New System.Drawing.Point(200, 8)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.ReadOnly = True
        Me.txtServiceName.Size = New System.Drawing.Size(308, 22)
        Me.txtServiceName.TabIndex = 233
        Me.txtServiceName.TabStop = False
        Me.txtServiceName.UseUpDownAsTab = True
        Me.txtServiceName.value = resources.GetObject("txtServiceName.value")
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(380, 39)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(52, 16)
        Me.Label57.TabIndex = 234
        Me.Label57.Text = "จำนวน :"
        '
        'txtService_Cost
        '
        Me.txtService_Cost.DataFormat = "#,##0.00"
        Me.txtService_Cost.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Currency
        Me.txtService_Cost.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_Cost.Location = New System.Drawing.Point(271, 37)
        Me.txtService_Cost.Name = "txtService_Cost"
        Me.txtService_Cost.ReadOnly = True
        Me.txtService_Cost.Size = New System.Drawing.Size(100, 22)
        Me.txtService_Cost.TabIndex = 235
        Me.txtService_Cost.TabStop = False
        Me.txtService_Cost.Text = "0.00"
        Me.txtService_Cost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_Cost.UseUpDownAsTab = True
        Me.txtService_Cost.value = 0.0
        '
        'txtService_Unit
        '
        Me.txtService_Unit.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_Unit.Location = New System.Drawing.Point(94, 37)
        Me.txtService_Unit.Name = "txtService_Unit"
        Me.txtService_Unit.ReadOnly = True
        Me.txtService_Unit.Size = New System.Drawing.Size(100, 22)
        Me.txtService_Unit.TabIndex = 314
        Me.txtService_Unit.TabStop = False
        Me.txtService_Unit.UseUpDownAsTab = True
        Me.txtService_Unit.value = resources.GetObject("txtService_Unit.value")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(198, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 16)
        Me.Label1.TabIndex = 236
        Me.Label1.Text = "ราคากลาง :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(42, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 16)
        Me.Label9.TabIndex = 313
        Me.Label9.Text = "หน่วย :"
        '
        'txtService_QTY
        '
        Me.txtService_QTY.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Integer
        Me.txtService_QTY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_QTY.Location = New System.Drawing.Point(433, 37)
        Me.txtService_QTY.MaxLength = 5
        Me.txtService_QTY.Name = "txtService_QTY"
        Me.txtService_QTY.Size = New System.Drawing.Size(39, 22)
        Me.txtService_QTY.TabIndex = 237
        Me.txtService_QTY.Text = "0"
        Me.txtService_QTY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_QTY.UseUpDownAsTab = True
        Me.txtService_QTY.value = 0
        '
        'txtService_RATECOST
        '
        Me.txtService_RATECOST.DataFormat = "#,##0.00"
        Me.txtService_RATECOST.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Currency
        Me.txtService_RATECOST.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_RATECOST.Location = New System.Drawing.Point(94, 65)
        Me.txtService_RATECOST.Name = "txtService_RATECOST"
        Me.txtService_RATECOST.ReadOnly = True
        Me.txtService_RATECOST.Size = New System.Drawing.Size(100, 22)
        Me.txtService_RATECOST.TabIndex = 239
        Me.txtService_RATECOST.TabStop = False
        Me.txtService_RATECOST.Text = "0.00"
        Me.txtService_RATECOST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_RATECOST.UseUpDownAsTab = True
        Me.txtService_RATECOST.value = 0.0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(218, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 16)
        Me.Label3.TabIndex = 240
        Me.Label3.Text = "ขอเบิก :"
        '
        'txtService_TOTPAY1
        '
        Me.txtService_TOTPAY1.DataFormat = "#,##0.00"
        Me.txtService_TOTPAY1.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Currency
        Me.txtService_TOTPAY1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_TOTPAY1.Location = New System.Drawing.Point(271, 65)
        Me.txtService_TOTPAY1.MaxLength = 20
        Me.txtService_TOTPAY1.Name = "txtService_TOTPAY1"
        Me.txtService_TOTPAY1.Size = New System.Drawing.Size(100, 22)
        Me.txtService_TOTPAY1.TabIndex = 241
        Me.txtService_TOTPAY1.Text = "0.00"
        Me.txtService_TOTPAY1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_TOTPAY1.UseUpDownAsTab = True
        Me.txtService_TOTPAY1.value = 0.0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(374, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 242
        Me.Label4.Text = "ส่วนเกิน :"
        '
        'txtService_TOTCOPAY
        '
        Me.txtService_TOTCOPAY.DataFormat = "#,##0.00"
        Me.txtService_TOTCOPAY.DataType = _eClaim.Framework.Components.MISDataType.eClaim_Currency
        Me.txtService_TOTCOPAY.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtService_TOTCOPAY.Location = New System.Drawing.Point(433, 65)
        Me.txtService_TOTCOPAY.Name = "txtService_TOTCOPAY"
        Me.txtService_TOTCOPAY.ReadOnly = True
        Me.txtService_TOTCOPAY.Size = New System.Drawing.Size(73, 22)
        Me.txtService_TOTCOPAY.TabIndex = 243
        Me.txtService_TOTCOPAY.TabStop = False
        Me.txtService_TOTCOPAY.Text = "0.00"
        Me.txtService_TOTCOPAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtService_TOTCOPAY.UseUpDownAsTab = True
        Me.txtService_TOTCOPAY.value = 0.0
        '
        'cmdAdd_Service
        '
        Me.cmdAdd_Service.Image = My.Resources.Resources.btn_add
        Me.cmdAdd_Service.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd_Service.Location = New System.Drawing.Point(328, 93)
        Me.cmdAdd_Service.Name = "cmdAdd_Service"
        Me.cmdAdd_Service.Size = New System.Drawing.Size(85, 23)
        Me.cmdAdd_Service.TabIndex = 299
        Me.cmdAdd_Service.Text = "เพิ่มรายการ"
        Me.cmdAdd_Service.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAdd_Service.UseVisualStyleBackColor = True
        '
        'cmdDel_Service
        '
        Me.cmdDel_Service.Image = My.Resources.Resources.btn_del
        Me.cmdDel_Service.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel_Service.Location = New System.Drawing.Point(421, 93)
        Me.cmdDel_Service.Name = "cmdDel_Service"
        Me.cmdDel_Service.Size = New System.Drawing.Size(85, 23)
        Me.cmdDel_Service.TabIndex = 301
        Me.cmdDel_Service.Text = "ลบรายการ"
        Me.cmdDel_Service.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDel_Service.UseVisualStyleBackColor = True
        '
        'dvgDisplayServiceOther
        '
        Me.dvgDisplayServiceOther.AllowUserToAddRows = False
        Me.dvgDisplayServiceOther.AllowUserToResizeColumns = False
        Me.dvgDisplayServiceOther.AllowUserToResizeRows = False
        Me.dvgDisplayServiceOther.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dvgDisplayServiceOther.BackgroundColor = System.Drawing.Color.White
        Me.dvgDisplayServiceOther.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dvgDisplayServiceOther.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayServiceOther.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dvgDisplayServiceOther.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dvgDisplayServiceOther.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dvgDisplayServiceOther.DefaultCellStyle = DataGridViewCellStyle2
        Me.dvgDisplayServiceOther.Location = New System.Drawing.Point(94, 30)
        Me.dvgDisplayServiceOther.Name = "dvgDisplayServiceOther"
        Me.dvgDisplayServiceOther.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dvgDisplayServiceOther.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dvgDisplayServiceOther.RowHeadersVisible = False
        Me.dvgDisplayServiceOther.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dvgDisplayServiceOther.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dvgDisplayServiceOther.Size = New System.Drawing.Size(414, 92)
        Me.dvgDisplayServiceOther.TabIndex = 305
        Me.dvgDisplayServiceOther.Visible = False
        '
        'frmCalculateSeviceOth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(523, 332)
        Me.Controls.Add(Me.PanelMainServiceOther)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCalculateSeviceOth"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "รายการค่าพาหนะและบริการอื่น ๆที่ยังไม่จัดหมวด"
        Me.PanelMainServiceOther.ResumeLayout(False)
        Me.PanelMainServiceOther.PerformLayout()
        Me.pnlInput.ResumeLayout(False)
        Me.pnlInput.PerformLayout()
        CType(Me.dvgDisplayServiceOther, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMainServiceOther As System.Windows.Forms.Panel
    Friend WithEvents dvgDisplayServiceOther As System.Windows.Forms.DataGridView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTotal_RATECOST As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtTotal_TOTCOPAY As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtTotal_TOTPAY1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lsvServiceOtherList As System.Windows.Forms.ListView
    Friend WithEvents cmdCal_Service As System.Windows.Forms.Button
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
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtService_Unit As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents _eClaim_TextBox10 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDay As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents pnlInput As System.Windows.Forms.Panel
End Class
