''' <summary>
''' Counts upward from a starting value (default 0): next adds one and returns the new count, so
''' New(5) then next gives 6, while value only reads it.
''' </summary>
Public Class Sequence
    Private n As Integer = 0
    Private increment As Integer = 1
    Public Sub New(Optional ByVal i As Integer = 0)
        n = i
    End Sub
    Public Function [next]() As Integer
        n += increment
        Return n
    End Function
    Public Function value() As Integer
        Return n
    End Function
End Class
