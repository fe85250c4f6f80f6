' Keyboard and change handlers for the inpatient registration form drive data entry from field to
' field and keep derived fields in step. Pressing Enter on the HN box loads the patient's stored
' registration into the personal fields. Enter on most other fields checks the value and moves
' focus to the next one. The birth, admission and discharge date handlers recompute age, length of
' stay, the project list and which extra buttons are visible. The two discharge combo boxes refill
' their lists on focus, so the type list depends on the status chosen just before it.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business.ClsBusiness
Imports DRG

Partial Public Class frmRegis_IPD
    Inherits PatientForm

    ''' <summary>
    ''' Length of stay is the day difference from admission to discharge minus leave days, with
    ''' blank leave counted as 0. Example: admit on the 1st, discharge on the 10th, leave 2 gives 9
    ''' - 2 = 7. Any error, such as non-numeric leave text, leaves txtLos unchanged.
    ''' </summary>
    Private Sub Cal_LOS()
        Try
            Dim iLeave As Integer = If(txtLeaveDay.Text.Trim = "", 0, CInt(txtLeaveDay.Text.Trim))
            txtLos.Text =
                DateDiff(DateInterval.Day, dateAdmit.Value, dateDsc.Value) - iLeave
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' On Enter, looks up the typed HN with Lc_Business.FnTableRegisterData and fills the personal
    ''' fields from the first row only. If no row comes back, the fields are left as they are.
    ''' </summary>
    Private Sub txtHN_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtHN.KeyDown
        Dim tbl As DataTable
        If e.KeyCode = Keys.Enter Then
            If ChkEmptyControl(sender) = False Then Exit Sub
            tbl = Lc_Business.FnTableRegisterData(sender.text)
            If tbl.Rows.Count > 0 Then
                With tbl.Rows(0)
                    Dim strHmain As String
                    ' The title combo is matched by the text of its items rather than through
                    ' SelectedValue. A title that is not in the list leaves the current selection
                    ' unchanged.
                    For i As Integer = 0 To cboTitle_Name.Items.Count - 1
                        If cboTitle_Name.Items(i).ToString = .Item("TITLES").ToString Then
                            cboTitle_Name.SelectedIndex = i
                            Exit For
                        End If
                    Next
                    txtFname.Text = .Item("FNAME").ToString
                    txtLname.Text = .Item("LNAME").ToString
                    dateBirth.Text = clsFunction.StrofDate(.Item("DOB").ToString)
                    dateBirth.IsNullDate = False
                    txtID_Card.Text = .Item("PID").ToString
                    cboStatus.SelectedValue = .Item("MARRY_STATUS").ToString
                    cboNation.SelectedValue = .Item("NATIONS").ToString
                    cboOccupa.SelectedValue = .Item("OCCUPA").ToString
                    ' The main-hospital fields are filled only when the stored Hmain is non-blank.
                    ' A blank value leaves whatever is already in those boxes.
                    strHmain = .Item("Hmain").ToString.Trim
                    If strHmain <> "" Then
                        txtHmain.Text = clsFunction.getCode(strHmain)
                        dvgDisplayHmain.Visible = False
                        txtHmainName.Text = clsFunction.getName(strHmain)
                        txtProvinceHmain.Text = .Item("PROHMAIN").ToString
                        txtHmainZone.Text = .Item("PROZONE").ToString
                    End If

                End With

            End If
        End If
    End Sub

    ''' <summary>
    ''' When ChkEmptyControl returns False, the key is ignored and focus stays on the AN box.
    ''' Otherwise focus moves to the ID card box with its text selected for overwriting.
    ''' </summary>
    Private Sub TextAN_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtAN.KeyDown

        If e.KeyCode = Keys.Enter Then
            If ChkEmptyControl(sender) = False Then Exit Sub
            txtID_Card.Focus()
            txtID_Card.SelectAll()

        End If

    End Sub

    ''' <summary>
    ''' Mirrors HN and AN into header labels on every keystroke, so the labels always show what is
    ''' currently typed.
    ''' </summary>
    Private Sub txtHN_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtHN.TextChanged
        lblHN.Text = txtHN.Text
    End Sub

    Private Sub txtAN_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAN.TextChanged
        lblAN.Text = txtAN.Text
    End Sub
    Private Sub txtOtherCard_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtOtherCard.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboTitle_Name.Focus()
            cboTitle_Name.DroppedDown = True
        End If
    End Sub
    ''' <summary>
    ''' Items 1 to 3 are always offered and item 9 is always last. Items 6 to 8 are added only when
    ''' the admission date equals the birth date. Otherwise items 4 and 5 are added only when the
    ''' sex box reads the female text. Clearing the list also drops the current selection.
    ''' </summary>
    Private Sub ManageDischsCbo()
        cboDISCHS.Items.Clear()
        cboDISCHS.Items.AddRange(New Object() {arrDischs(1), arrDischs(2), arrDischs(3)})
        If dateAdmit.Value = dateBirth.Value Then
            cboDISCHS.Items.AddRange(New Object() {arrDischs(6), arrDischs(7), arrDischs(8)})
        Else
            If txtSex.Text = "หญิง" Then
                cboDISCHS.Items.AddRange(New Object() {arrDischs(4), arrDischs(5)})
            End If
        End If
        cboDISCHS.Items.Add(arrDischs(9))
    End Sub
    ''' <summary>
    ''' The allowed discharge types depend on the status selected in cboDISCHS when this runs. If no
    ''' status is selected, no Case matches and the list stays empty.
    ''' </summary>
    Private Sub ManageDischtCbo()
        cboDISCHT.Items.Clear()
        Select Case cboDISCHS.SelectedItem
            Case arrDischs(1)
                cboDISCHT.Items.AddRange(New Object() {arrDischt(1), arrDischt(2), arrDischt(3), arrDischt(5)})
            Case arrDischs(2), arrDischs(3), arrDischs(4), arrDischs(5)
                cboDISCHT.Items.AddRange(New Object() _
                                             {arrDischt(1), arrDischt(2), arrDischt(3), arrDischt(4), arrDischt(5)})
            Case arrDischs(6), arrDischs(7)
                cboDISCHT.Items.AddRange(New Object() {arrDischt(1), arrDischt(4), arrDischt(5)})
            Case arrDischs(8), arrDischs(9)
                cboDISCHT.Items.AddRange(New Object() {arrDischt(8), arrDischt(9)})
        End Select
    End Sub
    ''' <summary>
    ''' Runs on every focus, so returning to the combo rebuilds the list from the current dates and
    ''' sex. The earlier choice must then be made again.
    ''' </summary>
    Private Sub cboDISCHS_GotFocus(sender As System.Object, e As System.EventArgs) _
        Handles cboDISCHS.GotFocus
        ManageDischsCbo()
    End Sub
    Private Sub cboDISCHS_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) _
        Handles cboDISCHS.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If ChkEmptyControl(sender) = False Then Exit Sub
                cboDISCHT.Focus()
                cboDISCHT.DroppedDown = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The list is rebuilt from the current discharge status each time the box gains focus.
    ''' Changing the status therefore takes effect when the user next enters this box.
    ''' </summary>
    Private Sub cboDISCHT_GotFocus(sender As System.Object, e As System.EventArgs) _
        Handles cboDISCHT.GotFocus
        ManageDischtCbo()
    End Sub
    Private Sub cboDISCHT_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) _
        Handles cboDISCHT.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If ChkEmptyControl(sender) = False Then Exit Sub
                ' Finishing the discharge type switches to the second tab and starts diagnosis
                ' entry.
                TabControl1.SelectedIndex = 1
                txtICD10_1.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtFname_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) _
        Handles txtFname.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If ChkEmptyControl(sender) = False Then Exit Sub
                txtLname.Focus()
            Else
                ' Backspace in an empty first-name box steps back to the title combo and opens its
                ' list.
                If txtFname.Text = "" Then
                    If e.KeyCode = Keys.Back Then
                        cboTitle_Name.Focus()
                        cboTitle_Name.DroppedDown = True
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtFname_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFname.KeyPress
        'ไม่ให้พิมพ์ตัวเลข
        Try
            ' Digits are blocked only when ProgrammmerVersion is False. In the last-name box,
            ' digits are blocked unconditionally.
            If ProgrammmerVersion = False And e.KeyChar >= "0" And e.KeyChar <= "9" Then
                e.Handled = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtLname_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) _
        Handles txtLname.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If ChkEmptyControl(sender) = False Then Exit Sub
                dateBirth.Focus()
            Else

                If txtLname.Text = "" Then
                    If e.KeyCode = Keys.Back Then
                        txtFname.Focus()
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtLname_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLname.KeyPress
        'ไม่ให้พิมพ์ตัวเลข

        If e.KeyChar >= "0" And e.KeyChar <= "9" Then
            e.Handled = True
        End If

    End Sub
    ''' <summary>
    ''' Rejects a birth date later than today and keeps focus on the date. A null birth date unlocks
    ''' the year and month boxes so an age can be typed by hand. A real date locks and greys them,
    ''' and the age is calculated from it when an admission date exists.
    ''' </summary>
    Private Sub dateBirth_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dateBirth.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If ChkEmptyControl(sender) = False Then Exit Sub

                If dateBirth.Value > Today Then
                    MessageBox.Show("คุณป้อนข้อมูลวันเดือนปีเกิด เกินวันที่ปัจจุบัน กรุณาป้อนวันเดือนปีเกิดอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dateBirth.Focus()
                    Exit Sub
                End If

                If dateBirth.IsNullDate Then
                    txtYear.ReadOnly = False
                    txtMonth.ReadOnly = False
                    txtYear.BackColor = Color.FromKnownColor(KnownColor.Window)
                    txtMonth.BackColor = Color.FromKnownColor(KnownColor.Window)
                    txtKgm.Focus()
                Else
                    txtYear.ReadOnly = True
                    txtMonth.ReadOnly = True
                    txtYear.BackColor = Color.FromKnownColor(KnownColor.Control)
                    txtMonth.BackColor = Color.FromKnownColor(KnownColor.Control)
                    If dateAdmit.IsNullDate = False Then
                        CalculaBirth(dateBirth.Text, dateAdmit.Text)
                    End If
                    txtKgm.Focus()
                End If

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Recalculates age as the birth date text changes. Only txtYear's read-only flag is toggled
    ''' here, not txtMonth's or the colours. CheckAge runs even when no admission date is set.
    ''' </summary>
    Private Sub dateBirth_TextChanged(sender As System.Object, e As System.EventArgs) Handles dateBirth.TextChanged
        Try
            If dateBirth.IsNullDate Then
                txtYear.ReadOnly = False
            Else
                If dateAdmit.IsNullDate = False Then
                    CalculaBirth(dateBirth.Text, dateAdmit.Text)
                End If
                txtYear.ReadOnly = True
                CheckAge()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtKgm_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtKgm.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                cboStatus.Focus()
                cboStatus.DroppedDown = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Allows digits (48 to 57), backspace (8) and a single decimal point (46). Example: with "65."
    ''' already typed, a second "." is swallowed, while "5" is accepted.
    ''' </summary>
    Private Sub txtKgm_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtKgm.KeyPress
        Try
            Dim keyascii As Integer
            keyascii = Asc(e.KeyChar)
            If (keyascii < 48 OrElse keyascii > 57) AndAlso keyascii <> 8 Then
                If keyascii = 46 Then             'period/decimal point
                    If InStr(txtKgm.Text, ".") > 0 Then 'allow only one period
                        e.Handled = True 'handled by me
                    End If

                Else
                    e.Handled = True 'handled by me
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Digits typed into the occupation combo build up a search prefix, which is stored in
    ''' AccessibleDescription. Example: typing 1 then 2 searches for "12". If no item starts with
    ''' "12", the buffer restarts as "2" and selects the first item starting with "2", or none if
    ''' FindString returns -1.
    ''' </summary>
    Private Sub cboOccupa_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cboOccupa.KeyPress
        If Char.IsNumber(e.KeyChar) Then
            Dim SelIndex As Integer
            e.Handled = True
            cboOccupa.AccessibleDescription += e.KeyChar
            SelIndex = cboOccupa.FindString(cboOccupa.AccessibleDescription)
            If SelIndex = -1 Then
                cboOccupa.AccessibleDescription = e.KeyChar
                cboOccupa.SelectedIndex = cboOccupa.FindString(e.KeyChar)
            Else
                cboOccupa.SelectedIndex = SelIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks two rules before moving on: the admission date must not be after today, and it must
    ''' not be before a non-null birth date. On the second error, focus goes to the birth date,
    ''' since either field may be the wrong one.
    ''' </summary>
    Private Sub dateAdmit_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dateAdmit.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If dateAdmit.Value > Today Then
                    MessageBox.Show("คุณป้อนข้อมูลวันเดือนปี วันที่เข้าบริการ เกินวันที่ปัจจุบัน กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dateAdmit.Focus()
                    Exit Sub
                End If
                If dateBirth.IsNullDate = False AndAlso dateAdmit.Value < dateBirth.Value Then
                    MessageBox.Show("คุณป้อนข้อมูลวันเดือนปีเกิด หลังวันที่เข้ารับบริการ กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dateBirth.Focus()
                    Exit Sub
                End If
                If dateBirth.IsNullDate Then
                    txtYear.ReadOnly = False
                    txtMonth.ReadOnly = False
                    txtYear.BackColor = Color.FromKnownColor(KnownColor.Window)
                    txtMonth.BackColor = Color.FromKnownColor(KnownColor.Window)
                    txtTimeAdmit.Focus()
                    txtTimeAdmit.SelectAll()
                Else
                    ' Age is recalculated and checked only when the birth box has text. Then year
                    ' and month are locked as derived values.
                    If dateBirth.Text <> "" Then
                        CalculaBirth(dateBirth.Text, dateAdmit.Text)
                        CheckAge()
                    End If
                    txtYear.ReadOnly = True
                    txtMonth.ReadOnly = True
                    txtYear.BackColor = Color.FromKnownColor(KnownColor.Control)
                    txtMonth.BackColor = Color.FromKnownColor(KnownColor.Control)
                    txtTimeAdmit.Focus()
                    txtTimeAdmit.SelectAll()
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Keeps age and length of stay current when the admission date changes. Length of stay is
    ''' recomputed only when a discharge date is also set.
    ''' </summary>
    Private Sub dateAdmit_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dateAdmit.ValueChanged
        Try
            If dateAdmit.IsNullDate = False Then
                If dateBirth.Text <> "" Then
                    CalculaBirth(dateBirth.Text, dateAdmit.Text)
                    CheckAge()
                End If
                If dateDsc.IsNullDate = False Then
                    Cal_LOS()
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-filters the special-project list by insurance right and discharge date. The warning that
    ''' the selected project will be lost appears only when a project beyond index 0 was chosen; the
    ''' filter runs in either case.
    ''' </summary>
    Private Sub dateDsc_ValueChanged(sender As System.Object, e As System.EventArgs) Handles dateDsc.ValueChanged
        Try
            If dateDsc.IsNullDate Then Exit Sub
            Dim strDate As String
            strDate = clsFunction.DateofStr(dateDsc.Text)
            If cboProjects.SelectedIndex > 0 Then
                MessageBox.Show("คุณป้อนข้อมูลวันที่จำหน่าย ข้อมูลโครงการพิเศษจะหายไป", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, strDate)
            Else
                Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, strDate)
            End If
            If cboMainInscl.Right_id = "UCS" Then
                ' Compares the DateofStr text with the fixed cutoff as strings, character by
                ' character. On or after the cutoff, the ICU button is shown for UCS.
                If clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                    cmdFindIcuVisible(True)
                Else
                    cmdFindIcuVisible(False)
                End If
            End If
            ' For SSS, the drug button depends on the same cutoff. Before the cutoff, the four
            ' SEV03/SEV04 cost boxes are also reset to "0.00".
            If cboMainInscl.Right_id = "SSS" Then
                If clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                    cmdFindDrugVisible(True)
                Else
                    cmdFindDrugVisible(False)
                    txtCost_SEV03.Text = "0.00"
                    txtCost_SEV03U.Text = "0.00"
                    txtCost_SEV04.Text = "0.00"
                    txtCost_SEV04U.Text = "0.00"
                End If
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' When the year is editable, the birth date is null and an admission date exists, a birth date
    ''' on 1 July is built from the typed age. Example: admit 2020-03-15 with age 40 is before
    ''' 2020-07-01, so birth becomes 1979-07-01. Admit 2020-09-01 gives 1980-07-01. Focus always
    ''' moves on to the discharge date.
    ''' </summary>
    Private Sub txtYear_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtYear.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtYear.ReadOnly = False Then

                    If dateBirth.IsNullDate And dateAdmit.IsNullDate = False Then
                        Dim createDateBirth As New Date(dateAdmit.Value.Year, 7, 1)
                        If dateAdmit.Value < createDateBirth Then
                            dateBirth.Value = createDateBirth.AddYears(-clsFunction.CastInt(txtYear.Text) - 1)
                        Else
                            dateBirth.Value = createDateBirth.AddYears(-clsFunction.CastInt(txtYear.Text))
                        End If
                        dateBirth.IsNullDate = False
                    End If
                    CheckAge()
                End If
                dateDsc.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes length of stay as leave days are typed, but only when both dates are set. Cal_LOS
    ''' itself does not check for null dates.
    ''' </summary>
    Private Sub txtLeaveDay_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtLeaveDay.TextChanged
        If dateAdmit.IsNullDate = False And dateDsc.IsNullDate = False Then
            Cal_LOS()
        End If
    End Sub

    Private Sub rdUUC2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles rdUUC2.KeyDown, rdUUC1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboProjects.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The admission date also becomes the default date for the ICD-10 and ICD-CM entries, and
    ''' clearing it clears them too. The project list is filtered by the admission date here, and by
    ''' the discharge date in the discharge handlers.
    ''' </summary>
    Private Sub dateAdmit_TextChanged(sender As System.Object, e As System.EventArgs) Handles dateAdmit.TextChanged
        Try
            If dateAdmit.IsNullDate Then
                DateICD10.IsNullDate = True
                DateICDCM.IsNullDate = True
            Else
                DateICD10.Text = dateAdmit.Text
                DateICDCM.Text = dateAdmit.Text
                DateICD10.IsNullDate = False
                DateICDCM.IsNullDate = False
                If dateBirth.Text <> "" Then
                    CalculaBirth(dateBirth.Text, dateAdmit.Text)
                    CheckAge()
                End If
                Dim strDate As String
                strDate = clsFunction.DateofStr(dateAdmit.Text)
                If cboProjects.SelectedIndex > 0 Then
                    MessageBox.Show("คุณป้อนข้อมูลวันที่จำหน่าย ข้อมูลโครงการพิเศษจะหายไป", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, strDate)
                Else
                    Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, strDate)
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus to the discharge time before validate_DateDsc runs. Tab runs the
    ''' validation without the explicit focus change.
    ''' </summary>
    Private Sub dateDsc_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles dateDsc.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtTimeDsc.Focus()
                txtTimeDsc.SelectAll()
            End If
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                validate_DateDsc()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs the length-of-stay and SEV checks and the button visibility rules on each text change
    ''' of a non-null discharge date. Unlike the ValueChanged handler, it does not zero the
    ''' SEV03/SEV04 costs. It has no Try block, so errors from these calls reach the caller.
    ''' </summary>
    Private Sub dateDsc_TextChanged(sender As System.Object, e As System.EventArgs) Handles dateDsc.TextChanged
        If dateDsc.IsNullDate Then Exit Sub
        If dateAdmit.IsNullDate = False Then
            Cal_LOS()
        End If
        Checksev12()
        ControlSev1315_date()
        ControlSev67()
        ' Uses the same cutoff comparison as dateDsc_ValueChanged. The two handlers must be kept
        ' in step if the rule changes.
        If cboMainInscl.Right_id = "UCS" Then
            If clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                cmdFindIcuVisible(True)
            Else
                cmdFindIcuVisible(False)
            End If

        End If
        If cboMainInscl.Right_id = "SSS" Then
            If clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                cmdFindDrugVisible(True)
            Else
                cmdFindDrugVisible(False)
            End If
        End If
    End Sub

End Class
