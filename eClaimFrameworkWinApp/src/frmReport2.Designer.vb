<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport2))
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.datesend2 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.datesend1 = New Janus.Windows.CalendarCombo.CalendarCombo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSearchData = New System.Windows.Forms.Button()
        Me.cmdDisplayData = New System.Windows.Forms.Button()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Location = New System.Drawing.Point(12, 143)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv1.Size = New System.Drawing.Size(855, 306)
        Me.dgv1.TabIndex = 0
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(777, 455)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 23)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = " ปิด"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'datesend2
        '
        '
        '
        '
        Me.datesend2.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.datesend2.DropDownCalendar.Name = ""
        Me.datesend2.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.datesend2.DropDownCalendar.TabIndex = 0
        Me.datesend2.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.datesend2.Enabled = False
        Me.datesend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.datesend2.IsNullDate = True
        Me.datesend2.Location = New System.Drawing.Point(242, 109)
        Me.datesend2.Name = "datesend2"
        Me.datesend2.ShowNullButton = True
        Me.datesend2.Size = New System.Drawing.Size(101, 22)
        Me.datesend2.TabIndex = 350
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(216, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 16)
        Me.Label16.TabIndex = 349
        Me.Label16.Text = "ถึง"
        '
        'datesend1
        '
        '
        '
        '
        Me.datesend1.DropDownCalendar.Location = New System.Drawing.Point(15, 35)
        Me.datesend1.DropDownCalendar.Name = ""
        Me.datesend1.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.datesend1.DropDownCalendar.TabIndex = 0
        Me.datesend1.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.datesend1.Enabled = False
        Me.datesend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.datesend1.IsNullDate = True
        Me.datesend1.Location = New System.Drawing.Point(112, 109)
        Me.datesend1.Name = "datesend1"
        Me.datesend1.ShowNullButton = True
        Me.datesend1.Size = New System.Drawing.Size(101, 22)
        Me.datesend1.TabIndex = 348
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 16)
        Me.Label1.TabIndex = 351
        Me.Label1.Text = "วันที่ส่งข้อมูล"
        '
        'cmdSearchData
        '
        Me.cmdSearchData.Image = My.Resources.Resources.btn_find
        Me.cmdSearchData.Location = New System.Drawing.Point(792, 114)
        Me.cmdSearchData.Name = "cmdSearchData"
        Me.cmdSearchData.Size = New System.Drawing.Size(75, 23)
        Me.cmdSearchData.TabIndex = 352
        Me.cmdSearchData.Text = "ค้นหา"
        Me.cmdSearchData.UseVisualStyleBackColor = True
        '
        'cmdDisplayData
        '
        Me.cmdDisplayData.Image = CType(resources.GetObject("cmdDisplayData.Image"), System.Drawing.Image)
        Me.cmdDisplayData.Location = New System.Drawing.Point(675, 455)
        Me.cmdDisplayData.Name = "cmdDisplayData"
        Me.cmdDisplayData.Size = New System.Drawing.Size(96, 23)
        Me.cmdDisplayData.TabIndex = 353
        Me.cmdDisplayData.Text = "ดูรายละเอียด"
        Me.cmdDisplayData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdDisplayData.UseVisualStyleBackColor = True
        '
        'frmReport2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(879, 485)
        Me.Controls.Add(Me.cmdDisplayData)
        Me.Controls.Add(Me.cmdSearchData)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.datesend2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.datesend1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.dgv1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmReport2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmReport2"
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents datesend2 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents datesend1 As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSearchData As System.Windows.Forms.Button
    Friend WithEvents cmdDisplayData As System.Windows.Forms.Button
End Class
