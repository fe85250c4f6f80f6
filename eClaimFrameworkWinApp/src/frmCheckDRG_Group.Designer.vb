<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCheckDRG_Group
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
        Me.PanelMain = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.date2 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.date1 = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.lblDateType = New System.Windows.Forms.Label
        Me.cmdDisplayData = New System.Windows.Forms.Button
        Me.lsvIPD = New System.Windows.Forms.ListView
        Me.lsvDXOP = New System.Windows.Forms.ListView
        Me.processStatus = New System.Windows.Forms.Label
        Me.cmdCulateDRG = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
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
        Me.PanelMain.Controls.Add(Me.Label2)
        Me.PanelMain.Controls.Add(Me.cboStatus)
        Me.PanelMain.Controls.Add(Me.Label13)
        Me.PanelMain.Controls.Add(Me.date2)
        Me.PanelMain.Controls.Add(Me.date1)
        Me.PanelMain.Controls.Add(Me.lblDateType)
        Me.PanelMain.Controls.Add(Me.cmdDisplayData)
        Me.PanelMain.Controls.Add(Me.lsvIPD)
        Me.PanelMain.Controls.Add(Me.lsvDXOP)
        Me.PanelMain.Controls.Add(Me.processStatus)
        Me.PanelMain.Controls.Add(Me.cmdCulateDRG)
        Me.PanelMain.Controls.Add(Me.cmdClose)
        Me.PanelMain.Controls.Add(Me.Label52)
        Me.PanelMain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me._eClaim_Panel1.SetOrientation(Me.PanelMain, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.PanelMain.Size = New System.Drawing.Size(952, 525)
        Me.PanelMain.TabIndex = 199
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.TabIndex = 406
        Me.Label2.Text = "สถานะข้อมูล :"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"0=ผ่านการตรวจสอบขั้นต้น รอส่ง", "1=ส่งไปยังสปสช.", "2=ไม่ผ่านการตรวจสอบขั้นต้น(C)", "3=ไม่ผ่านการตรวจสอบจากสปสช.(C)", "4=ผ่านการตรวจสอบจากสปสช.(A)", "ทั้งหมด"})
        Me.cboStatus.Location = New System.Drawing.Point(109, 52)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(198, 24)
        Me.cboStatus.TabIndex = 405
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(224, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 14)
        Me.Label13.TabIndex = 404
        Me.Label13.Text = "ถึง"
        '
        'date2
        '
        '
        '
        '
        Me.date2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.date2.DropDownCalendar.Name = ""
        Me.date2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.date2.DropDownCalendar.TabIndex = 0
        Me.date2.DropDownCalendar.VisualStyle = CType(1, Janus.Windows.CalendarCombo.VisualStyle)
        Me.date2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.date2.IsNullDate = True
        Me.date2.Location = New System.Drawing.Point(255, 19)
        Me.date2.Name = "date2"
        Me.date2.ShowNullButton = True
        Me.date2.Size = New System.Drawing.Size(101, 22)
        Me.date2.TabIndex = 403
        '
        'date1
        '
        '
        '
        '
        Me.date1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.date1.DropDownCalendar.Name = ""
        Me.date1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.date1.DropDownCalendar.TabIndex = 0
        Me.date1.DropDownCalendar.VisualStyle = CType(1, Janus.Windows.CalendarCombo.VisualStyle)
        Me.date1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.date1.IsNullDate = True
        Me.date1.Location = New System.Drawing.Point(114, 19)
        Me.date1.Name = "date1"
        Me.date1.ShowNullButton = True
        Me.date1.Size = New System.Drawing.Size(101, 22)
        Me.date1.TabIndex = 402
        '
        'lblDateType
        '
        Me.lblDateType.AutoSize = True
        Me.lblDateType.BackColor = System.Drawing.Color.Transparent
        Me.lblDateType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblDateType.Location = New System.Drawing.Point(16, 22)
        Me.lblDateType.Name = "lblDateType"
        Me.lblDateType.Size = New System.Drawing.Size(78, 14)
        Me.lblDateType.TabIndex = 401
        Me.lblDateType.Text = "วันที่จำหน่าย :"
        '
        'cmdDisplayData
        '
        Me.cmdDisplayData.Image = My.Resources.Resources.btn_list
        Me.cmdDisplayData.Location = New System.Drawing.Point(398, 52)
        Me.cmdDisplayData.Name = "cmdDisplayData"
        Me.cmdDisplayData.Size = New System.Drawing.Size(71, 23)
        Me.cmdDisplayData.TabIndex = 400
        Me.cmdDisplayData.Text = "   แสดง"
        Me.cmdDisplayData.UseVisualStyleBackColor = True
        '
        'lsvIPD
        '
        Me.lsvIPD.FullRowSelect = True
        Me.lsvIPD.HideSelection = False
        Me.lsvIPD.Location = New System.Drawing.Point(19, 108)
        Me.lsvIPD.MultiSelect = False
        Me.lsvIPD.Name = "lsvIPD"
        Me.lsvIPD.Size = New System.Drawing.Size(913, 235)
        Me.lsvIPD.TabIndex = 399
        Me.lsvIPD.UseCompatibleStateImageBehavior = False
        Me.lsvIPD.View = System.Windows.Forms.View.Details
        '
        'lsvDXOP
        '
        Me.lsvDXOP.Location = New System.Drawing.Point(19, 349)
        Me.lsvDXOP.Name = "lsvDXOP"
        Me.lsvDXOP.Size = New System.Drawing.Size(640, 150)
        Me.lsvDXOP.TabIndex = 398
        Me.lsvDXOP.UseCompatibleStateImageBehavior = False
        '
        'processStatus
        '
        Me.processStatus.AutoSize = True
        Me.processStatus.BackColor = System.Drawing.Color.Transparent
        Me.processStatus.Location = New System.Drawing.Point(16, 502)
        Me.processStatus.Name = "processStatus"
        Me.processStatus.Size = New System.Drawing.Size(75, 13)
        Me.processStatus.TabIndex = 396
        Me.processStatus.Text = "process status"
        Me.processStatus.Visible = False
        '
        'cmdCulateDRG
        '
        Me.cmdCulateDRG.Image = My.Resources.Resources.btn_cal
        Me.cmdCulateDRG.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCulateDRG.Location = New System.Drawing.Point(773, 497)
        Me.cmdCulateDRG.Name = "cmdCulateDRG"
        Me.cmdCulateDRG.Size = New System.Drawing.Size(75, 23)
        Me.cmdCulateDRG.TabIndex = 395
        Me.cmdCulateDRG.Text = "     หา DRG"
        Me.cmdCulateDRG.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(857, 497)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 394
        Me.cmdClose.Text = "  ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(12, 81)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(68, 16)
        Me.Label52.TabIndex = 311
        Me.Label52.Text = "ข้อมูลผู้ป่วย"
        '
        'frmCheckDRG_Group
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(952, 528)
        Me.Controls.Add(Me.PanelMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCheckDRG_Group"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "คำนวณ DRG รายกลุ่ม"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents processStatus As System.Windows.Forms.Label
    Friend WithEvents cmdCulateDRG As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lsvDXOP As System.Windows.Forms.ListView
    Friend WithEvents lsvIPD As System.Windows.Forms.ListView
    Friend WithEvents cmdDisplayData As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents date2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents date1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents lblDateType As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
End Class
