<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GovBox
    Inherits System.Windows.Forms.UserControl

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblGov = New System.Windows.Forms.Label()
        Me.txtGovcode = New System.Windows.Forms.TextBox()
        Me.cboGovname = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lblGov
        '
        Me.lblGov.AutoSize = True
        Me.lblGov.Location = New System.Drawing.Point(3, 6)
        Me.lblGov.Name = "lblGov"
        Me.lblGov.Size = New System.Drawing.Size(60, 16)
        Me.lblGov.TabIndex = 0
        Me.lblGov.Text = "ต้นสังกัด"
        '
        'txtGovcode
        '
        Me.txtGovcode.Location = New System.Drawing.Point(70, 3)
        Me.txtGovcode.Name = "txtGovcode"
        Me.txtGovcode.Size = New System.Drawing.Size(90, 22)
        Me.txtGovcode.TabIndex = 1
        '
        'cboGovname
        '
        Me.cboGovname.FormattingEnabled = True
        Me.cboGovname.Location = New System.Drawing.Point(163, 2)
        Me.cboGovname.Name = "cboGovname"
        Me.cboGovname.Size = New System.Drawing.Size(300, 24)
        Me.cboGovname.TabIndex = 2
        '
        'GovBox
        '
        Me.Controls.Add(Me.cboGovname)
        Me.Controls.Add(Me.txtGovcode)
        Me.Controls.Add(Me.lblGov)
        Me.Name = "GovBox"
        Me.Size = New System.Drawing.Size(470, 28)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblGov As System.Windows.Forms.Label
    Friend WithEvents txtGovcode As System.Windows.Forms.TextBox
    Friend WithEvents cboGovname As System.Windows.Forms.ComboBox

End Class
