''' <summary>
''' Answers the message boxes and modal dialogs a screen opens while a test drives it: a timer on
''' the UI thread, ticking inside the modal loop, records each new modal form's text and closes it
''' (or hands it to OnDialog first).
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Private WithEvents timer As New Timer With {.Interval = 50}
    Private ReadOnly before As New List(Of Form)

    ''' <summary>Title and texts of every dialog seen, in order.</summary>
    Public ReadOnly Seen As New List(Of String)

    ''' <summary>Optional: acts on a dialog (fill it, click its buttons) before it is closed.</summary>
    Public OnDialog As Action(Of Form)

    Public Sub New()
        For Each f As Form In Application.OpenForms
            before.Add(f)
        Next
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If before.Contains(f) OrElse Not f.Modal OrElse Not f.Visible Then Continue For
            before.Add(f)
            Dim texts = AllText(f)
            ' Mono's message box paints its message itself: it is kept in a private field.
            For Each field In f.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                If field.FieldType Is GetType(String) AndAlso field.DeclaringType Is f.GetType() Then texts.Add(CStr(field.GetValue(f)))
            Next
            Seen.Add(f.Text & " | " & String.Join(" | ", texts))
            If OnDialog IsNot Nothing Then OnDialog(f)
            If Not f.IsDisposed AndAlso f.Visible Then f.Close()
        Next
    End Sub

    Private Shared Function AllText(ByVal c As Control) As List(Of String)
        Dim texts As New List(Of String)
        For Each child As Control In c.Controls
            If child.Text <> "" Then texts.Add(child.Text)
            texts.AddRange(AllText(child))
        Next
        Return texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub

End Class
