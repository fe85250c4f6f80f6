<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirstLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFirstLogin))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdLogin = New System.Windows.Forms.Button()
        Me.MistxtUserNameAdd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MistxtPasswordAdd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.MistxtPasswordAgainAdd = New _eClaim.Framework.Components._eClaim_TextBox(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdDBConfig = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(54, 258)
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
        Me.Label1.Location = New System.Drawing.Point(52, 228)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Username:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.btn_cancel
        Me.cmdCancel.Location = New System.Drawing.Point(201, 314)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "     ยกเลิก"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdLogin
        '
        Me.cmdLogin.Image = My.Resources.Resources.ok_btn
        Me.cmdLogin.Location = New System.Drawing.Point(120, 314)
        Me.cmdLogin.Name = "cmdLogin"
        Me.cmdLogin.Size = New System.Drawing.Size(75, 25)
        Me.cmdLogin.TabIndex = 13
        Me.cmdLogin.Text = "    ตกลง"
        Me.cmdLogin.UseVisualStyleBackColor = True
        '
        'MistxtUserNameAdd
        '
        Me.MistxtUserNameAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtUserNameAdd.Location = New System.Drawing.Point(120, 225)
        Me.MistxtUserNameAdd.MaxLength = 16
        Me.MistxtUserNameAdd.Name = "MistxtUserNameAdd"
        Me.MistxtUserNameAdd.Size = New System.Drawing.Size(156, 22)
        Me.MistxtUserNameAdd.TabIndex = 10
        Me.MistxtUserNameAdd.UseUpDownAsTab = True
        Me.MistxtUserNameAdd.value = resources.GetObject("MistxtUserNameAdd.vaule")
        '
        'MistxtPasswordAdd
        '
        Me.MistxtPasswordAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtPasswordAdd.Location = New System.Drawing.Point(120, 253)
        Me.MistxtPasswordAdd.MaxLength = 16
        Me.MistxtPasswordAdd.Name = "MistxtPasswordAdd"
        Me.MistxtPasswordAdd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MistxtPasswordAdd.Size = New System.Drawing.Size(156, 22)
        Me.MistxtPasswordAdd.TabIndex = 11
        Me.MistxtPasswordAdd.UseUpDownAsTab = True
        Me.MistxtPasswordAdd.value = resources.GetObject("MistxtPasswordAdd.vaule")
        '
        'MistxtPasswordAgainAdd
        '
        Me.MistxtPasswordAgainAdd.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.MistxtPasswordAgainAdd.Location = New System.Drawing.Point(120, 281)
        Me.MistxtPasswordAgainAdd.MaxLength = 16
        Me.MistxtPasswordAgainAdd.Name = "MistxtPasswordAgainAdd"
        Me.MistxtPasswordAgainAdd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MistxtPasswordAgainAdd.Size = New System.Drawing.Size(156, 22)
        Me.MistxtPasswordAgainAdd.TabIndex = 12
        Me.MistxtPasswordAgainAdd.UseUpDownAsTab = True
        Me.MistxtPasswordAgainAdd.value = resources.GetObject("MistxtPasswordAgainAdd.vaule")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 286)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Confirm Password:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 197)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(230, 14)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "สร้าง User สำหรับการเข้าใช้งานครั้งแรก :"
        '
        'cmdDBConfig
        '
        Me.cmdDBConfig.Image = My.Resources.Resources.repair
        Me.cmdDBConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDBConfig.Location = New System.Drawing.Point(381, 329)
        Me.cmdDBConfig.Name = "cmdDBConfig"
        Me.cmdDBConfig.Size = New System.Drawing.Size(107, 25)
        Me.cmdDBConfig.TabIndex = 15
        Me.cmdDBConfig.Text = "       ตั้งค่าฐานข้อมูล"
        Me.cmdDBConfig.UseVisualStyleBackColor = True
        '
        'frmFirstLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.frmLogin
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(500, 400)
        Me.Controls.Add(Me.cmdDBConfig)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.MistxtPasswordAgainAdd)
        Me.Controls.Add(Me.MistxtPasswordAdd)
        Me.Controls.Add(Me.MistxtUserNameAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdLogin)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFirstLogin"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdLogin As System.Windows.Forms.Button
    Friend WithEvents MistxtUserNameAdd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MistxtPasswordAdd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents MistxtPasswordAgainAdd As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdDBConfig As System.Windows.Forms.Button
End Class
