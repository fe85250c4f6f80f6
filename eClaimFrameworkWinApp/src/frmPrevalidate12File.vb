' Shows the results of checking inpatient and outpatient data before import, with passing rows and
' grouped failure reasons in four grids, and lets the user accept or cancel. The caller passes in
' the connection, the totals and the four tables. Clicking a failure row opens a detail view. For
' rows with a query, the detail comes from running that query. Otherwise it comes from rows
' deleted from the matching passing table.
Imports System.Data.SqlClient
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports System.Data.OleDb

Public Class frmPrevalidate12File
    Dim con As OleDbConnection
    Public Property Connection() As OleDbConnection
        Get
            Return con
        End Get
        Set(ByVal value As OleDbConnection)
            con = value
        End Set
    End Property
    Public Sub New(ByRef con As OleDbConnection, ByVal countIp As Integer, ByRef dtIpPass As DataTable, ByRef dtIpNotPass As DataTable, countOp As Integer, ByRef dtOpPass As DataTable, ByRef dtOpNotPass As DataTable)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Connection = con
        dgvIpdPass.DataSource = dtIpPass
        dgvIpdNotPass.DataSource = dtIpNotPass
        dgvOpdPass.DataSource = dtOpPass
        dgvOpdNotPass.DataSource = dtOpNotPass
        ' A count of -1 blanks the label. Otherwise the label shows the total given and the
        ' passing grid's row count as the importable number.
        If countIp <> -1 Then lblIp.Text = "ข้อมูลผู้ป่วยใน " & countIp & " รายการ สามารถนำเข้าได้ " & dgvIpdPass.RowCount Else lblIp.Text = ""
        If countOp <> -1 Then lblOp.Text = "ข้อมูลผู้ป่วยนอก " & countOp & " รายการ สามารถนำเข้าได้ " & dgvOpdPass.RowCount Else lblOp.Text = ""
        ' The failure grids need at least three columns. Column 1 holds the row count and is
        ' styled blue and underlined so it looks clickable. Column 2 is hidden.
        dgvIpdNotPass.Columns(0).Width = 200
        dgvIpdNotPass.Columns(1).Width = 75
        dgvIpdNotPass.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvIpdNotPass.Columns(1).DefaultCellStyle.Font = New System.Drawing.Font(Control.DefaultFont.FontFamily, CSng(8.25), System.Drawing.FontStyle.Underline)
        dgvIpdNotPass.Columns(1).DefaultCellStyle.ForeColor = Color.Blue
        dgvIpdNotPass.Columns(2).Visible = False
        dgvOpdNotPass.Columns(0).Width = 200
        dgvOpdNotPass.Columns(1).Width = 75
        dgvOpdNotPass.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvOpdNotPass.Columns(1).DefaultCellStyle.Font = New System.Drawing.Font(Control.DefaultFont.FontFamily, CSng(8.25), System.Drawing.FontStyle.Underline)
        dgvOpdNotPass.Columns(1).DefaultCellStyle.ForeColor = Color.Blue
        dgvOpdNotPass.Columns(2).Visible = False
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal form, and the caller reads No as cancel and Yes as
    ''' import.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub btnImport12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport12.Click
        Me.DialogResult = DialogResult.Yes
    End Sub

    Private Sub dgvOpdNotPass_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvOpdNotPass.CellClick, dgvIpdNotPass.CellClick
        Try
            ' A click on the header row has index -1, and there is nothing to show for it.
            If e.RowIndex = -1 Then Return
            Dim dg As DataGridView = sender
            Dim sql As String = dg.Rows(e.RowIndex).Cells("sql").Value.ToString
            Dim n As Integer = clsFunction.CastInt(dg.Rows(e.RowIndex).Cells(1).Value)
            ' A reason with a zero count has no rows, so no view opens.
            If n = 0 Then Return

            Dim frm As New Framework.WinApp.frmDataView
            If sql = "" Then
                Dim dt As DataTable = dgvIpdPass.DataSource
                If dg Is dgvOpdNotPass Then dt = dgvOpdPass.DataSource
                ' Only rows marked Deleted are shown. These are rows taken out of the passing
                ' table that have not been committed with AcceptChanges.
                Dim dv As New DataView(dt, "", "", DataViewRowState.Deleted)
                frm.DataTable = dv.ToTable
            Else

                ' Fill opens the shared connection itself if it is closed.
                Dim dr As New OleDbDataAdapter(sql, Connection)
                Dim ds As New DataTable
                dr.Fill(ds)
                frm.DataTable = ds
            End If
            frm.DisplayText = String.Format("{0} จำนวน {1} รายการ", dg.Rows(e.RowIndex).Cells(0).Value.ToString, dg.Rows(e.RowIndex).Cells(1).Value.ToString)
            frm.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            frm.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub dgvOpdNotPass_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvOpdNotPass.MouseHover, dgvIpdNotPass.MouseHover
        CType(sender, Control).Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
End Class
