Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Public Class CustomEvent
    ''' <summary>
    ''' Lets backspace (code 8) through at once. Every other key is rejected by setting Handled
    ''' unless it matches the one-character allowed set: ASCII letters and digits, the range ก-๙,
    ''' dot, space and underscore.
    ''' </summary>
    Public Shared Sub txtAlphaNumeric_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim pattern As String = "[A-Za-z0-9ก-๙. _]"
        If Asc(e.KeyChar) = 8 Then Exit Sub
        'handle previously pasted characters that don't match the mask 
        If Asc(e.KeyChar) = 22 Then
            ' Ctrl+V arrives as code 22. The paste is blocked unless the entire clipboard text
            ' consists of allowed characters. With no text on the clipboard it falls through to
            ' the single-character test, which rejects code 22.
            If (Clipboard.ContainsText) Then

                If Not Regex.IsMatch(Clipboard.GetText(), "^" & pattern & "+\z") Then e.Handled = True
                Exit Sub
            End If
        End If
        'handle regular text entry events. 
        If Not Regex.IsMatch(e.KeyChar, pattern) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Blocks typing a single quote or a square bracket. Backspace and all other keys pass.
    ''' </summary>
    Public Shared Sub txtFilterSqlChar_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim pattern As String = "['\[\]]"
        If Asc(e.KeyChar) = 8 Then Exit Sub
        'handle regular text entry events. 
        If Regex.IsMatch(e.KeyChar, pattern) Then e.Handled = True
    End Sub

    Public Sub AddTextFilterSql(ByRef tb As Object)

    End Sub

    ''' <summary>
    ''' Complements the KeyPress filter, which cannot see pasted text. It wipes the whole box, not
    ''' just the offending characters, whenever a quote or bracket appears. The sender must be a
    ''' TextBox or DirectCast throws.
    ''' </summary>
    Public Shared Sub txtFilterSqlChar_TextChanged(sender As Object, e As EventArgs)
        Dim pattern As String = "['\[\]]"
        Dim CurTextBox As TextBox = DirectCast(sender, TextBox)
        If Regex.IsMatch(CurTextBox.Text, pattern) Then CurTextBox.Clear()
    End Sub

End Class
