<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrevalidate12File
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
        Me._eClaim_Panel1 = New _eClaim.Framework.Components._eClaim_Panel(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnImport12 = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblIp = New System.Windows.Forms.Label
        Me.dgvIpdPass = New System.Windows.Forms.DataGridView
        Me.dgvIpdNotPass = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblOp = New System.Windows.Forms.Label
        Me.dgvOpdPass = New System.Windows.Forms.DataGridView
        Me.dgvOpdNotPass = New System.Windows.Forms.DataGridView
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvIpdPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvIpdNotPass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvOpdPass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOpdNotPass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._eClaim_Panel1.SetColorI(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel1, System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer)))
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnImport12)
        Me.Panel1.Controls.Add(Me.cmdExit)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me._eClaim_Panel1.SetOrientation(Me.Panel1, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel1.Size = New System.Drawing.Size(680, 457)
        Me.Panel1.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 428)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(363, 13)
        Me.Label3.TabIndex = 325
        Me.Label3.Text = "*หมายเหตุ ผู้ป่วย 1 รายอาจมีสาเหตุที่นำเข้าไม่ได้มากกว่า 1 สาเหตุ"
        '
        'btnImport12
        '
        Me.btnImport12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport12.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnImport12.Image = My.Resources.Resources.btn_transfer
        Me.btnImport12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport12.Location = New System.Drawing.Point(511, 422)
        Me.btnImport12.Name = "btnImport12"
        Me.btnImport12.Size = New System.Drawing.Size(75, 25)
        Me.btnImport12.TabIndex = 317
        Me.btnImport12.Text = "   นำเข้า"
        Me.btnImport12.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.cmdExit.Image = My.Resources.Resources.btn_exit_mini
        Me.cmdExit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdExit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdExit.Location = New System.Drawing.Point(592, 422)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 25)
        Me.cmdExit.TabIndex = 318
        Me.cmdExit.Text = "  ปิด"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._eClaim_Panel1.SetColorI(Me.Panel2, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(210, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel2, System.Drawing.Color.Empty)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.lblIp)
        Me.Panel2.Controls.Add(Me.dgvIpdPass)
        Me.Panel2.Controls.Add(Me.dgvIpdNotPass)
        Me.Panel2.Location = New System.Drawing.Point(340, 0)
        Me.Panel2.Name = "Panel2"
        Me._eClaim_Panel1.SetOrientation(Me.Panel2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel2.Size = New System.Drawing.Size(340, 410)
        Me.Panel2.TabIndex = 323
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(17, 230)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(245, 13)
        Me.Label2.TabIndex = 325
        Me.Label2.Text = "จำนวนสาเหตุที่ไม่สามารถนำเข้าได้ ผู้ป่วยใน"
        '
        'lblIp
        '
        Me.lblIp.AutoSize = True
        Me.lblIp.BackColor = System.Drawing.Color.Transparent
        Me.lblIp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblIp.Location = New System.Drawing.Point(17, 26)
        Me.lblIp.Name = "lblIp"
        Me.lblIp.Size = New System.Drawing.Size(45, 13)
        Me.lblIp.TabIndex = 1
        Me.lblIp.Text = "Label1"
        '
        'dgvIpdPass
        '
        Me.dgvIpdPass.AllowUserToAddRows = False
        Me.dgvIpdPass.AllowUserToDeleteRows = False
        Me.dgvIpdPass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvIpdPass.BackgroundColor = System.Drawing.Color.White
        Me.dgvIpdPass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIpdPass.Location = New System.Drawing.Point(20, 45)
        Me.dgvIpdPass.Name = "dgvIpdPass"
        Me.dgvIpdPass.ReadOnly = True
        Me.dgvIpdPass.RowHeadersVisible = False
        Me.dgvIpdPass.Size = New System.Drawing.Size(299, 169)
        Me.dgvIpdPass.TabIndex = 0
        '
        'dgvIpdNotPass
        '
        Me.dgvIpdNotPass.AllowUserToAddRows = False
        Me.dgvIpdNotPass.AllowUserToDeleteRows = False
        Me.dgvIpdNotPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvIpdNotPass.BackgroundColor = System.Drawing.Color.White
        Me.dgvIpdNotPass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIpdNotPass.Location = New System.Drawing.Point(20, 246)
        Me.dgvIpdNotPass.Name = "dgvIpdNotPass"
        Me.dgvIpdNotPass.ReadOnly = True
        Me.dgvIpdNotPass.RowHeadersVisible = False
        Me.dgvIpdNotPass.Size = New System.Drawing.Size(299, 150)
        Me.dgvIpdNotPass.TabIndex = 319
        '
        'Panel3
        '
        Me._eClaim_Panel1.SetColorI(Me.Panel3, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(192, Byte), Integer)))
        Me._eClaim_Panel1.SetColorII(Me.Panel3, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer)))
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.lblOp)
        Me.Panel3.Controls.Add(Me.dgvOpdPass)
        Me.Panel3.Controls.Add(Me.dgvOpdNotPass)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me._eClaim_Panel1.SetOrientation(Me.Panel3, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
        Me.Panel3.Size = New System.Drawing.Size(340, 410)
        Me.Panel3.TabIndex = 326
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 230)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 13)
        Me.Label1.TabIndex = 324
        Me.Label1.Text = "จำนวนสาเหตุที่ไม่สามารถนำเข้าได้ ผู้ป่วยนอก"
        '
        'lblOp
        '
        Me.lblOp.AutoSize = True
        Me.lblOp.BackColor = System.Drawing.Color.Transparent
        Me.lblOp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.lblOp.Location = New System.Drawing.Point(17, 26)
        Me.lblOp.Name = "lblOp"
        Me.lblOp.Size = New System.Drawing.Size(45, 13)
        Me.lblOp.TabIndex = 322
        Me.lblOp.Text = "Label1"
        '
        'dgvOpdPass
        '
        Me.dgvOpdPass.AllowUserToAddRows = False
        Me.dgvOpdPass.AllowUserToDeleteRows = False
        Me.dgvOpdPass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvOpdPass.BackgroundColor = System.Drawing.Color.White
        Me.dgvOpdPass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOpdPass.Location = New System.Drawing.Point(20, 45)
        Me.dgvOpdPass.Name = "dgvOpdPass"
        Me.dgvOpdPass.ReadOnly = True
        Me.dgvOpdPass.RowHeadersVisible = False
        Me.dgvOpdPass.Size = New System.Drawing.Size(300, 169)
        Me.dgvOpdPass.TabIndex = 320
        '
        'dgvOpdNotPass
        '
        Me.dgvOpdNotPass.AllowUserToAddRows = False
        Me.dgvOpdNotPass.AllowUserToDeleteRows = False
        Me.dgvOpdNotPass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvOpdNotPass.BackgroundColor = System.Drawing.Color.White
        Me.dgvOpdNotPass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOpdNotPass.Location = New System.Drawing.Point(20, 246)
        Me.dgvOpdNotPass.Name = "dgvOpdNotPass"
        Me.dgvOpdNotPass.ReadOnly = True
        Me.dgvOpdNotPass.RowHeadersVisible = False
        Me.dgvOpdNotPass.Size = New System.Drawing.Size(300, 150)
        Me.dgvOpdNotPass.TabIndex = 321
        '
        'frmPrevalidate12File
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(680, 457)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPrevalidate12File"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPrevalidate12File"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgvIpdPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvIpdNotPass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.dgvOpdPass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOpdNotPass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvIpdPass As System.Windows.Forms.DataGridView
    Friend WithEvents lblIp As System.Windows.Forms.Label
    Friend WithEvents btnImport12 As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents dgvIpdNotPass As System.Windows.Forms.DataGridView
    Friend WithEvents dgvOpdNotPass As System.Windows.Forms.DataGridView
    Friend WithEvents dgvOpdPass As System.Windows.Forms.DataGridView
    Friend WithEvents lblOp As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
