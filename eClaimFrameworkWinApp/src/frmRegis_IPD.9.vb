' Loads imported charge rows into the in-patient registration form and handles the form's small
' input events. searchADP walks each row, branches on its TYPE, looks up catalog rates through
' Lc_Business, and splits each amount into a claimable part and a patient co-pay. It writes the
' results to the form's text boxes and to shared EclaimModule state: the Reg totals, the dtIcu and
' dtMedSup tables, and the instrument and other-service arrays. Totals are added to what those
' places already hold, so their state before the call shapes the result. The other handlers check
' dates, times and weight, mirror the patient name, rebind the leukemia protocol list and show or
' hide the validation window.
Option Strict Off
Option Explicit On

Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity

Partial Public Class frmRegis_IPD
    Inherits PatientForm

#Region "----โหลดข้อมูล----"

    ''' <summary>
    ''' Every row is charged from one shared set of variables, so each row resets its name, cost,
    ''' unit and co-pay first. Branches that skip a row use Continue For; Exit Select ends only the
    ''' current branch.
    ''' </summary>
    Sub searchADP(ByVal dt As DataTable)
        'Load From Search ADP'
        Dim lviADPtmp As New ListView
        Dim lviServiceOthTmp As New ListView
        Try
            Dim rowADP As DataRow

            Dim intCode, strName, strUnit, strCost, strTmltcode As String
            Dim intQty As Integer
            Dim intCost, intTotal, intRemainCopay As Decimal
            Dim intRateTotal As Decimal
            Dim strType As String
            Dim intRemainCopayPatient As Decimal
            ' Gives a sequence number to medical-supply rows only. It starts at 1 on each call and
            ' rises once per dtMedSup row added.
            Dim intseq As Int16 = 1
            Dim strserial_number As String
            For Each row As DataRow In dt.Rows
                ' An exception inside one row ends only that row and is shown with the row's code.
                ' Boxes and tables it already updated stay changed, and the loop goes on with the
                ' next row.
                Try
                    strName = "" : strCost = "" : strUnit = ""
                    intCode = row("code").ToString()
                    strTmltcode = row("tmltcode").ToString()
                    strType = row("TYPE").ToString()
                    ' A type 15 row is processed even with an empty code. Any other type with an
                    ' empty code is skipped.
                    If strType <> "15" Then
                        If String.IsNullOrEmpty(intCode) Then Continue For
                    End If

                    intQty = clsFunction.CastInt(row("QTY").ToString)
                    intCost = clsFunction.CastDec(row("RATE").ToString) 'ราคาเบิกได้
                    intRateTotal = clsFunction.CastDec(row("TOTPAY").ToString) 'จำนวนเงิน
                    ' When TOTPAY is zero, the amount is RATE × QTY, e.g. 150 × 2 = 300. The
                    ' amount is also kept as the patient amount used by the XXXX1, XXXX2, XXX19
                    ' and XXXXX5 codes below.
                    If intRateTotal = 0 Then
                        intRateTotal = intCost * intQty
                    End If
                    ' Saves the full row amount before any capping below. The XXXX1, XXXX2, XXX19
                    ' and XXXXX5 codes move all of it to the patient side.
                    intRemainCopayPatient = intRateTotal

                    intRemainCopay = 0 'ผู้ป่วยจ่าย

                    ' TYPE picks the cost category. A type not listed here does nothing beyond the
                    ' parsing above.
                    Select Case strType
                        Case "1" 'ค่ายา

                            '---กรณี อปกส---, ไม่ใช้สิทธิ์กัน Copy ข้อมูลยา
                            If cboMainInscl.Right_main = "S" Then
                                intCode = intCode.ToUpper
                                ' This assigns the box rather than adding to it, so the last
                                ' matching HC02 or HC14 row wins.
                                Select Case intCode
                                    Case "HC02"
                                        txtCost_HC02.Text = intRateTotal
                                    Case "HC14"
                                        txtCost_HC03.Text = intRateTotal
                                End Select
                            End If
                        ' Instrument rows are skipped in total-cost mode or when the amount is
                        ' zero. The catalog lookup uses the code, the main right and the discharge
                        ' date.
                        Case "2" 'Instrument
                            If rdTotalCost.Checked Then Continue For
                            If intRateTotal = 0 Then Continue For


                            Dim intYear As Integer = clsFunction.GetGYear(dateDsc.Value)
                            rowADP = ClsBusiness.Lc_Business.FnTableInstruments(intCode.Trim, cboMainInscl.Right_id, clsFunction.DateofStr(dateDsc.Text)).Tables(0).Rows(0)

                            If Not (rowADP Is Nothing) Then
                                intCode = rowADP("code").ToString()
                                strName = rowADP("name").ToString()
                                strCost = clsFunction.CastDec(rowADP("cost").ToString())
                                strUnit = rowADP("unit").ToString()
                                intTotal = strCost * intQty
                                ' The claim is capped at catalog cost × quantity and the excess
                                ' becomes co-pay. Example: cost 100, quantity 2 gives 200. A row
                                ' amount of 260 becomes 200 claimed and 60 co-pay. An amount of
                                ' 180 stays 180 with no co-pay.
                                If intRateTotal > intTotal Then
                                    intRemainCopay = intRateTotal - intTotal
                                    intRateTotal = intTotal
                                End If
                            Else
                                Continue For
                            End If
                            strserial_number = row("SERIALNO").ToString()
                            If rowADP("code").ToString = "XXXX2" Then
                                intRemainCopay = intRemainCopayPatient
                                intRateTotal = 0
                            End If
                            ' Column order is code, code and name, unit, unit cost, quantity,
                            ' catalog total, claimed, co-pay, blank, serial number, then blanks.
                            lviADPtmp.Items.Add(New ListViewItem(New String() {intCode, intCode & " " & strName, strUnit, strCost, intQty, intTotal, intRateTotal, intRemainCopay, "", strserial_number, "", "", "", "", "", "", "", ""}))

                            ' The boxes keep running sums across rows and across calls, since each
                            ' value is added to the box's current text.
                            txtCost_SEV02.Text = clsFunction.CastDec(txtCost_SEV02.Text) + intRateTotal
                            txtCost_SEV02U.Text = clsFunction.CastDec(txtCost_SEV02U.Text) + intRemainCopay

                        Case "3" 'Others
                            If rdTotalCost.Checked Then Continue For
                            If intRateTotal = 0 Then Continue For

                            intCode = intCode.ToUpper
                            ' Same capping as instruments, with the code upper-cased before the
                            ' lookup. The quantity-per-day column is added as the ninth field.
                            rowADP = ClsBusiness.Lc_Business.FnTableServiceOthers(intCode.Trim, cboMainInscl.Right_id, clsFunction.DateofStr(dateDsc.Text)).Tables(0).Rows(0)

                            strName = rowADP("name").ToString()
                            strCost = clsFunction.CastDec(rowADP("cost").ToString())
                            strUnit = rowADP("unit").ToString()
                            intTotal = strCost * intQty
                            If intRateTotal > intTotal Then
                                intRemainCopay = intRateTotal - intTotal
                                intRateTotal = intTotal
                            End If
                            If rowADP("code").ToString = "XXX19" Then
                                intRemainCopay = intRemainCopayPatient
                                intRateTotal = 0
                            End If
                            lviServiceOthTmp.Items.Add(New ListViewItem(New String() {intCode, intCode & " " & strName, strUnit, strCost, intQty, intTotal, intRateTotal, intRemainCopay, row("QTYDAY").ToString()}))

                            txtCost_SEV19.Text = clsFunction.CastDec(txtCost_SEV19.Text) + intRateTotal
                            txtCost_SEV19U.Text = clsFunction.CastDec(txtCost_SEV19U.Text) + intRemainCopay
                        Case "5" 'Medical Supplies
                            ' FindString matches the start of an item's text, ignoring case. If no
                            ' project starts with the code, the index becomes -1 and the selection
                            ' is cleared. A later type 15 row reads the project chosen here.
                            cboProjects.SelectedIndex = cboProjects.FindString(intCode.ToUpper)
                        Case "9" 'หมวดเคมีบำบัด SEV01

                            ' The order matters: setting the type fires
                            ' cboLeukemiaType_SelectedValueChanged, which rebinds the protocol
                            ' list. Only then can the protocol value be found.
                            If cboMainInscl.Right_id = "UCS" Then
                                cboLeukemiaType.SelectedValue = row("CAGCODE").ToString
                                cboLeukemiaProtocol.SelectedValue = intCode.ToUpper
                            End If

                        Case "10" 'การผ่าตัด

                            If intRateTotal = 0 Then Continue For

                            ' The date test compares strings character by character against the
                            ' returned date text.
                            If cboMainInscl.Right_id = "UCS" And clsFunction.DateofStr(dateDsc.Text) < "25630302" Then
                                Continue For
                            End If

                            ' The table is created lazily and is not cleared here, so rows from
                            ' earlier calls stay in it.
                            If EclaimModule.dtIcu Is Nothing Then
                                EclaimModule.dtIcu = New EclaimDS.M_INSTRUMENTDataTable
                            End If

                            rowADP = ClsBusiness.Lc_Business.FnTableIcus(intCode.Trim, cboMainInscl.Right_id, clsFunction.DateofStr(dateDsc.Text)).Tables(0).Rows(0)
                            If Not (rowADP Is Nothing) Then
                                strName = rowADP("name").ToString()
                                strUnit = rowADP("unit").ToString()
                                strCost = clsFunction.CastDec(rowADP("cost").ToString())
                                intTotal = strCost * intQty
                                System.Console.WriteLine(intCode)
                                System.Console.WriteLine(intQty)
                                System.Console.WriteLine(strCost)
                                System.Console.WriteLine(intTotal)
                                System.Console.WriteLine(intRateTotal)


                                ' A catalog cost of zero gives a total of zero, and then no cap
                                ' applies. Example: quantity 3 at cost 0 with an amount of 500
                                ' keeps 500 claimed.
                                If intRateTotal > intTotal And intTotal <> 0 Then
                                    intRemainCopay = intRateTotal - intTotal
                                    intRateTotal = intTotal
                                End If
                            End If
                            Dim rowIcu As EclaimDS.M_INSTRUMENTRow = EclaimModule.dtIcu.NewM_INSTRUMENTRow
                            rowIcu.CODE = intCode
                            rowIcu.NAME = strName
                            rowIcu.UNIT = strUnit
                            rowIcu.COST = strCost
                            rowIcu.QTY = intQty
                            rowIcu.RATECOST = intTotal
                            ' For XXXX1 the whole saved row amount is shown as co-pay and the
                            ' row's claimed field is set to zero.
                            If intCode = "XXXX1" Then
                                ' UCS แสดงในรายการที่ 2
                                rowIcu.TOTCOPAY = intRemainCopayPatient
                                rowIcu.TOTPAY1 = 0
                                intRemainCopay = intRemainCopayPatient
                            Else
                                rowIcu.TOTCOPAY = intRemainCopay
                                rowIcu.TOTPAY1 = intRateTotal
                            End If
                            EclaimModule.dtIcu.AddM_INSTRUMENTRow(rowIcu)

                            'add for cal reg
                            EclaimModule.Reg.SEV01 = clsFunction.CastDec(EclaimModule.Reg.SEV01) + intRateTotal
                            EclaimModule.Reg.SEV01U = clsFunction.CastDec(EclaimModule.Reg.SEV01U) + intRemainCopay
                            txtCost_SEV01.Text = EclaimModule.Reg.SEV01
                            txtCost_SEV01U.Text = EclaimModule.Reg.SEV01U
                        Case "11" 'อุปกรณ์ด้านการแพทย์ SEV05
                            If intRateTotal = 0 Then Continue For

                            ' Only main right "C" records medical supplies. Other rights leave the
                            ' branch with no row and no total change.
                            If cboMainInscl.Right_main <> "C" Then
                                Exit Select
                            End If

                            If EclaimModule.dtMedSup Is Nothing Then EclaimModule.dtMedSup = New EclaimDS.M_INSTRUMENTDataTable
                            intCode = intCode.ToUpper
                            Dim dtSup As DataTable = ClsBusiness.Lc_Business.FnTableMedSupplies(intCode, cboMainInscl.Right_id, clsFunction.DateofStr(dateDsc.Text))

                            If dtSup.Rows.Count > 0 Then
                                strName = dtSup.Rows(0)("name").ToString()
                                strUnit = dtSup.Rows(0)("unit").ToString()
                                strCost = clsFunction.CastDec(dtSup.Rows(0)("cost").ToString())
                                intTotal = strCost * intQty
                                ' A catalog row marked EDITABLE "Y" keeps the imported amount
                                ' uncapped and takes the co-pay straight from the row's TOTCOPAY.
                                ' Other rows use the cost × quantity cap.
                                If dtSup.Rows(0)("EDITABLE").ToString <> "Y" Then
                                    If intRateTotal > intTotal Then
                                        intRemainCopay = intRateTotal - intTotal
                                        intRateTotal = intTotal
                                    End If
                                Else
                                    intRemainCopay = clsFunction.CastDec(row("TOTCOPAY").ToString())
                                End If
                            Else
                                ' With no catalog match the row is still added, with an empty name
                                ' and unit and a catalog total of zero.
                                intTotal = 0
                            End If

                            Dim rowsup As EclaimDS.M_INSTRUMENTRow = EclaimModule.dtMedSup.NewM_INSTRUMENTRow
                            rowsup.CODE = intCode
                            rowsup.NAME = strName
                            rowsup.UNIT = strUnit
                            rowsup.COST = strCost
                            rowsup.QTY = intQty
                            rowsup.RATECOST = intTotal
                            If intCode = "XXXXX5" Then
                                ' UCS แสดงในรายการที่ 5
                                rowsup.TOTCOPAY = intRemainCopayPatient
                                rowsup.TOTPAY1 = 0
                                intRemainCopay = intRemainCopayPatient
                            Else
                                rowsup.TOTCOPAY = intRemainCopay
                                rowsup.TOTPAY1 = intRateTotal
                            End If

                            rowsup.USE_STATUS = row("USE_STATUS").ToString
                            rowsup.SEQ = intseq
                            EclaimModule.dtMedSup.AddM_INSTRUMENTRow(rowsup)

                            EclaimModule.Reg.SEV05 = clsFunction.CastDec(EclaimModule.Reg.SEV05) + intRateTotal
                            EclaimModule.Reg.SEV05U = clsFunction.CastDec(EclaimModule.Reg.SEV05U) + intRemainCopay
                            intseq += 1
                            txtCost_SEV05.Text = EclaimModule.Reg.SEV05
                            txtCost_SEV05U.Text = EclaimModule.Reg.SEV05U
                        Case "12" '11.1	รหัสสำหรับบันทึกค่าฟอกเลือดล้างไต SEV13

                            'Start Date ไม่น้อยกว่า (>=) 1 ต.ค. 2559
                            If cboMainInscl.Right_main = "C" And clsFunction.DateofStr(dateDsc.Text) >= "25591001" Then

                                ' Types 12 to 17 take the co-pay from the row's TOTCOPAY and pass
                                ' the work to LoadImportSev helpers. The boxes are then refreshed
                                ' from the Reg totals after each call.
                                intRemainCopay = clsFunction.CastDec(row("TOTCOPAY").ToString())
                                LoadImportSev13(intCode, intQty, intRateTotal, intRemainCopay, clsFunction.DateofStr(dateDsc.Text))
                                txtCost_SEV13.Text = EclaimModule.Reg.SEV13
                                txtCost_SEV13U.Text = EclaimModule.Reg.SEV13U
                            End If
                        Case "13" 'SEV15

                            'Start Date ไม่น้อยกว่า (>=) 1 ต.ค. 2559
                            If cboMainInscl.Right_main = "C" And clsFunction.DateofStr(dateDsc.Text) >= "25591001" Then

                                intRemainCopay = clsFunction.CastDec(row("TOTCOPAY").ToString())
                                LoadImportSev15(intCode, intQty, intRateTotal, intRemainCopay, clsFunction.DateofStr(dateDsc.Text))
                                txtCost_SEV15.Text = EclaimModule.Reg.SEV15
                                txtCost_SEV15U.Text = EclaimModule.Reg.SEV15U
                            End If
                        Case "14" 'Condition: Start Date ไม่น้อยกว่า (>=) 1 ต.ค. 2561(2561-10 - 01)
                            If cboMainInscl.Right_main = "C" And clsFunction.DateofStr(dateDsc.Text) >= "25611001" Then
                                intRemainCopay = clsFunction.CastDec(row("TOTCOPAY").ToString())
                                LoadImportSev6(intCode, intQty, intRateTotal, intRemainCopay, clsFunction.DateofStr(dateDsc.Text))
                                txtCost_SEV06.Text = EclaimModule.Reg.SEV06
                                txtCost_SEV06U.Text = EclaimModule.Reg.SEV06U
                            End If
                        Case "15" 'Condition: Start Date ไม่น้อยกว่า (>=) 1 ต.ค. 2561(2561-10 - 01)
                            If clsFunction.DateofStr(dateDsc.Text) >= "25611001" Then
                                ' The project code is the text before the first space of the
                                ' selected project. It depends on rows handled before this one,
                                ' such as a type 5 row.
                                Dim vProject As String = cboProjects.Text.Split(" ")(0)
                                intRemainCopay = clsFunction.CastDec(row("TOTCOPAY").ToString())
                                LoadImportSev7(intCode, strTmltcode, intQty, intRateTotal, intRemainCopay, clsFunction.DateofStr(dateDsc.Text), vProject)
                                txtCost_SEV07.Text = EclaimModule.Reg.SEV07
                                txtCost_SEV07U.Text = EclaimModule.Reg.SEV07U
                            End If
                        Case "16" 'Condition: Start Date ไม่น้อยกว่า (>=) 1 ต.ค. 2563(2563-10 - 01)
                            '8	หัตถการ	จำแนกตามการแพทย์แผนไทย
                            If cboMainInscl.Right_main = "C" And clsFunction.DateofStr(dateDsc.Text) >= "25631001" Then
                                intRemainCopay = clsFunction.CastDec(row("TOTCOPAY").ToString())
                                LoadImportSev8(intCode, intQty, intRateTotal, intRemainCopay, clsFunction.DateofStr(dateDsc.Text))

                                txtCost_SEV08.Text = EclaimModule.Reg.SEV08
                                txtCost_SEV08U.Text = EclaimModule.Reg.SEV08U
                            End If
                        Case "17" '9	อัลตร้าซาวด์
                            ' Unlike the other delegated types, ultrasound rows have no right or
                            ' date condition.
                            intRemainCopay = clsFunction.CastDec(row("TOTCOPAY").ToString())
                            LoadImportSev12(intCode, intQty, intRateTotal, intRemainCopay, clsFunction.DateofStr(dateDsc.Text))

                            txtCost_SEV12.Text = EclaimModule.Reg.SEV12
                            txtCost_SEV12U.Text = EclaimModule.Reg.SEV12U
                    End Select
                Catch ex As Exception
                    ' The message names the row's code so the failing row can be found.
                    MessageBox.Show(intCode & " : " & ex.Message)
                End Try
            Next
            'ADD 20200326
            If lviADPtmp.Items.Count <> 0 Then
                ' ReDim replaces the module array with one sized to the new items. When nothing
                ' was collected, the earlier array is left as it was.
                ReDim EclaimModule.lviInstrument(lviADPtmp.Items.Count - 1)
                lviADPtmp.Items.CopyTo(EclaimModule.lviInstrument, 0)
            End If
            If lviServiceOthTmp.Items.Count <> 0 Then
                ReDim EclaimModule.lviServiceOth(lviServiceOthTmp.Items.Count - 1)
                lviServiceOthTmp.Items.CopyTo(EclaimModule.lviServiceOth, 0)
            End If
            'End Add 20200326

        Catch ex As Exception
            ' An error outside any single row ends the whole load before the arrays are published.
            ' Totals and table rows added so far remain.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Sub CalendarControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateICD10.ValueChanged,
        dateAdmit.ValueChanged, DateAEdate.ValueChanged, DateICDCM.ValueChanged, dateDsc.ValueChanged,
        dateBirth.ValueChanged
        Dim tx As Janus.Windows.CalendarCombo.CalendarCombo

        ' Only the date pickers listed in Handles raise this event, so the cast holds.
        tx = CType(sender, Janus.Windows.CalendarCombo.CalendarCombo)
        If tx.IsNullDate = True Then
            Exit Sub
        End If

        ' The year is read from characters 7 to 10 of the text. For example "01/10/2019" gives
        ' 2019, which is below 2400, so the user is asked for a Buddhist-era year and focus
        ' returns to the picker.
        If clsFunction.CastInt(tx.Text.Substring(6, 4)) < 2400 Then
            MessageBox.Show("กรุณากรอกค่าปีเป็น พ.ศ.", "ตรวจสอบ")
            sender.focus()
        End If
    End Sub

    Sub TimeControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeAdmit.LostFocus,
        txtAEtime.Leave, txtTimeDsc.LostFocus, txtTimeICD10.LostFocus, txtTimeICDCM.LostFocus,
        txtAeNoticeTime.LostFocus

        ' sender is late-bound, which Option Strict Off allows. Any control in the Handles list
        ' works if it has text, focus and SelectAll. The text is normalised by FillZero before
        ' IsValidTime checks it.
        sender.text = clsFunction.FillZero(sender.text)
        If Not clsFunction.IsValidTime(sender.text) Then
            ' An invalid time keeps focus in the box and selects all of its text, so the user can
            ' retype it.
            sender.focus()
            sender.Selectall()
        End If
    End Sub

    Private Sub cboDISCHS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDISCHS.SelectedIndexChanged
        ' Changing the discharge status empties the discharge-type list, so no earlier entries
        ' stay on offer.
        Me.cboDISCHT.Items.Clear()
    End Sub

    Private Sub txtKgm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKgm.Leave
        Try
            ' A non-whole weight is reformatted to three decimals, e.g. "2.5" becomes "2.500".
            ' CInt then rounds the value: 3500 becomes "3.500", while 299.4 rounds to 299 and
            ' stays.
            If Math.Ceiling(CDbl(sender.text)) <> CDbl(sender.text) Then sender.text = (CDbl(sender.text)).ToString("0.000")
            If CInt(sender.text) >= 300 Then sender.text = (CDbl(sender.text) / 1000).ToString("0.000")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkEmptyControlDate(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles dateAdmit.KeyDown, dateDsc.KeyDown
        ' Pressing Enter on an empty date shows a warning that uses the control's Tag as the field
        ' name and keeps focus on it.
        If e.KeyCode = Keys.Enter Then
            If sender.text = "" Then
                MessageBox.Show("กรุณากรอก " & sender.tag & " ก่อน", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                sender.focus()
            End If
        End If
    End Sub

    Private Sub cmdDisplayValidationResult_Click(sender As Object, e As EventArgs) Handles cmdDisplayValidationResult.Click
        ' The button toggles the window. Show(Me) makes this form its owner, and the window opens
        ' at the panel's corner offset by 170 and 37 pixels in screen coordinates.
        If frmValidateResult.Visible Then
            frmValidateResult.Hide()
        Else
            frmValidateResult.Location = PointToScreen(New Point(Me.PanelIPD.Left + 170, Me.PanelIPD.Top + 37))
            frmValidateResult.Show(Me)
        End If
    End Sub
    Private Sub LoadValidateResult(eclaim_no As String, Optional tran_id As String = "")
        ' The button appears only when loadResult returns True for this claim and optional
        ' transaction.
        cmdDisplayValidationResult.Visible = frmValidateResult.loadResult(eclaim_no, tran_id)
    End Sub

    ''' <summary>
    ''' แสดงชื่อ - นามสกุล ด้านบน A 20160211
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtFname_TextChanged(sender As Object, e As EventArgs) Handles txtFname.TextChanged
        Me.lblFirstName.Text = Me.txtFname.Text
    End Sub

    Private Sub txtLname_TextChanged(sender As Object, e As EventArgs) Handles txtLname.TextChanged
        ' Mirrors the last name into the header label, as the first-name handler does.
        Me.lblLastName.Text = Me.txtLname.Text
    End Sub

    Private Sub cboLeukemiaType_SelectedValueChanged(sender As Object, e As EventArgs) _
    Handles cboLeukemiaType.SelectedValueChanged
        ' A non-empty leukemia type loads its protocols. Setting DisplayMember and ValueMember
        ' before DataSource makes the protocol code both the shown text and the value. An empty
        ' type unbinds the list.
        If cboLeukemiaType.SelectedValue <> "" Then
            Dim dt As DataTable
            dt = ClsBusiness.Lc_Business.LkTableLProtocol(True, cboLeukemiaType.SelectedValue)
            cboLeukemiaProtocol.DisplayMember = "PROTOCOLCODE"
            cboLeukemiaProtocol.ValueMember = "PROTOCOLCODE"
            cboLeukemiaProtocol.DataSource = dt
        Else
            cboLeukemiaProtocol.DataSource = Nothing
        End If
    End Sub

    Private Sub btnReCalculate_Click(sender As Object, e As EventArgs) Handles btnReCalculate.Click
        ' Reruns the form's totals when the user asks.
        ReCalculate()
    End Sub

#End Region

End Class
