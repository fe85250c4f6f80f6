''' <summary>
''' Shows a result text, handed in through the write-only result property, in a text box; the user
''' can save that text to a file chosen in a save dialog or close the form.
''' </summary>
Public Class frmHospDrugImportResult

    Public WriteOnly Property result() As String
        Set(ByVal value As String)
            Me.TextBox1.Text = value
        End Set
    End Property

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Me.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sw As System.IO.StreamWriter = System.IO.File.CreateText(Me.SaveFileDialog1.FileName)
            sw.Write(Me.TextBox1.Text)
            sw.Flush()
            sw.Close()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
