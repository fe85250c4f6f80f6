' Adds and removes M_PPCOM entries on the OPD registration form and keeps the form's cost totals
' in step with them. addPPList checks the group selected in cboPPP and the item selected in
' cboPPPDetail, and rejects items already in dtPPCom. It then builds a row whose extra fields
' depend on the group's first character, looks up the item's cost through MapPPCOM_checkCOST, and
' adds that cost to txtCost_PP and to the total of whichever service-cost panel is enabled.
' cmdDel_PPP_Click looks up a cost for the code at the start of pp_head, subtracts it from the
' same totals without going below zero, and then removes the selected grid row.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Components
Imports clsQueries
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Web

Partial Public Class frmRegis_OPD
    Inherits PatientForm


    Private Sub addPPList()
        Dim pp_total As DataSet = Nothing
        Dim nrow As Global._eClaim.Framework.BusinessEntity.EclaimDS.M_PPCOMRow
        Dim ppp_INT As Integer

        ' The group's first character is converted to an Integer, so a group text that does not
        ' start with a digit throws here. This line runs before the Try, so this method's handler
        ' does not catch that error.
        ppp_INT = Mid(cboPPP.SelectedItem.ToString, 1, 1)


        ' Each failed check below shows a message, moves focus to the control at fault and exits
        ' before dtPPCom or any total is touched.
        If cboPPPDetail.Text = "" Or cboPPPDetail.SelectedIndex = -1 Then
            MessageBox.Show("กรุณาเลือกรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboPPPDetail.Focus()
            Exit Sub
        End If

        ' Group 3 needs DateChildDob. Sending F4 opens the date picker's dropdown, so the user can
        ' pick a date straight away.
        If (DateChildDob.IsNullDate) And Mid(cboPPP.SelectedItem.ToString, 1, 1) = "3" Then
            MessageBox.Show("กรุณาระบุวันที่เริ่มเยี่ยมบ้าน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DateChildDob.Focus()
            DateChildDob.Select()
            SendKeys.Send("{F4}")
            Exit Sub
        End If

        If (DateGnant.IsNullDate) And Mid(cboPPP.SelectedItem.ToString, 1, 1) = "4" Then
            MessageBox.Show("กรุณาระบุวันที่หมดประจำเดือนครั้งสุดท้าย", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DateGnant.Focus()
            DateGnant.Select()
            SendKeys.Send("{F4}")
            Exit Sub
        End If

        ' ITEMNAME is stored as the code, a space, then the item text, so a prefix match on the
        ' selected code finds an earlier entry for the same item. For example, an existing "30008
        ' ..." row gives pp_count = 1 when 30008 is selected again.
        Dim pp_query As EnumerableRowCollection(Of Global._eClaim.Framework.BusinessEntity.EclaimDS.M_PPCOMRow) = _
            From row In dtPPCom _
            Where row.ITEMNAME.StartsWith(CStr(cboPPPDetail.SelectedValue)) _
            Select row
        Dim pp_count As Integer = pp_query.Count

        ' This counts existing rows in the selected group. Only group 6 uses it, which limits that
        ' group to a single entry.
        Dim pp_query1 As EnumerableRowCollection(Of Global._eClaim.Framework.BusinessEntity.EclaimDS.M_PPCOMRow) = _
            From row In dtPPCom _
            Where row.GR_ITEMNAME.StartsWith(cboPPP.SelectedItem.ToString) _
            Select row
        Dim pp_count1 As Integer = pp_query1.Count

        If Mid(cboPPP.SelectedItem.ToString, 1, 1) = "6" Then
            If pp_count1 > 0 Then
                MessageBox.Show("คุณเลือกกลุ่มรายการ CCS ซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        If pp_count > 0 Then
            MessageBox.Show("คุณเลือกรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboPPPDetail.Focus()
            Exit Sub
        End If

        ' In group 4, detail codes 30008, 30009 and 30010 skip this check and the two after it.
        ' Every other group 4 item needs a non-zero txt_numANC, a non-zero txt_ageANC and one of
        ' rdStatus1 or rdStatus2 checked.
        If (txt_numANC.Text = "0" Or txt_numANC.Text.Trim = "") And Mid(cboPPP.SelectedItem.ToString, 1, 1) = "4" Then
            If cboPPPDetail.SelectedValue = "30008" Or cboPPPDetail.SelectedValue = "30009" Or cboPPPDetail.SelectedValue = "30010" Then
            Else
                MessageBox.Show("กรุณาระบุจำนวนครรภ์ที่", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_numANC.Focus()
                Exit Sub
            End If
        End If
        If (txt_ageANC.Text = "0" Or txt_ageANC.Text.Trim = "") And Mid(cboPPP.SelectedItem.ToString, 1, 1) = "4" Then
            If cboPPPDetail.SelectedValue = "30008" Or cboPPPDetail.SelectedValue = "30009" Or cboPPPDetail.SelectedValue = "30010" Then
            Else
                MessageBox.Show("กรุณาระบุจำนวนอายุครรภ์", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_ageANC.Focus()
                Exit Sub
            End If
        End If
        If Not rdStatus1.Checked And Not rdStatus2.Checked And Mid(cboPPP.SelectedItem.ToString, 1, 1) = "4" Then
            If cboPPPDetail.SelectedValue = "30008" Or cboPPPDetail.SelectedValue = "30009" Or cboPPPDetail.SelectedValue = "30010" Then
            Else
                MessageBox.Show("กรุณาตรวจสอบผลตรวจ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txt_ageANC.Focus()
                Exit Sub
            End If
        End If

        ' The dates are compared as strings, so the future-date checks rely on DateofStr producing
        ' text whose order matches date order. Each check runs only when the other date field
        ' gives an empty string.
        Dim GnantIsNullDate As String = clsFunction.DateofStr(DateGnant.Text)
        Dim ChildDobIsNullDate As String = clsFunction.DateofStr(DateChildDob.Text)
        Dim strCurrentDate As String = clsFunction.DateofStr(Lc_DateSave)

        If GnantIsNullDate = "" Then
            If ChildDobIsNullDate > strCurrentDate Then
                MessageBox.Show("กรุณาตรวจสอบวันที่เนื่องจากวันที่ มีค่ามากกว่าวันที่ปัจจุบัน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        If ChildDobIsNullDate = "" Then
            If GnantIsNullDate > strCurrentDate Then
                MessageBox.Show("กรุณาตรวจสอบวันที่เนื่องจากวันที่ มีค่ามากกว่าวันที่ปัจจุบัน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If


        ' Group 4 and group 3 fill CHILD_DOB, UNIT, COST and CHECKSTATUS from their own inputs,
        ' and groups above 4 use the admit date with single-space placeholders. Groups 1 and 2
        ' leave these fields unset.
        Try
            nrow = dtPPCom.NewM_PPCOMRow
            nrow.GR_ITEMNAME = cboPPP.SelectedItem.ToString
            nrow.ITEMNAME = cboPPPDetail.SelectedValue & " " & cboPPPDetail.Text

            If Mid(cboPPP.SelectedItem.ToString, 1, 1) = "4" Then

                ' For the three exempt codes only the date is kept, and the count, age and result
                ' fields are stored as single spaces.
                If cboPPPDetail.SelectedValue = "30008" Or cboPPPDetail.SelectedValue = "30009" Or cboPPPDetail.SelectedValue = "30010" Then
                    nrow.CHILD_DOB = DateGnant.Value
                    nrow.UNIT = " "
                    nrow.COST = " "
                    nrow.CHECKSTATUS = " "

                Else
                    If rdStatus1.Checked Then
                        nrow.CHECKSTATUS = "1"
                    ElseIf rdStatus2.Checked Then
                        nrow.CHECKSTATUS = "2"
                    End If
                    nrow.CHILD_DOB = DateGnant.Value
                    nrow.UNIT = txt_numANC.Text
                    nrow.COST = txt_ageANC.Text

                End If
            End If

            If Mid(cboPPP.SelectedItem.ToString, 1, 1) = "3" Then
                nrow.CHILD_DOB = DateChildDob.Value
                nrow.UNIT = " "
                nrow.COST = " "
                nrow.CHECKSTATUS = " "
            End If


            ' ppp_INT comes from the group's first digit, so this branch covers group 5 and every
            ' higher group.
            If ppp_INT > 4 Then
                nrow.CHILD_DOB = dateAdmit.Text
                nrow.UNIT = " "
                nrow.COST = " "
                nrow.CHECKSTATUS = " "
            End If

            Dim dtSTraDate As String = clsFunction.DateofStr(dateAdmit.Text)
            Dim strRightmain As String = cboMainInscl.Right_id

            Dim _Gender As String
            ' txtSex is matched against one fixed text to give gender code "1". Any other value,
            ' including an empty box, gives "2".
            If (txtSex.Text = "ชาย") Then
                _Gender = "1"
            Else
                _Gender = "2"
            End If

            ' The lookup is keyed on the detail code, admit date, gender code and main right id.
            ' Only row 0's COST is read, so an empty result throws into the Catch and the row is
            ' never added.
            pp_total = clsBusiness.Lc_Business.MapPPCOM_checkCOST(cboPPPDetail.SelectedValue, dtSTraDate, _Gender, strRightmain)

            ' PanelServiceCost takes precedence when both panels are enabled. For example, if
            ' txtCost_PP shows 100.00 and COST is 50, txtCost_PP becomes 150. If neither panel is
            ' enabled, TOTPAY stays unset and no total changes.
            If PanelServiceCost.Enabled Then
                txtCost_PP.Text = clsFunction.CastDec(txtCost_PP.Text) + clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST"))
                txtCost_SEV18.Text = clsFunction.CastDec(txtCost_SEV18.Text) + clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST"))
                nrow.TOTPAY = clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST"))

            ElseIf PanelServiceCostorf.Enabled Then
                txtCost_PP.Text = clsFunction.CastDec(txtCost_PP.Text) + clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST"))
                txtCost_SEV18orf.Text = clsFunction.CastDec(txtCost_SEV18orf.Text) + clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST"))
                nrow.TOTPAY = clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST"))
            End If


            ' The row is added only after every check and cost update has succeeded. ClearPPForm
            ' then resets the entry controls for the next item.
            dtPPCom.AddM_PPCOMRow(nrow)
            ClearPPForm()

        Catch ex As Exception
            MessageBox.Show(clsFunction.ExceptionHelper(ex))
        End Try

    End Sub

    Private Sub cmdAdd_PPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd_PPP.Click
        addPPList()

    End Sub

    Private Sub cmdDel_PPP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel_PPP.Click

        Try

            ' With no grid row selected, nothing is looked up or changed.
            If dgvPPCom.SelectedRows.Count = 0 Then
                Return
            End If

            ' get selected item
            Dim itemToDelete = dgvPPCom.SelectedRows.Item(0)


            Dim pp_total As DataSet = Nothing


            Dim dtSTraDate As String = clsFunction.DateofStr(dateAdmit.Text)


            Dim strRightmain As String = cboMainInscl.Right_id


            Dim _Gender As String
            If (txtSex.Text = "ชาย") Then
                _Gender = "1"
            Else
                _Gender = "2"

            End If

            ' The cost comes from the first space-separated token of pp_head, so pp_head must
            ' already hold the code of the entry being removed. Every branch below empties
            ' pp_head.
            Dim myarr As Array
            myarr = Split(pp_head, " ")

            pp_total = clsBusiness.Lc_Business.MapPPCOM_checkCOST(myarr(0), dtSTraDate, _Gender, strRightmain)

            ' txtCost_SEV18 is reduced only when cboAE is neither of the two refer options and the
            ' cost is non-zero. The subtraction stops at zero: a total of 30 with a cost of 50
            ' becomes "0.00".
            If cboAE.SelectedItem.ToString <> "OP Refer ข้ามจังหวัด" And cboAE.SelectedItem.ToString <> "OP Refer ในจังหวัด" Then
                If Not (Convert.ToDouble(clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST"))) = "0") Then
                    If clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST")) <= clsFunction.CastDec(txtCost_SEV18.Text) Then
                        txtCost_SEV18.Text = (clsFunction.CastDec(txtCost_SEV18.Text) - clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST")))
                    Else
                        txtCost_SEV18.Text = "0.00"
                    End If

                    pp_head = ""
                Else
                    pp_head = ""
                End If
            Else
                pp_head = ""
            End If

            ' The PP total and the alternate service-cost total are reduced in the same way the add
            ' increased them, floored at zero.
            If PanelServiceCost.Enabled Or PanelServiceCostorf.Enabled Then
                If clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST")) <= clsFunction.CastDec(txtCost_PP.Text) Then
                    txtCost_PP.Text = (clsFunction.CastDec(txtCost_PP.Text) - clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST")))
                Else
                    txtCost_PP.Text = "0.00"
                End If
            End If
            ' txtCost_SEV18orf is reduced only when the orf panel alone is enabled, which mirrors
            ' the ElseIf branch that added to it.
            If Not PanelServiceCost.Enabled And PanelServiceCostorf.Enabled Then
                If clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST")) <= clsFunction.CastDec(txtCost_SEV18orf.Text) Then
                    txtCost_SEV18orf.Text = (clsFunction.CastDec(txtCost_SEV18orf.Text) - clsFunction.CastDec(pp_total.Tables(0).Rows(0).Item("COST")))
                Else
                    txtCost_SEV18orf.Text = "0.00"
                End If
            End If

            ' delete from datagridview
            dgvPPCom.Rows.Remove(itemToDelete)

            ' delete from internal datatable
            dtPPCom.AcceptChanges()

        Catch ex As Exception
            MessageBox.Show(clsFunction.ExceptionHelper(ex))
        End Try
    End Sub


    ''' <summary>
    ''' Pressing Enter in the group box moves straight to the detail box and opens its list, so the
    ''' user can pick an item without the mouse.
    ''' </summary>
    Private Sub cboPPP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboPPPDetail.Focus()
            cboPPPDetail.DroppedDown = True
        End If
    End Sub

    Private Sub txtCost_SEV01_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost_SEV01.EnabledChanged

    End Sub
End Class
