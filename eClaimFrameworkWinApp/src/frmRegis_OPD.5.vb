' Part of the outpatient registration form. It writes two service-cost rows and the
' special-diagnosis rows for a claim, and drives keyboard and value-change handling for patient
' entry. The save methods read on-screen text boxes and a ListView, choose the add or edit path
' per row from a business-layer check, and stop at the first failed write with a message box. The
' entry handlers fill patient details from a hospital-number lookup and move focus between fields.
' They also check the birth and admit dates against today and each other, recompute age, and show
' or hide finder buttons and cost fields based on the patient's right and the admit date.
#Region "Imports"

Imports System.Data
Imports System.Data.SqlClient

Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity

#End Region

Partial Public Class frmRegis_OPD
    Inherits PatientForm

    ''' <summary>
    ''' Saves the cost boxes as two M_SERVICEITEM rows for reg.ECLAIM_NO: type "0" holds the main
    ''' values and type "1" holds the "U" values. It returns True only when both writes succeed. The
    ''' row-0 write happens first, and a failure there stops before row 1 is touched. A failure on
    ''' row 1 leaves the already-written row 0 in place.
    ''' </summary>
    Public Function Save_serviceitem(ByVal reg As RegisterData)

        Dim b_tRender As Boolean
        ' String copies of the main-panel cost boxes. The discount, other-drug and social fields
        ' are never read from a control and are always "0".
        Dim sCost_SEV01, sCost_SEV02, sCost_SEV03, sCost_SEV04, sCost_SEV05, sCost_SEV06, sCost_SEV07, sCost_SEV08, sCost_SEV09, sCost_SEV10, _
            sCost_SEV11, sCost_SEV12, sCost_SEV13, sCost_SEV14, sCost_SEV15, sCost_SEV16, sCost_SEV17, sCost_SEV18, sCost_SEV19, sCost_PPCom, sPROP_DISC, sCLAIM_DRUG_OTHER, sCLAIM_SOCIAL, sSUMSALL, sCHARGE_SELF, sCHARGE_RULE As String
        ' Passed as the type key on the row-0 edit path, so the add and edit paths for row 0 both
        ' target type "0".
        Dim sTypeUser As String
        sTypeUser = "0"

        Dim sCost_SEV01U, sCost_SEV02U, sCost_SEV03U, sCost_SEV04U, sCost_SEV05U, sCost_SEV06U, sCost_SEV07U, sCost_SEV08U, sCost_SEV09U, sCost_SEV10U, _
            sCost_SEV11U, sCost_SEV12U, sCost_SEV13U, sCost_SEV14U, sCost_SEV15U, sCost_SEV16U, sCost_SEV17U, sCost_SEV18U, sCost_SEV19U, sSUMSALLU As String

        sCost_SEV01 = txtCost_SEV01.Text : sCost_SEV02 = txtCost_SEV02.Text : sCost_SEV03 = txtCost_SEV03.Text : sCost_SEV04 = txtCost_SEV04.Text : sCost_SEV05 = txtCost_SEV05.Text : sCost_SEV06 = txtCost_SEV06.Text : _
        sCost_SEV07 = txtCost_SEV07.Text : sCost_SEV08 = txtCost_SEV08.Text : sCost_SEV09 = txtCost_SEV09.Text : sCost_SEV10 = txtCost_SEV10.Text : sCost_SEV11 = txtCost_SEV11.Text : sCost_SEV12 = txtCost_SEV12.Text : _
        sCost_SEV13 = txtCost_SEV13.Text : sCost_SEV14 = txtCost_SEV14.Text : sCost_SEV15 = txtCost_SEV15.Text : sCost_SEV16 = txtCost_SEV16.Text : sCost_SEV17 = txtCost_SEV17.Text : sCost_SEV18 = txtCost_SEV18.Text : _
        sCost_SEV19 = txtCost_SEV19.Text : sCost_PPCom = txtCost_PPCom.Text : sPROP_DISC = "0" : sCLAIM_DRUG_OTHER = "0" : sSUMSALL = txtCost_SUMSALL.Text : _
        sCHARGE_SELF = txtCost_CHARGE_SELF.Text : sCHARGE_RULE = txtCost_CHARGE_RULE.Text : sCLAIM_SOCIAL = "0" : _
        sCost_SEV01U = txtCost_SEV01U.Text : sCost_SEV02U = txtCost_SEV02U.Text : sCost_SEV03U = txtCost_SEV03U.Text : sCost_SEV04U = txtCost_SEV04U.Text : sCost_SEV05U = txtCost_SEV05U.Text : sCost_SEV06U = txtCost_SEV06U.Text : _
        sCost_SEV07U = txtCost_SEV07U.Text : sCost_SEV08U = txtCost_SEV08U.Text : sCost_SEV09U = txtCost_SEV09U.Text : sCost_SEV10U = txtCost_SEV10U.Text : sCost_SEV11U = txtCost_SEV11U.Text : sCost_SEV12U = txtCost_SEV12U.Text : _
        sCost_SEV13U = txtCost_SEV13U.Text : sCost_SEV14U = txtCost_SEV14U.Text : sCost_SEV15U = txtCost_SEV15U.Text : sCost_SEV16U = txtCost_SEV16U.Text : sCost_SEV17U = txtCost_SEV17U.Text : sCost_SEV18U = txtCost_SEV18U.Text : _
        sCost_SEV19U = txtCost_SEV19U.Text : sSUMSALLU = txtCost_SUMSALLU.Text
        ' Only the text before the first space in the project combo is used as the project code.
        ' For example, "P123 Some project" is looked up as "P123". Any returned row switches the
        ' save to the refer panel below.
        Dim dtnonprojceCode As DataTable = ClsBusiness.Lc_Business.chkProjectcode_oprefer(Me.cboProjects.Text.Split(CChar(" "))(0))
        ' The refer ("orf") panel replaces every value read above when any one of three conditions
        ' holds: the AE choice starts with "OP Refer", its index is 6, or the project lookup found
        ' rows. The "Or" operator evaluates all three conditions, so SelectedItem must not be
        ' Nothing here.
        If cboAE.SelectedItem.ToString().StartsWith("OP Refer") Or cboAE.SelectedIndex = 6 Or dtnonprojceCode.Rows.Count <> 0 Then
            sCost_SEV01 = txtCost_SEV01orf.Text : sCost_SEV02 = txtCost_SEV02orf.Text : sCost_SEV03 = txtCost_SEV03orf.Text : sCost_SEV04 = txtCost_SEV04orf.Text : sCost_SEV05 = txtCost_SEV05orf.Text : sCost_SEV06 = txtCost_SEV06orf.Text : _
            sCost_SEV07 = txtCost_SEV07orf.Text : sCost_SEV08 = txtCost_SEV08orf.Text : sCost_SEV09 = txtCost_SEV09orf.Text : sCost_SEV10 = txtCost_SEV10orf.Text : sCost_SEV11 = txtCost_SEV11orf.Text : sCost_SEV12 = txtCost_SEV12orf.Text : _
            sCost_SEV13 = txtCost_SEV13orf.Text : sCost_SEV14 = txtCost_SEV14orf.Text : sCost_SEV15 = txtCost_SEV15orf.Text : sCost_SEV16 = txtCost_SEV16orf.Text : sCost_SEV17 = txtCost_SEV17orf.Text : sCost_SEV18 = txtCost_SEV18orf.Text : _
            sCost_SEV19 = txtCost_SEV19orf.Text : sCost_PPCom = txtCost_PPComorf.Text : sPROP_DISC = "0" : sCLAIM_DRUG_OTHER = "0" : sSUMSALL = txtCost_SUMSALLorf.Text : _
            sCHARGE_SELF = txtCost_CHARGE_SELForf.Text : sCHARGE_RULE = txtCost_CHARGE_RULEorf.Text : sCLAIM_SOCIAL = "0" : _
            sCost_SEV01U = txtCost_SEV01Uorf.Text : sCost_SEV02U = txtCost_SEV02Uorf.Text : sCost_SEV03U = txtCost_SEV03Uorf.Text : sCost_SEV04U = txtCost_SEV04Uorf.Text : sCost_SEV05U = txtCost_SEV05Uorf.Text : sCost_SEV06U = txtCost_SEV06Uorf.Text : _
            sCost_SEV07U = txtCost_SEV07Uorf.Text : sCost_SEV08U = txtCost_SEV08Uorf.Text : sCost_SEV09U = txtCost_SEV09Uorf.Text : sCost_SEV10U = txtCost_SEV10Uorf.Text : sCost_SEV11U = txtCost_SEV11Uorf.Text : sCost_SEV12U = txtCost_SEV12Uorf.Text : _
            sCost_SEV13U = txtCost_SEV13Uorf.Text : sCost_SEV14U = txtCost_SEV14Uorf.Text : sCost_SEV15U = txtCost_SEV15Uorf.Text : sCost_SEV16U = txtCost_SEV16Uorf.Text : sCost_SEV17U = txtCost_SEV17Uorf.Text : sCost_SEV18U = txtCost_SEV18Uorf.Text : _
            sCost_SEV19U = txtCost_SEV19Uorf.Text : sSUMSALLU = txtCost_SUMSALLUorf.Text
        End If
        ' The check returns "add" when no type-0 row exists and "edit" otherwise. Any other result
        ' matches neither case, so b_tRender stays False and the error path below runs.
        Select Case ClsBusiness.Lc_Business.ChkDataTableM_SERVICEITEM(reg.ECLAIM_NO, "0")
            Case "add"
                b_tRender = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM(reg.ECLAIM_NO, reg.HCODE, "0", sCost_SEV01, sCost_SEV02, sCost_SEV03, sCost_SEV04, sCost_SEV05, sCost_SEV06, _
                        sCost_SEV07, sCost_SEV08, sCost_SEV09, sCost_SEV10, sCost_SEV11, sCost_SEV12, _
                        sCost_SEV13, sCost_SEV14, sCost_SEV15, sCost_SEV16, sCost_SEV17, sCost_SEV18, _
                        sCost_SEV19, sCost_PPCom, sPROP_DISC, sCLAIM_DRUG_OTHER, sSUMSALL, sCHARGE_SELF, sCHARGE_RULE, sCLAIM_SOCIAL)


            Case "edit"
                b_tRender = clsBusinessEntity.Lc_BusinessEntity.UpdateTables_M_SERVICEITEM(reg.ECLAIM_NO, reg.HCODE, sTypeUser, sCost_SEV01, sCost_SEV02, sCost_SEV03, sCost_SEV04, sCost_SEV05, sCost_SEV06, _
                    sCost_SEV07, sCost_SEV08, sCost_SEV09, sCost_SEV10, sCost_SEV11, sCost_SEV12, _
                    sCost_SEV13, sCost_SEV14, sCost_SEV15, sCost_SEV16, sCost_SEV17, sCost_SEV18, _
                    sCost_SEV19, sCost_PPCom, sPROP_DISC, sCLAIM_DRUG_OTHER, sSUMSALL, sCHARGE_SELF, sCHARGE_RULE, sCLAIM_SOCIAL)

        End Select
        ' Row 0 must be stored before row 1 is attempted. The method returns False so the caller
        ' can abort the rest of the save.
        If b_tRender = False Then
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ค่าบริการ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If


        ' Same add-or-edit choice for the type-1 row, using the same claim number.
        Select Case ClsBusiness.Lc_Business.ChkDataTableM_SERVICEITEM(reg.ECLAIM_NO, "1")
            Case "add"
                ' Row 1 has no PPCom, discount, drug, charge or social values, so those positions
                ' are sent as empty strings rather than "0".
                b_tRender = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM(reg.ECLAIM_NO, reg.HCODE, "1", sCost_SEV01U, sCost_SEV02U, sCost_SEV03U, sCost_SEV04U, sCost_SEV05U, sCost_SEV06U, _
                        sCost_SEV07U, sCost_SEV08U, sCost_SEV09U, sCost_SEV10U, sCost_SEV11U, sCost_SEV12U, _
                        sCost_SEV13U, sCost_SEV14U, sCost_SEV15U, sCost_SEV16U, sCost_SEV17U, sCost_SEV18U, _
                        sCost_SEV19U, "", "", "", sSUMSALLU, "", "", "")

            Case "edit"
                b_tRender = clsBusinessEntity.Lc_BusinessEntity.UpdateTables_M_SERVICEITEM(reg.ECLAIM_NO, reg.HCODE, "1", sCost_SEV01U, sCost_SEV02U, sCost_SEV03U, sCost_SEV04U, sCost_SEV05U, sCost_SEV06U, _
                    sCost_SEV07U, sCost_SEV08U, sCost_SEV09U, sCost_SEV10U, sCost_SEV11U, sCost_SEV12U, _
                    sCost_SEV13U, sCost_SEV14U, sCost_SEV15U, sCost_SEV16U, sCost_SEV17U, sCost_SEV18U, _
                    sCost_SEV19U, "", "", "", sSUMSALLU, "", "", "")

        End Select
        If b_tRender = False Then
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ค่าบริการ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Return False
        End If

        ' Reached only when both the type-0 and type-1 writes returned True.
        Return True
    End Function


    ''' <summary>
    ''' Replaces every special-diagnosis row of the claim with the current contents of
    ''' lviServiceDetail, so any row removed on screen disappears from storage. The result of the
    ''' delete is not checked, and the inserts run regardless of it.
    ''' </summary>
    Public Function Save_SpecialDiag(ByRef reg As RegisterData)

        Dim rtn As Boolean = False
        clsBusinessEntity.Lc_BusinessEntity.DelTables_M_SpecialDiag(reg.ECLAIM_NO)


        ' When the list is Nothing, the delete above still ran and the method returns True, which
        ' leaves the claim with no special-diagnosis rows.
        If Not lviServiceDetail Is Nothing Then

            ' Each ListView item must carry at least nine sub-items in a fixed column order; a
            ' shorter item throws here, and this method does not catch it.
            For Each lvi As System.Windows.Forms.ListViewItem In lviServiceDetail

                Dim ECLAIM_NO As String = reg.ECLAIM_NO
                Dim HCODE As String = reg.HCODE
                Dim INVESTIGATION As String = lvi.SubItems(0).Text
                Dim DIAG_TYPE As String = lvi.SubItems(1).Text
                Dim DIAGCODE As String = lvi.SubItems(2).Text
                Dim SPECIAL_PPCODE As String = lvi.SubItems(3).Text
                Dim DATE_DIAG As String = lvi.SubItems(4).Text
                Dim CLAIM_PRICE As String = lvi.SubItems(5).Text
                Dim TIME_DIAG As String = lvi.SubItems(6).Text
                Dim REPEAT_NO As String = lvi.SubItems(7).Text
                Dim DF_DIAG_Type As String = lvi.SubItems(8).Text

                ' The argument order differs from the column order. Time (column 6) goes third,
                ' and the price and repeat number go last, so a change to the columns must be
                ' mirrored here.
                rtn = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SpecialDiag(ECLAIM_NO, HCODE, TIME_DIAG, INVESTIGATION, DIAG_TYPE, DIAGCODE, DATE_DIAG, SPECIAL_PPCODE, DF_DIAG_Type, CLAIM_PRICE, REPEAT_NO)

                ' The loop stops at the first failed insert. Rows inserted before it remain, and
                ' rows after it are never written, so storage then holds only part of the list.
                If rtn = False Then
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลเกี่ยวกับการตรวจวินิจฉัย ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return False
                End If

            Next


        End If

        Return True

    End Function


    ''' <summary>
    ''' Mirrors the typed hospital number into the header label on every keystroke.
    ''' </summary>
    Private Sub txtHN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHN.TextChanged

        lblHN.Text = txtHN.Text

    End Sub

    Private Sub txtFname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFname.TextChanged

        lblFirstName.Text = txtFname.Text

    End Sub

    Private Sub txtLname_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLname.TextChanged

        lblLastName.Text = txtLname.Text

    End Sub

    ''' <summary>
    ''' On Enter or Tab this looks up the typed hospital number and fills the patient fields from
    ''' the first matching row. When nothing is found, the fields keep their current values, but
    ''' focus still moves to the ID card box.
    ''' </summary>
    Private Sub txtHN_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHN.KeyDown

        Try
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                ' ChkEmptyControl decides whether the lookup may run. When it returns False, focus
                ' stays on this box.
                If Not ChkEmptyControl(sender) Then Exit Sub

                Dim dtPatient As DataTable = ClsBusiness.Lc_Business.FnTableRegisterData(sender.text)

                If dtPatient.Rows.Count > 0 Then
                    With dtPatient.Rows(0)

                        ' The title is selected only on an exact text match with TITLES. When no
                        ' item matches, the previous title selection is kept.
                        For i As Integer = 0 To cboTitle_Name.Items.Count - 1
                            If cboTitle_Name.Items(i).ToString = .Item("TITLES").ToString Then
                                cboTitle_Name.SelectedIndex = i
                                Exit For
                            End If
                        Next

                        txtFname.Text = .Item("FNAME").ToString
                        txtLname.Text = .Item("LNAME").ToString
                        dateBirth.Text = clsFunction.StrofDate(.Item("DOB").ToString)
                        ' Marks the birth date as set after it is filled programmatically, so the
                        ' date handlers treat it as real input.
                        dateBirth.IsNullDate = False
                        txtID_Card.Text = .Item("PID").ToString

                        cboStatus.SelectedValue = .Item("MARRY_STATUS").ToString
                        cboNation.SelectedValue = .Item("NATIONS").ToString
                        cboOccupa.SelectedValue = .Item("OCCUPA").ToString
                        ' Hmain is only applied when non-blank. clsFunction splits it into a code
                        ' and a name, and the pick-list grid is hidden because a value is already
                        ' chosen.
                        Dim sTmain As String = .Item("Hmain").ToString.Trim
                        If sTmain <> "" Then
                            Me.txtHmain.Text = clsFunction.getCode(sTmain)
                            Me.dvgDisplayHmain.Visible = False
                            Me.txtHmainName.Text = clsFunction.getName(sTmain)
                            Me.txtProvinceHmain.Text = .Item("PROHMAIN").ToString
                            Me.txtHmainZone.Text = .Item("PROZONE").ToString
                        End If
                    End With

                End If
                txtID_Card.Focus()
                txtID_Card.SelectAll()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Enter advances to the last name once the box passes the empty check. Backspace in an already
    ''' empty box steps back to the title combo and opens its list.
    ''' </summary>
    Private Sub txtFname_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFname.KeyDown

        If e.KeyCode = Keys.Enter Then

            If Not ChkEmptyControl(sender) Then
                Exit Sub
            Else
                txtLname.Focus()
            End If

        ElseIf e.KeyCode = Keys.Back Then

            If txtFname.Text = "" Then
                cboTitle_Name.Focus()
                cboTitle_Name.DroppedDown = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles both name boxes. Digits are swallowed unless ProgrammmerVersion is True, so "Som1"
    ''' cannot be typed but pasted text is not filtered.
    ''' </summary>
    Private Sub txtFname_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFname.KeyPress, txtLname.KeyPress

        Try
            If ProgrammmerVersion = False Then
                If e.KeyChar >= "0" And e.KeyChar <= "9" Then e.Handled = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter advances to the birth date after the empty check. Backspace in an empty box returns
    ''' focus to the first name.
    ''' </summary>
    Private Sub txtLname_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLname.KeyDown

        If e.KeyCode = Keys.Enter Then
            If Not ChkEmptyControl(sender) Then
                Exit Sub
            Else
                dateBirth.Focus()
            End If
        ElseIf e.KeyCode = Keys.Back Then
            If txtLname.Text = "" Then
                txtFname.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' On Enter, a future birth date is rejected and focus stays on the date. Otherwise, an empty
    ''' date unlocks the year and month boxes for a manually entered age. A real date locks them
    ''' and, if an admit date exists, recomputes the age from the two dates.
    ''' </summary>
    Private Sub dateBirth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dateBirth.KeyDown

        If e.KeyCode = Keys.Enter Then
            If dateBirth.Value > Today Then
                MessageBox.Show("คุณป้อนข้อมูลวันเดือนปีเกิด เกินวันที่ปัจจุบัน กรุณาป้อนวันเดือนปีเกิดอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dateBirth.Focus()
            Else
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

                    If dateAdmit.IsNullDate = False Then CalculaBirth(dateBirth.Text, dateAdmit.Text)
                    txtKgm.Focus()

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs for every text change, including programmatic ones such as the lookup fill. A set date
    ''' recomputes age when an admit date exists, then runs CheckAge and CheckANC. An empty date
    ''' unlocks only the year box, not the month box.
    ''' </summary>
    Private Sub dateBirth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateBirth.TextChanged
        If dateBirth.IsNullDate = True Then
            txtYear.ReadOnly = False
        Else
            If dateAdmit.IsNullDate = False Then CalculaBirth(dateBirth.Text, dateAdmit.Text)
            txtYear.ReadOnly = True
            CheckAge()
            CheckANC()
        End If
    End Sub

    ''' <summary>
    ''' An empty pregnancy date lets the ANC age be typed by hand. A set date changes nothing here.
    ''' </summary>
    Private Sub DateGnant_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateGnant.TextChanged
        If DateGnant.IsNullDate = True Then
            txt_ageANC.ReadOnly = False
        Else

        End If
    End Sub


    ''' <summary>
    ''' Digit keys give type-ahead by code. The typed digits accumulate in AccessibleDescription,
    ''' which serves as the buffer, and the first item starting with the buffer is selected. For
    ''' example, "1" then "2" selects the first item beginning "12". If a further "9" finds no
    ''' "129", the buffer restarts as "9". When no item starts with "9" either, the selection is
    ''' cleared. Non-digit keys fall through to the combo's default handling.
    ''' </summary>
    Private Sub cboOccupa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboOccupa.KeyPress

        If Char.IsNumber(e.KeyChar) = False Then Exit Sub
        e.Handled = True
        Dim i As Integer
        ' The buffer is never cleared elsewhere in this class, so digits from an earlier visit to
        ' the combo are prefixed to new ones.
        cboOccupa.AccessibleDescription &= e.KeyChar
        i = cboOccupa.FindString(cboOccupa.AccessibleDescription)
        If i = -1 Then
            cboOccupa.AccessibleDescription = CStr(e.KeyChar)
            cboOccupa.SelectedIndex = cboOccupa.FindString(CStr(e.KeyChar))
        Else
            cboOccupa.SelectedIndex = i
        End If
    End Sub

    Private Sub txtKgm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKgm.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboStatus.Focus()
            cboStatus.DroppedDown = True
        End If
    End Sub

    ''' <summary>
    ''' Allows digits, backspace and a single decimal point. For example, typing "." into "12.5" is
    ''' blocked, while "." into "12" is accepted.
    ''' </summary>
    Private Sub txtKgm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKgm.KeyPress
        Dim e1 As Integer
        e1 = Asc(e.KeyChar)
        '48-57 = 0-9, 8 = backspace
        If (e1 >= 48 AndAlso e1 <= 57) OrElse _
           e1 = 8 Then
            Exit Sub
        ElseIf e1 = 46 Then 'full stop- .
            If InStr(txtKgm.Text, ".") > 0 Then e.Handled = True
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Normalises the weight when focus leaves the box. A fractional value is shown with three
    ''' decimals, so "2.5" becomes "2.500". A whole value of 300 or more is treated as grams and
    ''' converted, so "3500" becomes "3.500". Any conversion error, such as an empty box, is ignored
    ''' and the text is left as it was.
    ''' </summary>
    Private Sub txtKgm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtKgm.Leave

        Try

            If Math.Ceiling(CDbl(sender.text)) <> CDbl(sender.text) Then

                sender.text = CDbl(sender.text).ToString("0.000")
                'ลงทัศนิยม 3 ตำแหน่ง
            End If

            ' CInt rounds the already formatted text. For example, "2.500" gives 2, which is below
            ' 300, so it is not divided.
            If CInt(sender.text) >= 300 Then
                sender.text = (CDbl(sender.text) / 1000).ToString("0.000")

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' On Enter this validates the admit date before moving focus to the admit time. A future date
    ''' keeps focus on the admit date. A birth date later than the admit date sends focus to the
    ''' birth date. Both of these cases exit before the age is recalculated.
    ''' </summary>
    Private Sub dateAdmit_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dateAdmit.KeyDown

        Dim SDATE As String
        Try

            If e.KeyCode = Keys.Enter Then

                If dateAdmit.Value > Today Then
                    MessageBox.Show("คุณป้อนข้อมูลวันเดือนปี วันที่เข้ารับบริการ เกินวันที่ปัจจุบัน กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dateAdmit.Focus()
                    Exit Sub
                ElseIf dateBirth.IsNullDate = False Then 'กรณีวันที่เข้ารับการรักษา น้อยกว่าวันที่เกิด
                    If dateAdmit.Value < dateBirth.Value Then
                        MessageBox.Show("คุณป้อนข้อมูลวันเดือนปีเกิด หลังวันที่เข้ารับบริการ กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dateBirth.Focus()
                        Exit Sub
                    End If
                End If

                ' Without a birth date, the year box is unlocked for manual entry of the age. With
                ' one, the age is recomputed and checked, and both boxes are locked.
                If dateBirth.IsNullDate = True And dateAdmit.IsNullDate = False Then
                    txtYear.ReadOnly = False
                    txtYear.BackColor = Color.FromKnownColor(KnownColor.Window)
                    txtMonth.BackColor = Color.FromKnownColor(KnownColor.Window)
                Else

                    If dateBirth.Text <> "" Then
                        CalculaBirth(dateBirth.Text, dateAdmit.Text)
                        CheckAge()
                    End If
                    txtYear.ReadOnly = True
                    txtMonth.ReadOnly = True
                    txtYear.BackColor = Color.FromKnownColor(KnownColor.Control)
                    txtMonth.BackColor = Color.FromKnownColor(KnownColor.Control)
                End If

                txtTimeAdmit.Focus()
                txtTimeAdmit.SelectAll()
                SDATE = clsFunction.DateofStr(dateAdmit.Text)

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Repeats the date checks whenever the value changes. It is skipped while the date is empty or
    ''' the control is disabled, so programmatic changes made while it is disabled do not trigger
    ''' the messages or the button toggling below.
    ''' </summary>
    Private Sub dateAdmit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateAdmit.ValueChanged

        Try

            If dateAdmit.IsNullDate = True Or dateAdmit.Enabled = False Then Exit Sub

            If dateAdmit.Value > Today Then
                MessageBox.Show("คุณป้อนข้อมูลวันเดือนปี วันที่เข้ารับบริการ เกินวันที่ปัจจุบัน กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                dateAdmit.Focus()
                Exit Sub
            ElseIf dateBirth.IsNullDate = False Then 'กรณีวันที่เข้ารับการรักษา น้อยกว่าวันที่เกิด
                If dateAdmit.Value < dateBirth.Value Then
                    MessageBox.Show("คุณป้อนข้อมูลวันเดือนปีเกิด หลังวันที่เข้ารับบริการ กรุณาป้อนวันเดือนปีอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dateBirth.Focus()
                    Exit Sub
                End If
            End If

            If dateBirth.Text <> "" Then
                CalculaBirth(dateBirth.Text, dateAdmit.Text)
                CheckAge()
            Else
            End If
            Dim SDATE As String = clsFunction.DateofStr(dateAdmit.Text)

            ' Only UCS and SSS rights change finder visibility here. Both comparisons are exact
            ' string matches on Right_id.
            If cboMainInscl.Right_id = "UCS" Then
                ControlSev1315()
                ' The admit date is compared as a string against a fixed cutoff. This follows date
                ' order only while DateofStr returns equal-length digit strings with the year
                ' first.
                If clsFunction.DateofStr(dateAdmit.Text) >= "25630302" Then  'PP ไอซียู
                    cmdFindIcuVisible(True)
                Else
                    cmdFindIcuVisible(False)
                    ' Before the cutoff, the ICU finder is hidden and the two related cost fields
                    ' are zeroed in both the main and the "U" panels, so stale amounts are not
                    ' saved by Save_serviceitem.
                    Me.txtCost_SEV03.Text = "0.00"
                    Me.txtCost_SEV03U.Text = "0.00"

                    Me.txtCost_SEV04.Text = "0.00"
                    Me.txtCost_SEV04U.Text = "0.00"
                End If
            End If
            If cboMainInscl.Right_id = "SSS" Then 'PP ยา
                If clsFunction.DateofStr(dateAdmit.Text) >= "25630302" Then
                    cmdFindIcuVisible(True)
                    cmdFindDrugVisible(True)
                Else
                    cmdFindIcuVisible(False)
                    cmdFindDrugVisible(False)
                End If
            End If
            ' Runs for every right once the validation checks above have passed.
            CheckPAGE()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
