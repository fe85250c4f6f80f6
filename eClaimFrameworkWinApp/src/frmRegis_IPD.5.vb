' Part of the inpatient registration form: it checks admission, discharge and diagnosis dates and
' times, gets a length of stay from a modal dialog, keeps the accident and emergency options
' exclusive, moves focus on Enter, and keeps the service-charge totals current. Charges are
' entered either per category or as one overall total. Switching between these modes clears the
' other mode's data after the user confirms. Sub-dialogs do not return values directly: the form
' writes inputs into shared objects (EclaimModule.Reg, ClsVariableShare) before ShowDialog and
' reads them back after it closes. Many handlers swallow every exception, so a failure leaves the
' fields as they were.
Imports System.Data
Imports System.Data.SqlClient
Imports _eClaim.Framework
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.DataAccess
Imports System.Windows.Forms
Imports _eClaim.Framework.Common

Partial Public Class frmRegis_IPD
    Inherits PatientForm

    ''' <summary>
    ''' Checks the discharge date against the admission date and today, reporting only the first
    ''' problem found. It shows a message and leaves focus where it is. It does nothing when either
    ''' date is empty.
    ''' </summary>
    Private Sub validate_DateDsc()
        If dateDsc.IsNullDate Or dateAdmit.IsNullDate Then Exit Sub

        ' The ElseIf chain sets the priority. A discharge before admission is reported first, then
        ' a future discharge. Times are compared only when both dates fall on the same day and
        ' that day is not in the future.
        If dateDsc.Value < dateAdmit.Value Then
            MessageBox.Show("คุณป้อนข้อมูลวันที่จำหน่าย ก่อนวันที่เข้ารับบริการ กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        ElseIf dateDsc.Value > Today Then
            If dateDsc.Value > Today Then
                MessageBox.Show("คุณป้อนข้อมูลวันที่จำหน่าย หลังวันที่ปัจจุบัน กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            ElseIf dateDsc.Value = Today Then

            End If

        ElseIf dateDsc.Value = dateAdmit.Value Then
            ' "  :" is the text of an empty time box. Times are compared only when both boxes hold
            ' a value.
            If Not txtTimeAdmit.Text = "  :" And Not txtTimeDsc.Text = "  :" Then
                ' Removing the colon turns "08:30" into 830 and "14:05" into 1405. The two values
                ' can then be compared as numbers in hhmm form.
                Dim itimeAdmit As Integer = CType(Replace(txtTimeAdmit.Text, ":", ""), Integer)
                Dim sTimeDsc As String = CType(Replace(txtTimeDsc.Text, ":", ""), Integer)

                If sTimeDsc < itimeAdmit Then
                    MessageBox.Show("คุณป้อนข้อมูลเวลาที่จำหน่าย ก่อนเวลาเข้ารับบริการ กรุณาแก้ไขข้อมูล", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same-day time check, like the one in validate_DateDsc. On failure it also selects the
    ''' discharge time and puts focus back on it. It does not look at whether either date is empty.
    ''' </summary>
    Private Sub validate_TimeDsc()
        If dateDsc.Value = dateAdmit.Value Then 'ถ้าเวลาเข้ารับบริการ และ เวลาออกจาจกโรงพยาบาล
            If Not txtTimeAdmit.Text = "  :" And Not txtTimeDsc.Text = "  :" Then
                Dim itimeAdmit As Integer = CType(Replace(txtTimeAdmit.Text, ":", ""), Integer)
                Dim sTimeDsc As String = CType(Replace(txtTimeDsc.Text, ":", ""), Integer)

                If sTimeDsc < itimeAdmit Then
                    MessageBox.Show("คุณป้อนข้อมูลเวลาที่จำหน่าย ก่อนเวลาเข้ารับบริการ กรุณาแก้ไขข้อมูล", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtTimeDsc.SelectAll()
                    txtTimeDsc.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the discharge time box runs the full date check, which includes the same-day time
    ''' comparison.
    ''' </summary>
    Private Sub txtTimeDsc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeDsc.Leave
        validate_DateDsc()
    End Sub
    ''' <summary>
    ''' Both dates must be set before the length-of-stay dialog opens. Each missing date moves focus
    ''' to its control.
    ''' </summary>
    Private Sub cmdCalLos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCalLos.Click
        Try

            If dateAdmit.IsNullDate Then
                MessageBox.Show("คุณยังไม่ได้ป้อนข้อมูลวันเดือนปี วันที่เข้าบริการ กรุณาป้อนวันเดือนปีก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dateAdmit.Focus()
                Exit Sub
            End If

            If dateDsc.IsNullDate Then
                MessageBox.Show("คุณยังไม่ได้ป้อนข้อมูลวันเดือนปี วันที่จำหน่าย กรุณาป้อนวันเดือนปีก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dateDsc.Focus()
                Exit Sub
            End If

            ' The dialog receives both times and dates through setters. Its result is not read
            ' from the form itself but from the shared ClsVariableShare.WinApp_Los after
            ' ShowDialog returns. The form is disposed only after that read.
            Dim freg As New frmCalculateLeaveDay
            freg.SetTimeAdm = txtTimeAdmit.Text
            freg.SetTimeDsc = txtTimeDsc.Text
            freg.SetDateAdmit = dateAdmit.Value
            freg.SetDateDsc = dateDsc.Value
            freg.ShowDialog()
            txtLeaveDay.Text = ClsVariableShare.WinApp_Los
            freg.Dispose()

            ' After the stay is filled in, the discharge status list drops open if nothing is
            ' selected yet, which guides the next entry.
            If cboDISCHS.SelectedIndex = -1 Then
                cboDISCHS.Focus()
                cboDISCHS.DroppedDown = True
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Returns False when the diagnosis date lies outside admission to discharge, both ends
    ''' included. For example, admission on day 1 and discharge on day 5 accept day 5 but reject day
    ''' 6. If any of the three dates is empty, the check is skipped and True is returned.
    ''' </summary>
    Public Overrides Function checkDateProcedure() As Boolean
        If Not dateAdmit.IsNullDate Then
            If Not dateDsc.IsNullDate Then
                If Not DateICDCM.IsNullDate Then
                    If DateICDCM.Value < dateAdmit.Value OrElse DateICDCM.Value > dateDsc.Value Then
                        MessageBox.Show("คุณกรอกข้อมูลวันที่วินิจฉัยโรคไม่อยู่ในช่วงวันที่เข้ารับบริการ กรุณาแก้ไขข้อมูลอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        DateICDCM.Select()
                        Return False
                    End If
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checking Accident unchecks Emergency and the three demand-claim options. Unchecking
    ''' Emergency raises its own CheckedChanged, which disables PanelAE_2, so only one panel stays
    ''' enabled.
    ''' </summary>
    Private Sub chkAccident_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAccident.CheckedChanged
        If ChkAccident.Checked = True Then
            ChkEmergency.Checked = False
            rdDEMAND_CLAIM_IPD_1.Checked = False
            rdDEMAND_CLAIM_IPD_2.Checked = False
            rdDEMAND_CLAIM_IPD_3.Checked = False
        End If
        PanelAE_1.Enabled = ChkAccident.Checked
    End Sub

    ''' <summary>
    ''' On Enter, an accident date later than the admission date is rejected and focus stays on it.
    ''' Otherwise, filled or empty, focus moves to the accident time.
    ''' </summary>
    Private Sub DateAEdate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateAEdate.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                If DateAEdate.IsNullDate = False Then
                    If DateAEdate.Value > dateAdmit.Value Then
                        MessageBox.Show("คุณป้อนข้อมูลวันเกิดอุบัติเหตุ หลังวันที่เข้ารับบริการ กรุณาป้อนวันเดือนปีเกิดอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        DateAEdate.Focus()
                        Exit Sub
                    End If
                End If
                If DateAEdate.IsNullDate Then
                    txtAEtime.Focus()
                    txtAEtime.SelectAll()
                Else
                    txtAEtime.Focus()
                    txtAEtime.SelectAll()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves through the accident section: accident time, then the Emergency check box.
    ''' </summary>
    Private Sub txtAEtime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAEtime.KeyDown
        If e.KeyCode = Keys.Enter Then
            ChkEmergency.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The counterpart of the Accident handler. Checking Emergency unchecks Accident and empties
    ''' the accident date and type boxes, so no accident details remain with an emergency.
    ''' </summary>
    Private Sub ChkEmergency_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkEmergency.CheckedChanged
        If ChkEmergency.Checked = True Then
            ChkAccident.Checked = False
            DateAEdate.IsNullDate = True
            chkAEtype_O.Checked = False
            chkAEtype_V.Checked = False
        End If
        PanelAE_2.Enabled = ChkEmergency.Checked
    End Sub

    ''' <summary>
    ''' Handles both check boxes. The status and notice date/time controls are enabled while either
    ''' option is on.
    ''' </summary>
    Private Sub chkAE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEmergency.CheckedChanged, ChkAccident.CheckedChanged
        cboAeStatus.Enabled = ChkAccident.Checked Or ChkEmergency.Checked
        txtAeNoticeTime.Enabled = ChkAccident.Checked Or ChkEmergency.Checked
        dateAeNoticeDate.Enabled = ChkAccident.Checked Or ChkEmergency.Checked
    End Sub

    Private Sub rdDEMAND_CLAIM_IPD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rdDEMAND_CLAIM_IPD_1.KeyDown, rdDEMAND_CLAIM_IPD_2.KeyDown, rdDEMAND_CLAIM_IPD_3.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtReferCode.Focus()
        End If
    End Sub

    Private Sub chkRefIn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkRef_1.KeyDown, chkRef_2.KeyDown, chkRef_3.KeyDown, chkRef_4.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHmainRef.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter on any refer-out option jumps to the fifth tab (index 4) and the first service-cost
    ''' box.
    ''' </summary>
    Private Sub chkRefOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkRef_5.KeyDown, chkRef_6.KeyDown, chkRef_7.KeyDown, chkRef_8.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabControl1.SelectedIndex = 4
            txtCost_SEV01.Focus()
        End If
    End Sub

    ''' <summary>
    ''' ServiceTypeChangeRefuse stops the prompt from repeating. When the user declines, the code
    ''' flips the radio buttons back, which raises this event again. The flag makes that second call
    ''' reset itself and return without acting.
    ''' </summary>
    Private Sub rdTotalCost_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdTotalCost.CheckedChanged
        If ServiceTypeChangeRefuse Then
            ServiceTypeChangeRefuse = False
            Return
        End If

        ' A confirmation is asked only while the service panel is enabled and any of the three
        ' totals is non-zero. Otherwise the mode changes straight away, since no data would be
        ' lost.
        If PanelServiceItem.Enabled = True And (Not txtCost_SUMSALL_1.Text = 0 Or Not txtCost_SUMSALL.Text = 0 Or Not txtCost_SUMSALLU.Text = 0) Then
            If MessageBox.Show("การเปลี่ยนประเภทรายการ จะทำให้รายละเอียดค่าบริการปัจจุบันหายไป " & _
                        "รวมทั้งรายการอุปกรณ์อวัยวะเทียม และ ค่าบริการอื่นๆที่ยังไม่จัดหมวด " & _
                        "ต้องการดำเนินการต่อหรือไม่", "ยืนยัน", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ChangeServiceType(sender.checked)
            Else
                ServiceTypeChangeRefuse = True
                ' Restores the radio that was selected before this change, then relies on the flag
                ' above to ignore the resulting event.
                If sender.checked = True Then
                    rdDetailsCost.Checked = True
                Else
                    rdTotalCost.Checked = True
                End If
            End If
        Else
            ChangeServiceType(sender.checked)
        End If

    End Sub

    ''' <summary>
    ''' True selects the single-total mode. It clears every itemised control and drops the shared
    ''' instrument list, other-service list and drug table held in EclaimModule. False returns to
    ''' itemised entry and zeroes the three total-mode boxes.
    ''' </summary>
    Private Sub ChangeServiceType(ByVal isTotal As Boolean)
        If isTotal Then
            PanelServiceCost1.Enabled = False
            PanelServiceCost4.Enabled = True

            Helper.ClearControl(PanelServiceCost1)
            EclaimModule.lviInstrument = Nothing
            EclaimModule.lviServiceOth = Nothing
            EclaimModule.dtDrug = Nothing
        Else
            PanelServiceCost4.Enabled = False
            PanelServiceCost1.Enabled = True

            ' Each assignment can raise txtTotalCost_TextChanged. Setting the refund to "0" last
            ' makes the recomputed other charge come out as 0 - 0 = 0.
            txtCost_SUMSALL_1.Text = "0"
            txtCost_CHARGE_OTHER.Text = "0"
            txtCost_CHARGE_RF.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Adds the 19 category amounts plus txtCost_HC into txtCost_SUMSALL, and the matching U
    ''' amounts plus txtCost_HCU into txtCost_SUMSALLU. Each box is read through CastDec. If
    ''' anything throws, the previous totals stay in place.
    ''' </summary>
    Private Sub CalculateServiceCost()
        Try
            Dim S01 As String = txtCost_SEV01.Text
            Dim S02 As String = txtCost_SEV02.Text
            Dim S03 As String = txtCost_SEV03.Text
            Dim S04 As String = txtCost_SEV04.Text
            Dim S05 As String = txtCost_SEV05.Text
            Dim S06 As String = txtCost_SEV06.Text
            Dim S07 As String = txtCost_SEV07.Text
            Dim S08 As String = txtCost_SEV08.Text
            Dim S09 As String = txtCost_SEV09.Text
            Dim S10 As String = txtCost_SEV10.Text
            Dim S11 As String = txtCost_SEV11.Text
            Dim S12 As String = txtCost_SEV12.Text
            Dim S13 As String = txtCost_SEV13.Text
            Dim S14 As String = txtCost_SEV14.Text
            Dim S15 As String = txtCost_SEV15.Text
            Dim S16 As String = txtCost_SEV16.Text
            Dim S17 As String = txtCost_SEV17.Text
            Dim S18 As String = txtCost_SEV18.Text
            ' The PPCom amount is folded into category 18 before summing, e.g. 100 + 50 gives 150.
            ' Each box is read through CastDec, the same way as the other categories.
            S18 = clsFunction.CastDec(S18) + clsFunction.CastDec(txtCost_PPCom.Text) '(เพิ่มค่าสนง.ประกันสังคม เข้ากับ พรบ.)
            Dim S19 As String = txtCost_SEV19.Text
            Dim S01U As String = txtCost_SEV01U.Text
            Dim S02U As String = txtCost_SEV02U.Text
            Dim S03U As String = txtCost_SEV03U.Text
            Dim S04U As String = txtCost_SEV04U.Text
            Dim S05U As String = txtCost_SEV05U.Text
            Dim S06U As String = txtCost_SEV06U.Text
            Dim S07U As String = txtCost_SEV07U.Text
            Dim S08U As String = txtCost_SEV08U.Text
            Dim S09U As String = txtCost_SEV09U.Text
            Dim S10U As String = txtCost_SEV10U.Text
            Dim S11U As String = txtCost_SEV11U.Text
            Dim S12U As String = txtCost_SEV12U.Text
            Dim S13U As String = txtCost_SEV13U.Text
            Dim S14U As String = txtCost_SEV14U.Text
            Dim S15U As String = txtCost_SEV15U.Text
            Dim S16U As String = txtCost_SEV16U.Text
            Dim S17U As String = txtCost_SEV17U.Text
            Dim S18U As String = txtCost_SEV18U.Text
            Dim S19U As String = txtCost_SEV19U.Text

            ' "#,##0.00" adds thousands separators and two decimals, so a sum of 1234.5 is shown
            ' as "1,234.50".
            txtCost_SUMSALL.Text = (clsFunction.CastDec(S01) + clsFunction.CastDec(S02) + clsFunction.CastDec(S03) + clsFunction.CastDec(S04) + clsFunction.CastDec(S05) + clsFunction.CastDec(S06) + clsFunction.CastDec(S07) + clsFunction.CastDec(S08) + clsFunction.CastDec(S09) + clsFunction.CastDec(S10) + clsFunction.CastDec(S11) + clsFunction.CastDec(S12) + clsFunction.CastDec(S13) + clsFunction.CastDec(S14) + clsFunction.CastDec(S15) + clsFunction.CastDec(S16) + clsFunction.CastDec(S17) + clsFunction.CastDec(S18) + clsFunction.CastDec(S19) + clsFunction.CastDec(txtCost_HC.Text)).ToString("#,##0.00")
            txtCost_SUMSALLU.Text = (clsFunction.CastDec(S01U) + clsFunction.CastDec(S02U) + clsFunction.CastDec(S03U) + clsFunction.CastDec(S04U) + clsFunction.CastDec(S05U) + clsFunction.CastDec(S06U) + clsFunction.CastDec(S07U) + clsFunction.CastDec(S08U) + clsFunction.CastDec(S09U) + clsFunction.CastDec(S10U) + clsFunction.CastDec(S11U) + clsFunction.CastDec(S12U) + clsFunction.CastDec(S13U) + clsFunction.CastDec(S14U) + clsFunction.CastDec(S15U) + clsFunction.CastDec(S16U) + clsFunction.CastDec(S17U) + clsFunction.CastDec(S18U) + clsFunction.CastDec(S19U) + clsFunction.CastDec(txtCost_HCU.Text)).ToString("#,##0.00")

        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any change to a category box or to txtCost_HCU recomputes both totals at once.
    ''' </summary>
    Private Sub txtCost_AllSev_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost_HCU.TextChanged, txtCost_SEV01.TextChanged, txtCost_SEV01U.TextChanged, txtCost_SEV02.TextChanged, txtCost_SEV02U.TextChanged, txtCost_SEV03.TextChanged, txtCost_SEV03U.TextChanged, txtCost_SEV04.TextChanged, txtCost_SEV04U.TextChanged, txtCost_SEV05.TextChanged, txtCost_SEV05U.TextChanged, txtCost_SEV06.TextChanged, txtCost_SEV06U.TextChanged, txtCost_SEV07.TextChanged, txtCost_SEV07U.TextChanged, txtCost_SEV08.TextChanged, txtCost_SEV08U.TextChanged, txtCost_SEV09.TextChanged, txtCost_SEV09U.TextChanged, txtCost_SEV10.TextChanged, txtCost_SEV10U.TextChanged, txtCost_SEV11.TextChanged, txtCost_SEV11U.TextChanged, txtCost_SEV12.TextChanged, txtCost_SEV12U.TextChanged, txtCost_SEV13.TextChanged, txtCost_SEV13U.TextChanged, txtCost_SEV14.TextChanged, txtCost_SEV14U.TextChanged, txtCost_SEV15.TextChanged, txtCost_SEV15U.TextChanged, txtCost_SEV16.TextChanged, txtCost_SEV16U.TextChanged, txtCost_SEV17.TextChanged, txtCost_SEV17U.TextChanged, txtCost_SEV18.TextChanged, txtCost_SEV18U.TextChanged, txtCost_SEV19.TextChanged, txtCost_SEV19U.TextChanged
        CalculateServiceCost()
    End Sub

    ''' <summary>
    ''' In total mode the other charge is the total minus the RF amount. For example, 1000 - 300
    ''' gives 700. It uses default number formatting, not the "#,##0.00" pattern.
    ''' </summary>
    Private Sub txtTotalCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost_CHARGE_RF.TextChanged, txtCost_SUMSALL_1.TextChanged
        txtCost_CHARGE_OTHER.Text = clsFunction.CastDec(txtCost_SUMSALL_1.Text) - clsFunction.CastDec(txtCost_CHARGE_RF.Text)
    End Sub

    ''' <summary>
    ''' Instrument costs need a discharge date, which is passed as gdate. The current category-2
    ''' amounts are placed in EclaimModule.Reg so the dialog can edit them, and are copied back
    ''' after it closes. That update raises the TextChanged recompute.
    ''' </summary>
    Private Sub cmdFindInstrument_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFindInstrument.Click

        Try
            If clsFunction.DateofStr(dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่จำหน่าย")
            Else

                EclaimModule.Reg.SEV02 = txtCost_SEV02.Text
                EclaimModule.Reg.SEV02U = txtCost_SEV02U.Text

                Dim f As New frmCalculateInstrument
                ' The dialog's Unlimited mode is turned on when the main right is "SSI" or the
                ' project text starts with "SSAE72".
                If cboMainInscl.Right_id = "SSI" Or cboProjects.Text.StartsWith("SSAE72") Then f.Unlimited = True
                f.ptype = "IP"
                f.maininscl = cboMainInscl.Right_id
                f.gdate = dateDsc.Text
                ' When saving is disabled, the dialog opens read-only, so it cannot change what
                ' the form shows.
                f.ReadonlyMode = Not cmdSave.Enabled
                f.ShowDialog()
                txtCost_SEV02.Text = EclaimModule.Reg.SEV02
                txtCost_SEV02U.Text = EclaimModule.Reg.SEV02U
                f.Dispose()
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Same exchange as the instrument button, but for category 19. Here gdate is the converted
    ''' DateofStr value rather than the raw date text.
    ''' </summary>
    Private Sub cmdFindOth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdFindOth.Click
        Try
            If clsFunction.DateofStr(dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่จำหน่าย")
            Else

                EclaimModule.Reg.SEV19 = txtCost_SEV19.Text
                EclaimModule.Reg.SEV19U = txtCost_SEV19U.Text

                Dim f As New frmCalculateSeviceOth
                f.maininscl = cboMainInscl.Right_id
                f.ReadonlyMode = Not cmdSave.Enabled
                f.gdate = clsFunction.DateofStr(dateDsc.Text)
                f.ShowDialog()
                txtCost_SEV19.Text = EclaimModule.Reg.SEV19
                txtCost_SEV19U.Text = EclaimModule.Reg.SEV19U
                f.Dispose()
            End If

        Catch ex As Exception
        End Try
    End Sub

End Class
