' Extension helpers that fill command parameters from matching XML child elements, sum a DataTable
' column over filtered rows, and escape values for DataTable filter expressions.
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports System.Data.Common

Public Module ExtensionMethod
    Private filterspecialchars As String = "['\*%]"
    <Extension()>
    Public Sub MapParamWithXElement(ByRef comm As DbCommand, xe As XElement)
        For Each item As DbParameter In comm.Parameters
            ' Drops the parameter prefix and uppercases the rest, so "@name" looks up element
            ' NAME.
            Dim s = item.ParameterName.Remove(0, 1).ToUpper
            ' Missing or empty elements become DBNull.
            If xe.Element(s) Is Nothing OrElse xe.Element(s).IsEmpty Then
                'set default para
                item.Value = DBNull.Value
            Else
                item.Value = xe.Element(s).Value
            End If
        Next
    End Sub
    <Extension()>
    Public Function Sum(ByRef dt As DataTable, colname As String, Optional filterExpression As String = "") As Decimal
        ' An empty filter selects every row.
        Return dt.Select(filterExpression).Sum(Function(it) clsFunction.CastDec(it.Item(colname).ToString))
    End Function
    <Extension()>
    Public Function EscapeFilterValue(ByRef s As String)
        If Regex.IsMatch(s, filterspecialchars) Then
            ' Brackets wildcards and doubles quotes, so "a*'b" becomes "a[*]''b".
            Return s.Replace("*", "[*]").Replace("%", "[%]").Replace("'", "''")
        Else
            Return s
        End If
    End Function
End Module
