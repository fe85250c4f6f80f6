' Lists invoices from Lc_Business.listInvoice in a grid and opens a modal detail view for one of
' them. Double-clicking a row and pressing the display button with a row selected both send that
' row's "filename" cell to showInvoice, which hands it to frmReportInvoiceView, loads the data,
' and shows the view as a dialog.
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports _eClaim.Framework.Components
Imports eClaim.Framework.DataAccess
Imports eClaim.Framework.Common
Imports _eClaim.Framework.Business.ClsBusiness
Imports ICSharpCode.SharpZipLib

Public Class frmReport2

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub dgv1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv1.CellDoubleClick
        ' A header click gives a RowIndex of -1, which has no row to read, so it is ignored.
        If e.RowIndex < 0 Then Exit Sub

        showInvoice(dgv1.Rows(e.RowIndex).Cells("filename").Value)


    End Sub

    Private Sub cmdSearchData_Click(sender As Object, e As EventArgs) Handles cmdSearchData.Click
        Dim dt As DataTable = Lc_Business.listInvoice()
        dgv1.DataSource = dt
    End Sub

    Private Sub showInvoice(filename As String)
        ' Using disposes the dialog once ShowDialog returns.
        Using f As New frmReportInvoiceView
            f.filename = filename
            ' This must come after filename is set, because loadData queries by that value.
            f.loadData()

            f.ShowDialog()
        End Using

    End Sub

    Private Sub cmdDisplayData_Click(sender As Object, e As EventArgs) Handles cmdDisplayData.Click
        If dgv1.SelectedRows.Count = 0 Then Exit Sub
        showInvoice(dgv1.SelectedRows(0).Cells("filename").Value)
    End Sub
End Class
