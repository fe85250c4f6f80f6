<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportText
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sbr1 = New System.Windows.Forms.StatusBar()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeaderName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderAttributes = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderModifyDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ExpTree1 = New ExpTreeLib.ExpTree()
        Me.pnHide = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblProcess = New System.Windows.Forms.Label()
        Me.pgbRead = New System.Windows.Forms.ProgressBar()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.lsvPrevalidate = New System.Windows.Forms.ListView()
        Me.clAN = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lsvResult = New System.Windows.Forms.ListView()
        Me.colAN = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colResult = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.Panel1.Controls.Add(Me.sbr1)
        Me.Panel1.Controls.Add(Me.lv1)
        Me.Panel1.Controls.Add(Me.ExpTree1)
        Me.Panel1.Controls.Add(Me.pnHide)
        Me.Panel1.Controls.Add(Me.Label52)
        Me.Panel1.Controls.Add(Me.lblProcess)
        Me.Panel1.Controls.Add(Me.pgbRead)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnContinue)
        Me.Panel1.Controls.Add(Me.lsvResult)
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.btnImport)
        Me.Panel1.Controls.Add(Me.lsvPrevalidate)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel1.Size = New System.Drawing.Size(691, 555)
        Me.Panel1.TabIndex = 0
        '
        'sbr1
        '
        Me.sbr1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.sbr1.Location = New System.Drawing.Point(0, 537)
        Me.sbr1.Name = "sbr1"
        Me.sbr1.Size = New System.Drawing.Size(691, 18)
        Me.sbr1.TabIndex = 326
        Me.sbr1.Text = "Ready"
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderName, Me.ColumnHeaderAttributes, Me.ColumnHeaderSize, Me.ColumnHeaderType, Me.ColumnHeaderModifyDate})
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.Location = New System.Drawing.Point(281, 245)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(387, 185)
        Me.lv1.TabIndex = 325
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderName
        '
        Me.ColumnHeaderName.Text = "Name"
        Me.ColumnHeaderName.Width = 180
        '
        'ColumnHeaderAttributes
        '
        Me.ColumnHeaderAttributes.Text = "Attributes"
        Me.ColumnHeaderAttributes.Width = 72
        '
        'ColumnHeaderSize
        '
        Me.ColumnHeaderSize.Text = "Size"
        Me.ColumnHeaderSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderSize.Width = 80
        '
        'ColumnHeaderType
        '
        Me.ColumnHeaderType.Text = "Type"
        Me.ColumnHeaderType.Width = 100
        '
        'ColumnHeaderModifyDate
        '
        Me.ColumnHeaderModifyDate.Text = "Modified"
        Me.ColumnHeaderModifyDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderModifyDate.Width = 80
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowDrop = True
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Location = New System.Drawing.Point(27, 245)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowRootLines = False
        Me.ExpTree1.Size = New System.Drawing.Size(248, 185)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.ExpTree1.TabIndex = 324
        '
        'pnHide
        '
        Me._eClaim_Panel1.SetColorI(Me.pnHide, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.pnHide, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.pnHide.Location = New System.Drawing.Point(3, 478)
        Me.pnHide.Name = "pnHide"
        Me._eClaim_Panel1.SetOrientation(Me.pnHide, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.pnHide.Size = New System.Drawing.Size(686, 29)
        Me.pnHide.TabIndex = 323
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(24, 3)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(202, 16)
        Me.Label52.TabIndex = 322
        Me.Label52.Text = "การนำเข้าข้อมูล Formatted Text "
        '
        'lblProcess
        '
        Me.lblProcess.AutoSize = True
        Me.lblProcess.BackColor = System.Drawing.Color.Transparent
        Me.lblProcess.Location = New System.Drawing.Point(24, 437)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(39, 13)
        Me.lblProcess.TabIndex = 321
        Me.lblProcess.Text = "Label1"
        Me.lblProcess.Visible = False
        '
        'pgbRead
        '
        Me.pgbRead.Location = New System.Drawing.Point(27, 453)
        Me.pgbRead.Name = "pgbRead"
        Me.pgbRead.Size = New System.Drawing.Size(642, 22)
        Me.pgbRead.Step = 1
        Me.pgbRead.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgbRead.TabIndex = 320
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(353, 477)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(93, 22)
        Me.btnCancel.TabIndex = 319
        Me.btnCancel.Text = "ยกเลิก"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnContinue
        '
        Me.btnContinue.Location = New System.Drawing.Point(244, 477)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(93, 22)
        Me.btnContinue.TabIndex = 318
        Me.btnContinue.Text = "ดำเนินการต่อ"
        Me.btnContinue.UseVisualStyleBackColor = True
        Me.btnContinue.Visible = False
        '
        'lsvPrevalidate
        '
        Me.lsvPrevalidate.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clAN, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader1})
        Me.lsvPrevalidate.GridLines = True
        Me.lsvPrevalidate.Location = New System.Drawing.Point(26, 21)
        Me.lsvPrevalidate.Name = "lsvPrevalidate"
        Me.lsvPrevalidate.Size = New System.Drawing.Size(642, 218)
        Me.lsvPrevalidate.TabIndex = 317
        Me.lsvPrevalidate.UseCompatibleStateImageBehavior = False
        Me.lsvPrevalidate.View = System.Windows.Forms.View.Details
        Me.lsvPrevalidate.Visible = False
        '
        'clAN
        '
        Me.clAN.Text = "AN"
        Me.clAN.Width = 77
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "ชุดข้อมูล"
        Me.ColumnHeader2.Width = 73
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ข้อมูล"
        Me.ColumnHeader3.Width = 68
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "รายละเอียด"
        Me.ColumnHeader1.Width = 420
        '
        'lsvResult
        '
        Me.lsvResult.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colAN, Me.colResult})
        Me.lsvResult.GridLines = True
        Me.lsvResult.Location = New System.Drawing.Point(26, 21)
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(642, 218)
        Me.lsvResult.TabIndex = 316
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        '
        'colAN
        '
        Me.colAN.Text = "AN"
        Me.colAN.Width = 77
        '
        'colResult
        '
        Me.colResult.Text = "ผลการทำงาน"
        Me.colResult.Width = 553
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdExit.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdExit.Location = New System.Drawing.Point(594, 509)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 24)
        Me.cmdExit.TabIndex = 315
        Me.cmdExit.Text = "  ปิด"
        '
        'btnImport
        '
        Me.btnImport.Image = My.Resources.Resources.btn_transfer
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(513, 509)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 24)
        Me.btnImport.TabIndex = 0
        Me.btnImport.Text = "นำเข้า"
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'frmImportText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 555)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImportText"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmImportFormatText"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents colAN As System.Windows.Forms.ColumnHeader
    Friend WithEvents colResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents lsvPrevalidate As System.Windows.Forms.ListView
    Friend WithEvents clAN As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pgbRead As System.Windows.Forms.ProgressBar
    Friend WithEvents lblProcess As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents pnHide As System.Windows.Forms.Panel
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderAttributes As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderType As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderModifyDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents sbr1 As System.Windows.Forms.StatusBar
End Class
