' Lets the user pick a CA formula through three linked combo boxes (group, then protocol, then
' formula), search with them, and hand one result row back to the caller. Loading fills the group
' box. Choosing a group fills the protocol box, and choosing a protocol fills the formula box.
' Each list starts with a "select all" row whose code is empty. The search sends the three
' selected values, plus the caller-set checkdate and cyear fields, to FnCAFormula.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Components

''' <summary>
''' The form ends with Close, which ends ShowDialog and gives the opener back; selectRow is a
''' field, so the caller still reads it after ShowDialog returns.
''' </summary>
Public Class frmCASearch

    ''' <summary>
    ''' Set only by a row double-click or by btnSubmit; closing through cmdClose leaves it
    ''' unchanged.
    ''' </summary>
    Public selectRow As DataRow
    ''' <summary>
    ''' Nothing in this form assigns cyear or checkdate, so the caller must set them before showing
    ''' the form.
    ''' </summary>
    Public cyear As String
    Public checkdate As String

    Private Sub frmCASearch_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim dtCaGroup As DataTable = ClsBusiness.Lc_Business.FnCAGroup("")
        Dim row As DataRow = dtCaGroup.NewRow()
        row.Item("CAGNAME") = "----เลือกทั้งหมด----"
        row.Item("CAGCODE") = ""
        ' The placeholder at index 0 carries an empty code, so the handlers treat SelectedIndex 0
        ' as "no filter" and check for SelectedIndex > 0.
        dtCaGroup.Rows.InsertAt(row, 0)
        cboCaGroup.DataSource = dtCaGroup
        cboCaGroup.DisplayMember = "CAGNAME"
        cboCaGroup.ValueMember = "CAGCODE"
        cboCaGroup.SelectedIndex = 0
    End Sub

    Private Sub cboCaGroup_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCaGroup.SelectedIndexChanged
        ' Protocols are loaded only for a real group; index 0 (the placeholder) instead clears the
        ' protocol list.
        If Me.cboCaGroup.SelectedIndex > 0 Then
            Dim dtCaprotocol As DataTable = ClsBusiness.Lc_Business.FnCAProtocol(cboCaGroup.SelectedValue)
            Dim row As DataRow = dtCaprotocol.NewRow()
            row.Item("CAPNAME") = "----เลือกทั้งหมด----"
            row.Item("CAPCODE") = ""
            dtCaprotocol.Rows.InsertAt(row, 0)
            cboCaProtocol.DataSource = dtCaprotocol
            cboCaProtocol.DisplayMember = "CAPNAME"
            cboCaProtocol.ValueMember = "CAPCODE"
            cboCaProtocol.SelectedIndex = 0
        Else
            ' With no DataSource, SelectedValue becomes Nothing, and the search then passes
            ' Nothing for the protocol.
            cboCaProtocol.DataSource = Nothing
            cboCaProtocol.Text = "----เลือกทั้งหมด----"
        End If

    End Sub

    Private Sub btnCASearch_Click(sender As System.Object, e As System.EventArgs) Handles btnCASearch.Click
        ' Only the columns defined in the designer are shown.
        Me.dgvCAlist.AutoGenerateColumns = False
        Dim cadata As DataTable = ClsBusiness.Lc_Business.FnCAFormula(cboCaGroup.SelectedValue, cboCaProtocol.SelectedValue, cboCaFormula.SelectedValue, checkdate, cyear, "v")
        Me.dgvCAlist.DataSource = cadata
    End Sub

    Private Sub dgvCAlist_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCAlist.CellDoubleClick
        ' A RowIndex of -1 means the header row was clicked.
        If e.RowIndex < 0 Then Exit Sub
        Me.selectRow = TryCast(dgvCAlist.Rows(e.RowIndex).DataBoundItem, DataRowView).Row

        Me.Close()
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cboCaProtocol_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboCaProtocol.SelectedIndexChanged
        If cboCaProtocol.SelectedIndex > 0 Then
            Dim dtcaformula As DataTable = ClsBusiness.Lc_Business.ListCAFormula(cboCaGroup.SelectedValue, cboCaProtocol.SelectedValue, Me.checkdate)

            For Each dr As DataRow In dtcaformula.Rows
                ' Each display name is rewritten in place as "code name", while the value member
                ' stays the bare claim code.
                dr("CAFNAME") = String.Format("{0} {1}", dr("CAF_CLAIMCODE").ToString, dr("CAFNAME").ToString)
            Next
            Dim row As DataRow = dtcaformula.NewRow()
            row.Item("CAFNAME") = "----เลือกทั้งหมด----"
            row.Item("CAF_CLAIMCODE") = ""
            dtcaformula.Rows.InsertAt(row, 0)
            cboCaFormula.DataSource = dtcaformula
            cboCaFormula.DisplayMember = "CAFNAME"
            cboCaFormula.ValueMember = "CAF_CLAIMCODE"
            cboCaFormula.SelectedIndex = 0
        Else
            cboCaFormula.DataSource = Nothing
            cboCaFormula.Text = "----เลือกทั้งหมด----"
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        If dgvCAlist.RowCount > 0 Then
            ' Returns the bound row of the first selected grid row.
            Me.selectRow = TryCast(dgvCAlist.SelectedRows(0).DataBoundItem, DataRowView).Row
        End If
        Me.Close()
    End Sub
End Class
