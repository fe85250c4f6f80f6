' Maintains a doctor lookup table through a Windows form, with a list view showing each doctor's
' code, name and specialty and text boxes feeding saves. Load sets the database type and adds the
' columns before LoadData fills the list. Delete and double-click read cells by SubItems index in
' that column order. Save inserts or updates by code and then reloads the list.
Imports System.Windows.Forms
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.DataAccess

Public Class frmDocter

    Private Sub frmDocter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Set first so every later data call uses the shared database type.
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            lsvDocter.Columns.Add("DocCode", "รหัสแพทย์", 150)
            lsvDocter.Columns.Add("DocName", "ชื่อ - นามสกุล", 150)
            lsvDocter.Columns.Add("Specialist", "สาขา", 150)

            Call LoadData()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub LoadData()
        Try
            ' Clears and rebuilds the list from the first returned table, so repeated reloads add
            ' no duplicates.
            Dim dstemp As DataSet = ClsBusiness.Lc_Business.LkTableDocter()
            lsvDocter.Items.Clear()
            For Each dr As DataRow In dstemp.Tables(0).Rows
                Dim lvdata As New System.Windows.Forms.ListViewItem(New String() {dr.Item("DOCCODE").ToString, dr.Item("DOCNAME").ToString, dr.Item("SPECIALIST").ToString})
                lsvDocter.Items.Add(lvdata)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If lsvDocter.SelectedItems.Count = 0 Then
                MsgBox("กรุณาเลือกข้อมูลที่ต้องการลบจากตารางก่อน")
                Exit Sub
            End If
            Dim item As ListViewItem
            item = lsvDocter.SelectedItems(0)
            ' The stored row is deleted before the list item, so if the delete throws, the row
            ' stays visible.
            clsBusinessEntity.Lc_BusinessEntity.Del_L_DOCTER(item.SubItems(0).Text)
            lsvDocter.Items.Remove(item)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If txtDocCode.Text = "" Then
            Exit Sub
        End If
        ' The row count converts to Boolean: 0 rows gives False and inserts, while any nonzero
        ' count, such as 2, gives True and updates.
        Dim Fag As Boolean = ClsBusiness.Lc_Business.FntableDocter(txtDocCode.Text, False).Tables(0).Rows.Count
        If Fag = False Then
            clsBusinessEntity.Lc_BusinessEntity.Inst_L_DOCTER(txtDocCode.Text, txtDocName.Text, txtSpecialist.Text)
        Else
            clsBusinessEntity.Lc_BusinessEntity.Update_L_DOCTER(txtDocCode.Text, txtDocName.Text, txtSpecialist.Text)
        End If
        LoadData()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub lsvDocter_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvDocter.DoubleClick
        If lsvDocter.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim item As ListViewItem
        item = lsvDocter.SelectedItems(0)
        ' With the code box filled here, a following Save takes the update path for this doctor.
        txtDocCode.Text = item.SubItems(0).Text
        txtDocName.Text = item.SubItems(1).Text
        txtSpecialist.Text = item.SubItems(2).Text
    End Sub
End Class
