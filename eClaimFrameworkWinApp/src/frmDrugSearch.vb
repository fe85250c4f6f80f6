''' <summary>
''' Lets the user search the drug catalog and pick one drug, and hands the picked catalog row back
''' through selectRow. On load, a dosage-form list is filled, with a catch-all first entry. A search
''' builds a SQL filter from the name, strength and dosage-form inputs and binds the results to the
''' grid. A double-click or Button1 stores the selected row and hides the form, so the caller reads
''' selectRow afterwards.
''' </summary>
Public Class frmDrugSearch
    Public selectRow As DataRow
    Private Sub frmDrugSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListDosageForm()
    End Sub

    Private Sub btnDrugSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrugSearch.Click
        dgvDruglist.AutoGenerateColumns = False
        Dim Dosagefrom As String = cboDosegefm.SelectedValue
        ' The catch-all entry becomes an empty string, so the dosage-form pattern becomes '%%' and
        ' matches any form.
        If Dosagefrom = "ทั้งหมด" Then
            Dosagefrom = ""
        End If

        Dim dt As DataTable
        ' Single quotes are doubled to keep input inside the SQL literals. The name matches trade
        ' or generic name by prefix, while strength and dosage form match anywhere.
        dt = _eClaim.Framework.Business.ClsBusiness.Lc_Business.FnDrugCatalog(" and (tradename like '" & Replace(tbxDrugName.Text, "'", "''") & "%' Or genericname like '" & Replace(tbxDrugName.Text, "'", "''") & "%') and strength like '%" & Replace(tbxStrength.Text, "'", "''") & "%'  and dosageform like '%" & Replace(Dosagefrom, "'", "''") & "%' ")
        dgvDruglist.DataSource = dt
    End Sub

    Private Sub dgvDruglist_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDruglist.CellDoubleClick
        rowSelected()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Hiding rather than closing keeps the instance alive, so selectRow can still be read.
        Me.Hide()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        rowSelected()
    End Sub
    Private Sub rowSelected()
        Dim tmpdt As DataTable = dgvDruglist.DataSource
        ' With no selected row, selectRow keeps its previous value and the form stays open.
        If dgvDruglist.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        ' DataBoundItem is a DataRowView, and the late-bound .Row gives its underlying DataRow.
        selectRow = dgvDruglist.SelectedRows(0).DataBoundItem.Row
        Me.Hide()
    End Sub

    Private Sub ListDosageForm()
        Dim ds As DataSet = _eClaim.Framework.Business.ClsBusiness.Lc_Business.LkTableDosageform()
        If ds.Tables("Table1").Rows.Count = 0 Then

        Else
            Dim dr As DataRow = ds.Tables(0).NewRow
            dr("dosageform") = "ทั้งหมด"
            ' Inserting at index 0 makes the catch-all entry the default selection.
            ds.Tables(0).Rows.InsertAt(dr, 0)
            With cboDosegefm
                ' DropDownList blocks typed text, so SelectedValue is always one of the listed
                ' forms.
                .DropDownStyle = ComboBoxStyle.DropDownList
                .ValueMember = "dosageform"
                .DisplayMember = "dosageform"
                .DataSource = ds.Tables("Table1")
            End With
        End If
    End Sub
End Class
