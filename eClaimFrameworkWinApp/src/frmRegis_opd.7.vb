' Manages the CA item rows held in dtHC_CA for an outpatient form. There are two kinds of row:
' drug-style items typed into the CA boxes, and radio items picked from a code search grid, and
' both are keyed by CA_BREAST_NAME. Every add, delete and edit changes dtHC_CA and then calls
' CalCaCost, so the totals follow the table. Editing works in two clicks on the button: the first
' copies a row into the inputs and locks the key, and the second deletes the row, re-adds it
' through the add routine and puts the old values back if validation rejects the input. Typing in
' the radio code box runs a live lookup, and keyboard, mouse and leave events all finish in
' SelectRadio.
Imports System.Data.OleDb
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components

Partial Public Class frmRegis_OPD
    Inherits PatientForm

#Region "ca"
    ''' <summary>
    ''' Validates the CA inputs, rejects a name already in dtHC_CA, then builds one row from the
    ''' form fields, recalculates costs and clears the entry boxes. The checks compare exact text,
    ''' so only "0" counts as an unset quantity and only "0.00" as an unset price. btnCaEdit_Click
    ''' also uses this routine to save an edit, and it treats a missing row afterwards as a rejected
    ''' add.
    ''' </summary>
    Private Sub AddCa()
        If txtCAFNAME.Text = "" Then
            MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCaFormula.Focus()
            Exit Sub
        End If

        If txtCaQty.Text = "0" Then
            MessageBox.Show("ยังไม่ได้ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCaQty.Focus()
            Exit Sub
        End If
        If txtCaRateCost.Text = "0.00" Then
            MessageBox.Show("ยังไม่ได้ระบุราคาต่อหน่วย", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCaRateCost.Focus()
            Exit Sub
        End If

        ' Single quotes are doubled so that a name containing one still forms a valid Select
        ' filter.
        If dtHC_CA.Select("ca_breast_name = '" & txtCaFormula.Text.Replace("'", "''") & "'").Length > 0 Then
            MessageBox.Show("คุณเลือกรายการซ้ำ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim dr As EclaimDS.M_HC_CABREASTRow = dtHC_CA.NewM_HC_CABREASTRow
            dr.CA_BREAST_NAME = txtCaFormula.Text
            ' Chooses between two pricing modes. When quantity is read-only or the group is
            ' "NonPr", the rate box holds the unit price and COST is quantity times rate, e.g. 2 x
            ' 150.00 gives "300.00". Otherwise COST keeps the rate box text, RATE_CABREAST takes
            ' the pay rate, and CATOTPAY is quantity times pay rate, e.g. 3 x 1200 gives
            ' "3,600.00".
            If txtCaQty.ReadOnly Or txtCaGroup.Text = "NonPr" Then
                dr.RATE_CABREAST = txtCaRateCost.Text
                dr.COST = (CastDbl(txtCaQty.Text) * CastDbl(txtCaRateCost.Text)).ToString("#,##0.00")
            Else
                dr.RATE_CABREAST = txtCACost.Text
                dr.COST = txtCaRateCost.Text
                dr.CATOTPAY = (CastDbl(txtCaQty.Text) * CastDbl(txtCACost.Text)).ToString("#,##0.00")
            End If

            dr.UNIT_CABREAST = txtCaQty.Text
            dr.CAFNAME = txtCAFNAME.Text
            dr.CAGCODE = txtCaGroup.Text
            dr.CAGNAME = txtCagName.Text
            dr.CAPCODE = txtCaProtocol.Text
            dr.CAPNAME = txtCapName.Text
            dr.PAYRATE = txtCACost.Text
            dr.UNITNAME = txtCA_Unit.Text
            dr.Dose = cboCaDose.Text
            dr.CA_TYPE = ca_type
            ' TOTDOSE and STRENGTH must hold "value_unit", for example "500_mg" gives "500" and
            ' "mg". Text without an underscore gives an empty unit.
            dr.TOTDOSE = txtTOTDOSE.Text.Split("_"c)(0)
            dr.TOTDOSE_UNIT = (txtTOTDOSE.Text & "_").Split("_"c)(1)
            dr.STRENGTH = txtSTRENGTH.Text.Split("_"c)(0)
            dr.STRENGTH_UNIT = (txtSTRENGTH.Text & "_").Split("_"c)(1)
            ' The row is added before CalCaCost runs, so the recalculated totals include it. The
            ' group, protocol and unit boxes are not cleared, which lets several items of one
            ' protocol be entered in a row.
            dtHC_CA.AddM_HC_CABREASTRow(dr)
            CalCaCost()
            txtCaFormula.Text = ""
            txtCaQty.Text = ""
            txtCACost.Text = ""
            txtCaRateCost.Text = ""
            txtTOTDOSE.Text = ""
            txtSTRENGTH.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Deletes every row whose name matches the first selected grid row. The name acts as the key,
    ''' and AddCa refuses duplicates, so this is normally a single row.
    ''' </summary>
    Private Sub btnCaDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaDel.Click
        If dgvCAlist.SelectedRows.Count = 0 Then Exit Sub

        Dim drs() As DataRow = dtHC_CA.Select("CA_BREAST_NAME = '" & Convert.ToString(dgvCAlist.SelectedRows(0).Cells("CA_BREAST_NAME").Value).Replace("'", "''") & "'")
        For Each dr As DataRow In drs
            DelCa(dr)
        Next
    End Sub

    ''' <summary>
    ''' Deleting the row and then calling AcceptChanges removes it from dtHC_CA at once, so later
    ''' Select calls no longer find it. AcceptChanges also commits every other pending change in the
    ''' table. CalCaCost then recomputes the totals without the row.
    ''' </summary>
    Private Sub DelCa(ByVal dr As DataRow)
        dr.Delete()
        dtHC_CA.AcceptChanges()
        CalCaCost()
    End Sub


    ''' <summary>
    ''' Queries radio items using txtCARCode.Text and the admit date converted by DateofStr.
    ''' </summary>
    Private Sub SearchRadio(ByVal val As String)
        Try
            Dim _datetmp As String
            _datetmp = DateofStr(dateAdmit.Text)
            Dim dtt1 As DataTable = Nothing
            dtt1 = New DataTable
            dtt1 = Lc_Business.FnCARadio(txtCARCode.Text, _datetmp)
            ' When rows come back, the grid is bound, the first four columns are sized and columns
            ' 4 to 7 are hidden; those hidden columns still supply car_unit, car_rate and
            ' car_claimcode to SelectRadio. An empty result unbinds and hides the grid.
            If dtt1.Rows.Count <> 0 Then
                dgvRadioSearch.Visible = True
                With dgvRadioSearch
                    .DataSource = dtt1
                    .Columns(0).Width = 100
                    .Columns(1).Width = 300
                    .Columns(2).Width = 50
                    .Columns(3).Width = 50
                    .Columns(4).Visible = False
                    .Columns(5).Visible = False
                    .Columns(6).Visible = False
                    .Columns(7).Visible = False

                End With
            Else
                dgvRadioSearch.DataSource = Nothing
                dgvRadioSearch.Visible = False
            End If
            dtt1.Dispose()
        Catch ex As Exception
            MsgBox(ExceptionHelper(ex))
        End Try
    End Sub

    ''' <summary>
    ''' Copies the picked row into the inputs and hides the grid. The name is read first and written
    ''' last, because setting txtCARCode fires TextChanged, which clears the name and searches
    ''' again. Hiding comes last because that search can make the grid visible. txtRadCost is reset
    ''' to "0.00", so AddRadio refuses the item until a unit price is entered.
    ''' </summary>
    Private Sub SelectRadio(ByVal row As Integer)
        Dim car_name As String = dgvRadioSearch.Rows(row).Cells("car_name").Value.ToString
        txtCar_Unit.Text = dgvRadioSearch.Rows(row).Cells("car_unit").Value.ToString
        txtCar_Cost.Text = dgvRadioSearch.Rows(row).Cells("car_rate").Value.ToString
        txtRadCost.Text = "0.00"
        txtCARCode.Text = dgvRadioSearch.Rows(row).Cells("car_claimcode").Value.ToString
        txtCARName.Text = car_name
        dgvRadioSearch.Hide()
    End Sub

    ''' <summary>
    ''' Any edit of the code clears the chosen name, so an item must be picked again after typing.
    ''' Empty text, or text that IsValidSqlParam rejects, hides the grid instead of running a query.
    ''' </summary>
    Private Sub txtCARCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCARCode.TextChanged
        Try
            txtCARName.Text = ""

            If txtCARCode.Text = "" Or Not IsValidSqlParam(txtCARCode.Text) Then
                dgvRadioSearch.DataSource = Nothing
                dgvRadioSearch.Visible = False
                Exit Sub
            End If
            SearchRadio(txtCARCode.Text)
        Catch ex As Exception
            MsgBox(ExceptionHelper(ex))
        End Try
    End Sub

    ''' <summary>
    ''' Enter takes the grid's current row, or clears the code when the grid has no rows. Down moves
    ''' focus into the grid, first running a search when the box is empty.
    ''' </summary>
    Private Sub txtCARCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCARCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If dgvRadioSearch.Rows.Count = 0 Then
                    txtCARCode.Text = ""
                    Exit Sub
                End If
                Dim idx As Integer = dgvRadioSearch.CurrentRow.Index
                SelectRadio(idx)
            ElseIf e.KeyCode = Keys.Down Then
                If txtCARCode.Text = "" Then
                    SearchRadio("")
                End If
                dgvRadioSearch.Focus()
            End If
        Catch ex As Exception
            MsgBox(ExceptionHelper(ex))
        End Try
    End Sub

    Private Sub btnRadAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadAdd.Click
        AddRadio()
    End Sub

    ''' <summary>
    ''' Adds a radio item. It needs a chosen CA group, a name set by SelectRadio, and an amount and
    ''' unit price that are not left at their unset text. The row gets CA_TYPE "r", "-" for the
    ''' protocol fields, and COST equal to amount times unit price, e.g. 4 x 250 gives "1,000.00".
    ''' </summary>
    Private Sub AddRadio()
        If cboCaGroup.SelectedIndex = -1 Then
            MessageBox.Show("กรุณาเลือกชนิด CA", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtCARCode.Focus()
            Exit Sub
        End If

        If txtCARName.Text = "" Then
            MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cboCaGroup.Focus()
            Exit Sub
        End If
        If txtRadAmount.Text = "0" Then
            MessageBox.Show("ยังไม่ได้ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtRadAmount.Focus()
            Exit Sub
        End If
        If txtRadCost.Text = "0.00" Then
            MessageBox.Show("ยังไม่ได้ระบุราคาต่อหน่วย", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtRadCost.Focus()
            Exit Sub
        End If
        ' The radio code is stored in CA_BREAST_NAME, so CA items and radio items share one
        ' duplicate check.
        If dtHC_CA.Select("ca_breast_name = '" & txtCARCode.Text & "'").Length > 0 Then
            MessageBox.Show("คุณเลือกรายการซ้ำ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)


            Exit Sub
        Else
            Dim dr As EclaimDS.M_HC_CABREASTRow = dtHC_CA.NewM_HC_CABREASTRow
            dr.CA_BREAST_NAME = txtCARCode.Text
            dr.CAFNAME = txtCARName.Text
            dr.RATE_CABREAST = txtRadCost.Text
            dr.PAYRATE = txtCar_Cost.Text
            dr.UNIT_CABREAST = txtRadAmount.Text
            dr.UNITNAME = txtCar_Unit.Text
            dr.COST = (CastDbl(txtRadAmount.Text) * CastDbl(txtRadCost.Text)).ToString("#,##0.00")
            dr.CAPCODE = "-"
            dr.CAPNAME = "-"
            dr.CAGNAME = cboCaGroup.Text
            dr.CAGCODE = CStr(cboCaGroup.SelectedValue)
            dr.CA_TYPE = "r"

            dtHC_CA.AddM_HC_CABREASTRow(dr)
            CalCaCost()

            ' After an add, the amount returns to 1 and the price to "0.00", ready for the next
            ' item.
            txtCARCode.Text = ""
            txtRadAmount.Text = "1"
            txtRadCost.Text = "0.00"

            ' When txtCost_SUMSALLorf is non-zero, the code reads OPREFER_MODE using the AE index,
            ' admit date and right; Rows(0) throws if CheckTableDEMAND returns no rows. If the
            ' mode is "S", or the project code (the text before the first space) is found, each
            ' service line named as a special diagnosis and priced other than "0" is set to
            ' "0.00", and then reCalculate refreshes the totals.
            If txtCost_SUMSALLorf.Text <> "0.00" Then
                Dim DateAdmit_tmp As String = DateofStr(dateAdmit.Text)
                Dim dtOprefer As DataTable = Lc_Business.CheckTableDEMAND(CStr(cboAE.SelectedIndex), DateAdmit_tmp, cboMainInscl.Right_id)
                Dim dtprojectcode As DataTable = Lc_Business.chkProjectcode_oprefer(cboProjects.Text.Split(" "c)(0))
                Dim OPREFER_MODE As Object = dtOprefer.Rows(0).Item("OPREFER_MODE").ToString()
                If Not lviServiceDetail Is Nothing Then
                    If OPREFER_MODE = "S" Or dtprojectcode.Rows.Count <> 0 Then
                        For Each item As ListViewItem In lviServiceDetail
                            Dim serviceName_tmp As String = item.SubItems(0).Text
                            Dim servicePrice_tmp As String = item.SubItems(5).Text
                            Dim dtdiagspecial_tmp As DataTable = Lc_Business.chkSpecialDiag(serviceName_tmp)
                            If dtdiagspecial_tmp.Rows.Count <> 0 And servicePrice_tmp <> "0" Then
                                item.SubItems(5).Text = "0.00"
                            End If
                        Next
                        reCalculate()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Radio rows are found through the colRadioCode cell, since AddRadio stored the code in
    ''' CA_BREAST_NAME.
    ''' </summary>
    Private Sub btnRadDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadDel.Click
        If dgvRadioList.SelectedRows.Count = 0 Then Exit Sub

        Dim drs() As DataRow = dtHC_CA.Select("CA_BREAST_NAME = '" & dgvRadioList.SelectedRows(0).Cells("colRadioCode").Value & "'")
        For Each dr As DataRow In drs
            DelCa(dr)
        Next

    End Sub

    ''' <summary>
    ''' Enter or Tab in the grid selects its current row; an empty grid is hidden instead.
    ''' </summary>
    Private Sub dgvRadioSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvRadioSearch.KeyDown
        If dgvRadioSearch.Rows.Count = 0 Then
            dgvRadioSearch.Visible = False
            Exit Sub
        End If
        Dim idx As Integer = dgvRadioSearch.CurrentRow.Index
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            SelectRadio(idx)
        End If
    End Sub

    ''' <summary>
    ''' If focus leaves the code box for somewhere other than the grid while the grid is still
    ''' shown, the highlighted match is accepted.
    ''' </summary>
    Private Sub txtCARCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCARCode.Leave
        If Not dgvRadioSearch.Focused Then
            If dgvRadioSearch.Visible Then
                SelectRadio(dgvRadioSearch.CurrentRow.Index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicks on the header give RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub dgvRadioSearch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRadioSearch.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        SelectRadio(e.RowIndex)
    End Sub

    ''' <summary>
    ''' The button caption also serves as the mode flag, so both comparisons must match the caption
    ''' text exactly, leading spaces included. The first click loads the selected row and disables
    ''' add, delete, search and the name box, so the key cannot change while editing.
    ''' </summary>
    Private Sub btnCaEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaEdit.Click
        If btnCaEdit.Text = "      แก้ไข" Then
            If dgvCAlist.SelectedRows.Count > 0 Then

                Dim dr As EclaimDS.M_HC_CABREASTRow = dtHC_CA.Select("ca_breast_name = '" & Convert.ToString(dgvCAlist.SelectedRows(0).Cells("ca_breast_name").Value).Replace("'", "''") & "'")(0)
                txtCaFormula.Text = dr.CA_BREAST_NAME
                txtCAFNAME.Text = dr.CAFNAME
                txtCaProtocol.Text = dr.CAPCODE
                txtCapName.Text = dr.CAPNAME
                txtCaGroup.Text = dr.CAGCODE
                txtCagName.Text = dr.CAGNAME
                txtCA_Unit.Text = dr.UNITNAME
                ca_type = dr.CA_TYPE
                ' A row with no strength fills the rate box from RATE_CABREAST. A row with a
                ' strength fills it from COST, the field where AddCa kept the rate box text in its
                ' second pricing mode.
                If dr.STRENGTH = "0" Or dr.STRENGTH = "" Then
                    txtCaRateCost.Text = dr.RATE_CABREAST
                    txtCACost.Text = dr.PAYRATE
                Else
                    txtCaRateCost.Text = dr.COST
                    txtCACost.Text = dr.PAYRATE
                End If
                SearchDose()

                txtCaQty.Text = dr.UNIT_CABREAST

                dgvCaSearch.Hide()
                btnCaEdit.Text = "      บันทึก"
                btnCaAdd.Enabled = False
                btnCaDel.Enabled = False
                btnCASearch.Enabled = False
                txtCaFormula.Enabled = False
            End If
        ElseIf btnCaEdit.Text = "      บันทึก" Then
            Dim dr As EclaimDS.M_HC_CABREASTRow = dtHC_CA.Select("ca_breast_name = '" & txtCaFormula.Text.Replace("'", "''") & "'")(0)
            Dim caName As String = txtCaFormula.Text
            ' ItemArray is copied before DelCa, because afterwards the row is detached and its
            ' values can no longer be read.
            Dim oldValues() As Object = dr.ItemArray
            DelCa(dr)
            AddCa()
            ' If AddCa refused the input, no row with the name exists, so the old values are added
            ' back and the totals recalculated. The form stays in edit mode so the user can
            ' correct the input.
            If dtHC_CA.Select("ca_breast_name = '" & caName.Replace("'", "''") & "'").Length = 0 Then
                dtHC_CA.Rows.Add(oldValues)
                CalCaCost()
                Exit Sub
            End If
            txtCaFormula.Enabled = True
            btnCaAdd.Enabled = True
            btnCaDel.Enabled = True
            btnCASearch.Enabled = True
            btnCaEdit.Text = "      แก้ไข"
        End If
    End Sub

    ''' <summary>
    ''' Same two-click edit for radio rows. The combo is set by finding the group name for the row's
    ''' CAGCODE in its own DataTable; if there is no match, the current selection stays.
    ''' </summary>
    Private Sub btnRadEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadEdit.Click
        If btnRadEdit.Text = "      แก้ไข" Then
            If dgvRadioList.SelectedRows.Count > 0 Then

                Dim dr As EclaimDS.M_HC_CABREASTRow = dtHC_CA.Select("ca_breast_name = '" & dgvRadioList.SelectedRows(0).Cells("colRadioCode").Value & "'")(0)
                Dim dtPro As DataTable = CType(cboCaGroup.DataSource, DataTable)
                Dim dtr() As DataRow = dtPro.Select("CAGCODE = '" & dr.CAGCODE & "'")
                If dtr.Length <> 0 Then
                    cboCaGroup.SelectedIndex = cboCaGroup.FindString(dtr(0).Item("cagname").ToString)
                End If
                txtCARCode.Text = dr.CA_BREAST_NAME
                txtCARName.Text = dr.CAFNAME
                txtRadAmount.Text = dr.UNIT_CABREAST
                txtRadCost.Text = dr.RATE_CABREAST
                txtCar_Unit.Text = dr.UNITNAME
                txtCar_Cost.Text = dr.PAYRATE

                dgvRadioSearch.Hide()
                txtCARCode.Enabled = False
                btnRadEdit.Text = "      บันทึก"
                btnRadAdd.Enabled = False
                btnRadDel.Enabled = False
            End If
        ElseIf btnRadEdit.Text = "      บันทึก" Then
            ' Saving follows the same pattern as CA: keep the old values, delete the row and
            ' re-add it through AddRadio, then restore the old values if no row with the code
            ' exists afterwards.
            Dim dr As EclaimDS.M_HC_CABREASTRow = dtHC_CA.Select("ca_breast_name = '" & txtCARCode.Text & "'")(0)
            Dim radCode As String = txtCARCode.Text
            Dim oldValues() As Object = dr.ItemArray
            DelCa(dr)
            AddRadio()
            If dtHC_CA.Select("ca_breast_name = '" & radCode & "'").Length = 0 Then
                dtHC_CA.Rows.Add(oldValues)
                CalCaCost()
                Exit Sub
            End If

            txtCARCode.Enabled = True
            btnRadEdit.Text = "      แก้ไข"
            btnRadAdd.Enabled = True
            btnRadDel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The first character of the selected item gives the PPP kind. The detail list is loaded for
    ''' that kind, the admit date and a sex code of "1" or "2" taken from txtSex. Kind 3 enables
    ''' only the child birth date. Kind 4 enables the ANC count, age, DateGnant and status radios
    ''' and clears the child date. Kinds above 4 disable and clear all of these, and kinds below 3
    ''' leave them unchanged. Any exception, such as a non-numeric first character or an empty
    ''' detail table at Rows(0), ends the handler silently.
    ''' </summary>
    Private Sub cboPPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPPP.TextChanged
        Try
            Dim ds2 As DataSet = Nothing
            Dim drs As DataRow
            Dim dateAdmit_tmp As String = DateofStr(dateAdmit.Text)
            Dim sex As String
            Dim pppID As Integer

            pppID = CInt(Mid(cboPPP.SelectedItem.ToString, 1, 1))
            If txtSex.Text = "ชาย" Then sex = "1" Else sex = "2"
            If Mid(cboPPP.SelectedItem.ToString, 1, 1) = "" Then
                cboPPPDetail.Items.Clear()
            End If
            ds2 = New DataSet
            ds2 = Lc_Business.FnTableIPPCOM(Mid(cboPPP.SelectedItem.ToString, 1, 1), dateAdmit_tmp, sex)
            cboPPPDetail.ValueMember = "code"
            cboPPPDetail.DisplayMember = "name"
            cboPPPDetail.DataSource = ds2.Tables(0)

            drs = ds2.Tables(0).Rows(0)
            If Mid(cboPPP.SelectedItem.ToString, 1, 1) = "3" Then
                txt_numANC.Enabled = False : txt_ageANC.Enabled = False
                DateGnant.Enabled = False : DateChildDob.Enabled = True
                rdStatus1.Enabled = False : rdStatus2.Enabled = False
                DateGnant.Text = "" : txt_numANC.Text = "" : txt_ageANC.Text = ""
            ElseIf Mid(cboPPP.SelectedItem.ToString, 1, 1) = "4" Then
                txt_numANC.Enabled = True : txt_ageANC.Enabled = True
                DateGnant.Enabled = True : DateChildDob.Enabled = False
                rdStatus1.Enabled = True : rdStatus2.Enabled = True
                DateChildDob.Text = ""
            ElseIf pppID > 4 Then
                txt_numANC.Enabled = False : txt_ageANC.Enabled = False
                DateGnant.Enabled = False : DateChildDob.Enabled = False
                rdStatus1.Enabled = False : rdStatus2.Enabled = False
                DateChildDob.Text = "" : DateGnant.Text = ""
                txt_numANC.Text = "" : txt_ageANC.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Resets the PPP inputs to empty. Setting SelectedIndex to 0 needs cboPPPDetail to hold at
    ''' least one item; otherwise it throws.
    ''' </summary>
    Private Sub ClearPPForm()
        cboPPPDetail.SelectedIndex = 0
        txt_ageANC.Text = "" : txt_numANC.Text = ""
        DateChildDob.IsNullDate = True
        DateGnant.IsNullDate = True
        txtcheckstatus.Text = ""
        rdStatus1.Checked = False
        rdStatus2.Checked = False
    End Sub

#End Region

End Class
