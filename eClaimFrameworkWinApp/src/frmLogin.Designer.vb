<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdLogin = New System.Windows.Forms.Button()
        Me.txtUserName = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.txtPWD = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.cmdDBConfig = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(31, 257)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Password:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(29, 227)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Username:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.Location = New System.Drawing.Point(178, 279)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "     Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdLogin
        '
        Me.cmdLogin.Image = My.Resources.Resources.ok_btn
        Me.cmdLogin.Location = New System.Drawing.Point(97, 279)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(75, 25)
        Me.cmdLogin.TabIndex = 12
        Me.cmdLogin.Text = "     Login"
        Me.cmdLogin.UseVisualStyleBackColor = True
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtUserName.Location = New System.Drawing.Point(97, 223)
        Me.txtUserName.MaxLength = 16
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(156, 22)
        Me.txtUserName.TabIndex = 10
        Me.txtUserName.UseUpDownAsTab = True
        Me.txtUserName.value = CType(resources.GetObject("txtUserName.vaule"), Object)
        '
        'txtPWD
        '
        Me.txtPWD.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtPWD.Location = New System.Drawing.Point(97, 251)
        Me.txtPWD.MaxLength = 16
        Me.txtPWD.Name = "txtPWD"
        Me.txtPWD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPWD.Size = New System.Drawing.Size(156, 22)
        Me.txtPWD.TabIndex = 11
        Me.txtPWD.UseUpDownAsTab = True
        Me.txtPWD.value = CType(resources.GetObject("txtPWD.vaule"), Object)
        '
        'cmdDBConfig
        '
        Me.cmdDBConfig.Image = My.Resources.Resources.repair
        Me.cmdDBConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDBConfig.Location = New System.Drawing.Point(381, 327)
        Me.cmdDBConfig.Name = "cmdDBConfig"
        Me.cmdDBConfig.Size = New System.Drawing.Size(107, 25)
        Me.cmdDBConfig.TabIndex = 16
        Me.cmdDBConfig.Text = "       ตั้งค่าฐานข้อมูล"
        Me.cmdDBConfig.UseVisualStyleBackColor = True
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.frmLogin
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 400)
        Me.Controls.Add(Me.cmdDBConfig)
        Me.Controls.Add(Me.txtPWD)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdLogin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents txtUserName As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtPWD As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdDBConfig As System.Windows.Forms.Button
End Class
