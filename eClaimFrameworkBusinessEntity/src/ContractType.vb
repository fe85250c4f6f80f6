''' <summary>
''' Each call to getList builds a new two-column table of value and name strings holding five fixed
''' contract types coded "1" to "5"; the shared list field is not assigned by it.
''' </summary>
Public Class ContractType

    Public Shared list As DataTable

    Public Shared Function getList() As DataTable
        Dim rtn As New DataTable
        rtn.Columns.Add("value")
        rtn.Columns.Add("name")

        rtn.Rows.Add("1", "Main Contractor")
        rtn.Rows.Add("2", "Sub Contractor")
        rtn.Rows.Add("3", "Supra Contractor")
        rtn.Rows.Add("4", "Excellent")
        rtn.Rows.Add("5", "Super tertiary")

        Return rtn
    End Function
End Class
