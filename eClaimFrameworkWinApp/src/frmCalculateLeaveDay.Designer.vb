<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculateLeaveDay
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
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.PanelMainLeaveday = New System.Windows.Forms.Panel()
        Me.lblDateAdm = New System.Windows.Forms.Label()
        Me.lblDateDsc = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lsvLeaveDetails = New System.Windows.Forms.ListView()
        Me.txtBackHomeTime = New System.Windows.Forms.MaskedTextBox()
        Me.txtBackHosTime = New System.Windows.Forms.MaskedTextBox()
        Me.txtLeaveDay = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ccBackHosDate = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.ccBackHomeDate = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmdDel = New System.Windows.Forms.Button()
        Me.btnAddLeaveDay = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.PanelMainLeaveday.SuspendLayout()
        Me.SuspendLayout()
        '
        '_eClaim_Panel1
        '
        Me._eClaim_Panel1.SetColorI(Me.PanelMainLeaveday, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.PanelMainLeaveday, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        '
        'PanelMainLeaveday
        '
        Me.PanelMainLeaveday.Controls.Add(Me.lblDateAdm)
        Me.PanelMainLeaveday.Controls.Add(Me.lblDateDsc)
        Me.PanelMainLeaveday.Controls.Add(Me.Label4)
        Me.PanelMainLeaveday.Controls.Add(Me.Label2)
        Me.PanelMainLeaveday.Controls.Add(Me.cmdDel)
        Me.PanelMainLeaveday.Controls.Add(Me.btnAddLeaveDay)
        Me.PanelMainLeaveday.Controls.Add(Me.lsvLeaveDetails)
        Me.PanelMainLeaveday.Controls.Add(Me.txtBackHomeTime)
        Me.PanelMainLeaveday.Controls.Add(Me.txtBackHosTime)
        Me.PanelMainLeaveday.Controls.Add(Me.txtLeaveDay)
        Me.PanelMainLeaveday.Controls.Add(Me.Label3)
        Me.PanelMainLeaveday.Controls.Add(Me.cmdClose)
        Me.PanelMainLeaveday.Controls.Add(Me.ccBackHosDate)
        Me.PanelMainLeaveday.Controls.Add(Me.ccBackHomeDate)
        Me.PanelMainLeaveday.Controls.Add(Me.Label1)
        Me.PanelMainLeaveday.Controls.Add(Me.Label53)
        Me.PanelMainLeaveday.Controls.Add(Me.Label52)
        Me.PanelMainLeaveday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMainLeaveday.Location = New System.Drawing.Point(0, 0)
        Me.PanelMainLeaveday.Name = "PanelMainLeaveday"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMainLeaveday, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMainLeaveday.Size = New System.Drawing.Size(500, 355)
        Me.PanelMainLeaveday.TabIndex = 199
        '
        'lblDateAdm
        '
        Me.lblDateAdm.AutoSize = True
        Me.lblDateAdm.BackColor = System.Drawing.Color.Transparent
        Me.lblDateAdm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblDateAdm.Location = New System.Drawing.Point(193, 9)
        Me.lblDateAdm.Name = "lblDateAdm"
        Me.lblDateAdm.Size = New System.Drawing.Size(75, 16)
        Me.lblDateAdm.TabIndex = 317
        Me.lblDateAdm.Text = "รับไว้เมื่อวันที่ :"
        '
        'lblDateDsc
        '
        Me.lblDateDsc.AutoSize = True
        Me.lblDateDsc.BackColor = System.Drawing.Color.Transparent
        Me.lblDateDsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblDateDsc.Location = New System.Drawing.Point(368, 9)
        Me.lblDateDsc.Name = "lblDateDsc"
        Me.lblDateDsc.Size = New System.Drawing.Size(75, 16)
        Me.lblDateDsc.TabIndex = 316
        Me.lblDateDsc.Text = "รับไว้เมื่อวันที่ :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(302, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 315
        Me.Label4.Text = "จำหน่ายวันที่ :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(124, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 16)
        Me.Label2.TabIndex = 314
        Me.Label2.Text = "รับไว้เมื่อวันที่ :"
        '
        'lsvLeaveDetails
        '
        Me.lsvLeaveDetails.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lsvLeaveDetails.FullRowSelect = True
        Me.lsvLeaveDetails.Location = New System.Drawing.Point(32, 90)
        Me.lsvLeaveDetails.Name = "lsvLeaveDetails"
        Me.lsvLeaveDetails.Size = New System.Drawing.Size(441, 174)
        Me.lsvLeaveDetails.TabIndex = 311
        Me.lsvLeaveDetails.UseCompatibleStateImageBehavior = False
        '
        'txtBackHomeTime
        '
        Me.txtBackHomeTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBackHomeTime.Location = New System.Drawing.Point(264, 34)
        Me.txtBackHomeTime.Mask = "00:00"
        Me.txtBackHomeTime.Name = "txtBackHomeTime"
        Me.txtBackHomeTime.Size = New System.Drawing.Size(51, 22)
        Me.txtBackHomeTime.TabIndex = 310
        Me.txtBackHomeTime.Text = "0000"
        Me.txtBackHomeTime.ValidatingType = GetType(Date)
        '
        'txtBackHosTime
        '
        Me.txtBackHosTime.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.txtBackHosTime.Location = New System.Drawing.Point(264, 62)
        Me.txtBackHosTime.Mask = "00:00"
        Me.txtBackHosTime.Name = "txtBackHosTime"
        Me.txtBackHosTime.Size = New System.Drawing.Size(51, 22)
        Me.txtBackHosTime.TabIndex = 309
        Me.txtBackHosTime.Text = "0000"
        Me.txtBackHosTime.ValidatingType = GetType(Date)
        '
        'txtLeaveDay
        '
        Me.txtLeaveDay.DataType = _eClaim.Framework.Components.MISDataType.MISNumeric
        Me.txtLeaveDay.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtLeaveDay.Location = New System.Drawing.Point(366, 280)
        Me.txtLeaveDay.Name = "txtLeaveDay"
        Me.txtLeaveDay.ReadOnly = True
        Me.txtLeaveDay.Size = New System.Drawing.Size(104, 22)
        Me.txtLeaveDay.TabIndex = 308
        Me.txtLeaveDay.Text = "0"
        Me.txtLeaveDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLeaveDay.UseUpDownAsTab = True
        Me.txtLeaveDay.value = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(236, 279)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 16)
        Me.Label3.TabIndex = 307
        Me.Label3.Text = "จำนวนวันลากลับบ้าน :"
        '
        'ccBackHosDate
        '
        '
        'ccBackHosDate.DropDownCalendar
        '
        Me.ccBackHosDate.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.ccBackHosDate.DropDownCalendar.Name = ""
        Me.ccBackHosDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.ccBackHosDate.DropDownCalendar.TabIndex = 0
        Me.ccBackHosDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.ccBackHosDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ccBackHosDate.IsNullDate = True
        Me.ccBackHosDate.Location = New System.Drawing.Point(136, 62)
        Me.ccBackHosDate.Name = "ccBackHosDate"
        Me.ccBackHosDate.ShowNullButton = True
        Me.ccBackHosDate.Size = New System.Drawing.Size(104, 22)
        Me.ccBackHosDate.TabIndex = 240
        '
        'ccBackHomeDate
        '
        '
        'ccBackHomeDate.DropDownCalendar
        '
        Me.ccBackHomeDate.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.ccBackHomeDate.DropDownCalendar.Name = ""
        Me.ccBackHomeDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.ccBackHomeDate.DropDownCalendar.TabIndex = 0
        Me.ccBackHomeDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.ccBackHomeDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.ccBackHomeDate.IsNullDate = True
        Me.ccBackHomeDate.Location = New System.Drawing.Point(136, 34)
        Me.ccBackHomeDate.Name = "ccBackHomeDate"
        Me.ccBackHomeDate.ShowNullButton = True
        Me.ccBackHomeDate.Size = New System.Drawing.Size(104, 22)
        Me.ccBackHomeDate.TabIndex = 238
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(33, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 234
        Me.Label1.Text = "วันที่ลากลับบ้าน :"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(33, 64)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(76, 16)
        Me.Label53.TabIndex = 232
        Me.Label53.Text = "วันที่กลับมา :"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(97, 16)
        Me.Label52.TabIndex = 231
        Me.Label52.Text = "คำนวณวันลากลับ"
        '
        'cmdDel
        '
        Me.cmdDel.Image = My.Resources.Resources.btn_del
        Me.cmdDel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDel.Location = New System.Drawing.Point(401, 61)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(58, 23)
        Me.cmdDel.TabIndex = 313
        Me.cmdDel.Text = "   ลบ"
        Me.cmdDel.UseVisualStyleBackColor = True
        '
        'btnAddLeaveDay
        '
        Me.btnAddLeaveDay.Image = My.Resources.Resources.btn_add
        Me.btnAddLeaveDay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddLeaveDay.Location = New System.Drawing.Point(332, 61)
        Me.btnAddLeaveDay.Name = "btnAddLeaveDay"
        Me.btnAddLeaveDay.Size = New System.Drawing.Size(58, 23)
        Me.btnAddLeaveDay.TabIndex = 312
        Me.btnAddLeaveDay.Text = "    เพิ่ม"
        Me.btnAddLeaveDay.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(398, 318)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 306
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmCalculateLeaveDay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 355)
        Me.Controls.Add(Me.PanelMainLeaveday)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCalculateLeaveDay"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "คำนวณวันลา"
        Me.PanelMainLeaveday.ResumeLayout(False)
        Me.PanelMainLeaveday.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMainLeaveday As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtLeaveDay As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents ccBackHosDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents ccBackHomeDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lsvLeaveDetails As System.Windows.Forms.ListView
    Friend WithEvents txtBackHomeTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBackHosTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnAddLeaveDay As System.Windows.Forms.Button
    Friend WithEvents cmdDel As System.Windows.Forms.Button
    Friend WithEvents lblDateAdm As System.Windows.Forms.Label
    Friend WithEvents lblDateDsc As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
