' Keeps an outpatient registration form consistent as the user types: the admit date drives the
' diagnosis and procedure dates, the age, the demand list, the project list and which extra
' buttons show. Chains of TextChanged handlers roll cost boxes up into running totals. Part-cost
' boxes feed txtSUMS_HC, and its handler recomputes the overall cost and calls
' CalculateServiceCost. Cancer-formula lookup flows from txtCaFormula through SearchCA into the
' dgvCaSearch grid, then SelectCa or the search dialog fills the formula fields, and SearchDose
' sets up dose, unit, rate and quantity. Enter-key handlers move focus through the fields in entry
' order.
Option Strict Off
Option Explicit On

Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity

Partial Public Class frmRegis_OPD
    Inherits PatientForm

#Region "DateICD - Compare admit date"
    Private Sub dateAdmit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateAdmit.TextChanged
        Try
            ' A cleared admit date also clears both coding dates, and nothing else on the form is
            ' recalculated in that case.
            If (dateAdmit.IsNullDate) Then
                DateICD10.IsNullDate = True
                DateICDCM.IsNullDate = True
            Else
                ' The date is converted once into the string form that the demand and project
                ' lookups expect. The same value is used for both so they filter on the same day.
                Dim dtStr As String = clsFunction.DateofStr(dateAdmit.Text)
                ' The demand list is cleared and refilled further down, so the old index is
                ' kept here and restored afterwards. If the new list is shorter, entry 0 is
                ' picked instead.
                Dim cboAEIdx As Integer = cboAE.SelectedIndex
                Call ControlSev67()
                lblMTTMonth.Text = clsFunction.ChrMonth(dateAdmit.Value.Month)
                If cboMainInscl.Right_id = "SSS" Then
                    ' For the SSS right, the HC07 day count becomes the number of days in the
                    ' admit month (31 for a 31-day month). Its TextChanged handler then recomputes
                    ' the HC07 cost.
                    txtHC07_1.Text = DateTime.DaysInMonth(dateAdmit.Value.Year, dateAdmit.Value.Month)
                End If

                ' The diagnosis and procedure dates follow the admit date. checkDateProcedure
                ' later rejects a procedure date that differs from it.
                DateICD10.Text = dateAdmit.Text
                DateICDCM.Text = dateAdmit.Text
                DateICD10.IsNullDate = False
                DateICDCM.IsNullDate = False

                If dateBirth.Text <> "" Then
                    ' Age is recomputed only when a birth date exists, because CalculaBirth needs
                    ' a real date.
                    Call CalculaBirth(CDate(dateBirth.Text), dateAdmit.Text)
                    Call CheckAge()
                End If

                cboAE.Items.Clear()

                ' The demand choices depend on both the admit date and the main right, so the list
                ' is rebuilt on every admit-date change.
                Dim dt As DataTable = ClsBusiness.Lc_Business.LkTableDEMAND("", dtStr, cboMainInscl.Right_id)
                If dt.Rows.Count <> 0 Then
                    For i As Integer = 0 To dt.Rows.Count - 1
                        cboAE.Items.Add(dt.Rows(i).Item("name").ToString())
                    Next
                End If

                ' Worked case: old index 3 with 2 new items gives Math.Min(0, 1) = 0. An empty
                ' list gives Math.Min(0, -1) = -1, which leaves nothing selected rather than
                ' throwing.
                cboAE.SelectedIndex = If(cboAEIdx < cboAE.Items.Count, cboAEIdx, Math.Min(0, cboAE.Items.Count - 1))
                Call clearCA()
                Call ControlSev1315()
                Call Checksev12()
                If cboMainInscl.Right_id = "UCS" Then
                    ' The comparison is a string comparison of two 8-digit strings, which orders
                    ' them the same as the numbers would. Before the cutoff the ICU button is
                    ' hidden and the SEV03/SEV04 costs are forced to zero.
                    If clsFunction.DateofStr(dateAdmit.Text) >= "25630302" Then '"25630302"
                        Call cmdFindIcuVisible(True)
                    Else
                        Call cmdFindIcuVisible(False)
                        txtCost_SEV03.Text = "0.00"
                        txtCost_SEV03U.Text = "0.00"
                        txtCost_SEV04.Text = "0.00"
                        txtCost_SEV04U.Text = "0.00"
                    End If
                End If
                ' SSS uses the same cutoff, but it toggles the drug button together with the ICU
                ' button and leaves the costs untouched.
                If cboMainInscl.Right_id = "SSS" Then 'ถ้าเป็นประกันSSS
                    If clsFunction.DateofStr(dateAdmit.Text) >= "25630302" Then '"25630302"
                        Call cmdFindIcuVisible(True)
                        Call cmdFindDrugVisible(True)
                    Else
                        Call cmdFindIcuVisible(False)
                        Call cmdFindDrugVisible(False)
                    End If
                End If


                ' The project list is refiltered for the new date and right. The old index and the
                ' code of the old item (text before the first space) are kept so the selection can
                ' be checked afterwards.
                Dim prIdx As Integer = cboProjects.SelectedIndex
                Dim prStr() As String = Split(cboProjects.SelectedItem.ToString, " ")
                Call Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, dtStr)
                cboProjects.SelectedIndex = prIdx
                If cboProjects.SelectedIndex > 0 Then
                    Dim sValue() As String = Split(cboProjects.SelectedItem.ToString, " ")
                    ' Restoring the index can land on a different project once the list has
                    ' changed. If the code at that index no longer matches, selection falls back
                    ' to entry 0.
                    If sValue(0) <> prStr(0) Then
                        cboProjects.SelectedIndex = 0
                    End If
                End If

                CheckANC()


            End If

        Catch ex As Exception
            ' If any step above throws, both combos fall back to their first entry so the form is
            ' not left with a stale selection.
            If cboAE.Items.Count > 0 Then cboAE.SelectedIndex = 0
            cboProjects.SelectedIndex = 0
        End Try
    End Sub
#End Region

    Private Sub txtYear_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtYear.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                If Not txtYear.ReadOnly Then
                    ' Both conditions are checked, and a birth date is guessed from the typed age
                    ' only when none is entered yet and an admit date exists.
                    If dateBirth.IsNullDate = True And dateAdmit.IsNullDate = False Then
                        ' The guessed birthday is 1 July. Admit 10 Mar with age 30 is before 1
                        ' Jul, so birth is 1 Jul 31 years back. Admit 5 Sep with age 30 gives 1
                        ' Jul 30 years back.
                        Dim sd As New DateTime(dateAdmit.Value.Year, 7, 1)
                        If dateAdmit.Value < sd Then
                            dateBirth.Value = sd.AddYears(-clsFunction.CastInt(txtYear.Text) - 1)
                        Else
                            dateBirth.Value = sd.AddYears(-clsFunction.CastInt(txtYear.Text))
                        End If
                        dateBirth.IsNullDate = False
                    End If

                    CheckAge()
                End If

                chkRefer.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtInt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYear.KeyPress, txtICDCM_Exten.KeyPress
        ' Only the digits 0–9 (codes 48–57) and Backspace (8) get through; every other key is
        ' swallowed.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub chkRefer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRefer.CheckedChanged
        ' The referral hospital group and the referral code are editable only while the refer box
        ' is ticked.
        GroupBoxSubHmain_2.Enabled = chkRefer.Checked
        txtReferCode.Enabled = chkRefer.Checked
    End Sub

    Private Sub chkRefIn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkRef_1.KeyDown, chkRef_2.KeyDown, chkRef_3.KeyDown, chkRef_4.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtHmainRef.Focus()
        End If
    End Sub

    Private Sub chkRefOut_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkRef_5.KeyDown, chkRef_6.KeyDown, chkRef_7.KeyDown, chkRef_8.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on a referral-out box jumps to the second tab and starts diagnosis entry.
            TabControl1.SelectedIndex = 1
            txtICD10_1.Focus()
        End If
    End Sub

    Private Sub cboMainInscl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMainInscl.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkRefer.Focus()
        End If
    End Sub

    Private Sub txtOtherCard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOtherCard.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboTitle_Name.Focus()
            cboTitle_Name.DroppedDown = True
        End If
    End Sub

    ''' <summary>
    ''' The check passes when there is no admit date. Otherwise a procedure date that differs from
    ''' the admit date shows an error, puts focus on the procedure time box and returns False.
    ''' </summary>
    Public Overrides Function checkDateProcedure() As Boolean
        If Not dateAdmit.IsNullDate Then
            If DateICDCM.Value <> dateAdmit.Value Then
                MessageBox.Show("คุณป้อนข้อมูลวันที่ ไม่ตรงกับวันที่เข้ารับบริการ กรุณาป้อนวันที่ใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTimeICDCM.Focus()
                txtTimeICDCM.SelectAll()
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub txtCost_HC03_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCost_HC03.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboCMV.Focus()
            cboCMV.DroppedDown = True
        End If
    End Sub

    Private Sub txtHC01_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHC01_3.TextChanged, txtHC01_2.TextChanged, txtHC01_1.TextChanged, txtHC01_4.TextChanged
        Dim hc01_a As String = txtHC01_1.Text
        Dim hc01_b As String = txtHC01_2.Text
        Dim hc01_c As String = txtHC01_3.Text
        Dim hc01_d As String = txtHC01_4.Text
        ' The HC01 cost is two quantity-by-price pairs, for example 2 × 150 + 1 × 50 = 350.00. A
        ' box that cannot be parsed is taken as whatever CastDec returns for it.
        txtCost_HC01.Text = (clsFunction.CastDec(hc01_a) * clsFunction.CastDec(hc01_b) + clsFunction.CastDec(hc01_c) * clsFunction.CastDec(hc01_d)).ToString("#,##0.00")
    End Sub

    Private Sub txtCost_HC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCost_HC03.TextChanged, txtCost_HC01.TextChanged, txtCost_HC06.TextChanged, txtCost_HC05.TextChanged, txtCost_HC07.TextChanged, txtCost_HC08.TextChanged
        Dim cost_HC01 As String = txtCost_HC01.Text
        Dim cost_HC03 As String = txtCost_HC03.Text
        Dim cost_HC05 As String = txtCost_HC05.Text
        Dim cost_HC06 As String = txtCost_HC06.Text
        Dim cost_HC07 As String = txtCost_HC07.Text
        Dim cost_HC08 As String = txtCost_HC08.Text
        ' Writing txtSUMS_HC fires txtSUMS_HC_TextChanged, so any change to one part cost flows on
        ' to the overall cost.
        txtSUMS_HC.Text = (clsFunction.CastDec(cost_HC01) + clsFunction.CastDec(cost_HC03) + clsFunction.CastDec(cost_HC05) + clsFunction.CastDec(cost_HC06) + clsFunction.CastDec(cost_HC07) + clsFunction.CastDec(cost_HC08)).ToString("#,##0.00")
    End Sub

    Private Sub txtCost_HC06_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCost_HC06.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboOpenHeart.DroppedDown = True
        End If
    End Sub

    Private Sub cboOpenHeart_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboOpenHeart.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCost_OpenHeart.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An entry is rejected when no item is picked, or when the price text is literally "0.00". It
    ''' is also rejected when its code, the text before the first space, is already in the list.
    ''' </summary>
    Private Sub cmdAdd_OpenHeard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd_OpenHeart.Click
        Dim str() As String = Nothing
        Try
            If cboOpenHeart.Text = "" Then
                MessageBox.Show("ยังไม่ได้เลือกรายการ", "ตรวจสอบ")
                Return
            ElseIf txtCost_OpenHeart.Text = "0.00" Then
                MessageBox.Show("ยังไม่ได้กรอกราคา", "ตรวจสอบ")
                Return
            Else
                For i As Integer = 0 To lsvOPHeart.Items.Count - 1
                    If lsvOPHeart.Items(i).SubItems(0).Text = cboOpenHeart.Text.Split(" "c)(0) Then
                        MessageBox.Show("คุณเลือก การตรวจวินิจฉัยราคาแพงและหัตถการโรคหัวใจ  ซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        cboOpenHeart.Focus()
                        cboOpenHeart.DroppedDown = True
                        Exit Sub
                    End If
                Next
                Dim item As ListViewItem
                str = New String() {cboOpenHeart.Text.Split(" "c)(0), txtCost_OpenHeart.Text}
                item = New ListViewItem(str)
                ' The list stores only the code and the price text. calculate_opheart later
                ' rereads the price column to rebuild HC05.
                lsvOPHeart.Items.Add(item)
            End If
            calculate_opheart()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmdDel_OpenHeard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel_OpenHeart.Click
        Try
            ' The loop walks backwards because each removal shrinks SelectedItems. Walking
            ' forwards would skip items.
            For i As Integer = lsvOPHeart.SelectedItems.Count - 1 To 0 Step -1
                Dim item As ListViewItem = lsvOPHeart.SelectedItems(i)
                lsvOPHeart.Items.Remove(item)
            Next
            calculate_opheart()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdCal_OpenHeart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_OpenHeart.Click
        calculate_opheart()
    End Sub

    ''' <summary>
    ''' The heart item total is written to HC05, and that change cascades into the high-cost
    ''' sum. A price that cannot be read as a number counts as zero.
    ''' </summary>
    Public Sub calculate_opheart()
        Dim cost As Double
        Try
            For i As Integer = 0 To lsvOPHeart.Items.Count - 1
                Dim item As ListViewItem = lsvOPHeart.Items(i)
                cost += clsFunction.CastDbl(item.SubItems(1).Text)
            Next
            txtCost_HC05.Text = cost.ToString("#,##0.00")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtHC07_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHC07_1.TextChanged, txtHC07_2.TextChanged
        ' HC07 cost is days times the daily rate, for example 31 × 200 = 6200. The result is
        ' assigned without formatting, unlike HC01.
        txtCost_HC07.Text = clsFunction.CastDec(txtHC07_1.Text) * clsFunction.CastDec(txtHC07_2.Text)
    End Sub

    Private Sub txtHC08_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHC08_1.TextChanged, txtHC08_2.TextChanged
        txtCost_HC08.Text = clsFunction.CastDec(txtHC08_1.Text) * clsFunction.CastDec(txtHC08_2.Text)
    End Sub

    Private Sub txtSUMS_HC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSUMS_HC.TextChanged, txtCost_HCUorf.TextChanged, txtCost_HCU.TextChanged, txtSumCaRadio.TextChanged, txtLLPrice.TextChanged
        ' The overall cost is the part-cost sum plus the cancer/radio total plus txtLLPrice.
        ' txtCost_HCU and txtCost_HCUorf only retrigger the recalculation and are not added.
        txtCost_HC.Text = clsFunction.CastDec(txtSUMS_HC.Text) + clsFunction.CastDec(txtSumCaRadio.Text) + clsFunction.CastDec(txtLLPrice.Text)

        ' The copy is made before CalculateServiceCost runs, so that method sees the new total in
        ' both boxes.
        txtCost_HCorf.Text = txtCost_HC.Text

        Call CalculateServiceCost()
    End Sub

    Private Sub txtCost_HC02_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCost_HC02.TextChanged
        ' HC02 is treated as the "other" part of the cancer total, so it is copied over and the
        ' cancer sum is redone.
        txtSumCaOther.Text = txtCost_HC02.Text
        Call CalCaCost()
    End Sub

    Private Sub txtCost_CANonPro_TextChanged(sender As Object, e As EventArgs)
        Call CalCaCost()
    End Sub

    Private Sub CalCaCost()
        ' Nothing is recalculated until the cancer detail table exists.
        If Not dtHC_CA Is Nothing Then
            Dim rowCa As Double = 0.0
            Dim costCA As Double = 0.0
            Dim costRadio As Double = 0.0
            For Each row As EclaimDS.M_HC_CABREASTRow In dtHC_CA
                ' Rows whose protocol code is "-" count toward the radio total and all other rows
                ' toward the cancer total. For example, radio 1000 + cancer 3000 + other 500 puts
                ' 4500 in txtSumCaRadio, which then feeds the overall cost.
                If row.CAPCODE = "-" Then
                    costRadio += clsFunction.CastDbl(row.COST)
                Else
                    costCA += clsFunction.CastDbl(row.COST)
                End If
            Next
            rowCa = costRadio + costCA
            rowCa += clsFunction.CastDbl(txtSumCaOther.Text)
            txtSumCa.Text = costCA
            txtSumRadio.Text = costRadio
            txtSumCaRadio.Text = rowCa
        End If
    End Sub

#Region "Ca Value"

    Private Sub btnCASearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCASearch.Click
        ' The search year defaults to the current year and is replaced by the admit year when an
        ' admit date is entered.
        Dim cyear As String = Now.Year
        Dim checkdate As String = clsFunction.DateofStr(dateAdmit.Text)
        If Not dateAdmit.IsNullDate Then
            cyear = dateAdmit.Value.Year
        End If
        Dim frmCAS As New frmCASearch
        frmCAS.cyear = cyear
        frmCAS.checkdate = checkdate
        frmCAS.ShowDialog()
        If Not frmCAS.selectRow Is Nothing Then
            With frmCAS.selectRow
                ' The formula code is written first because its TextChanged handler blanks the
                ' name, protocol and group boxes. Filling them afterwards keeps the values from
                ' the dialog.
                txtCaFormula.Text = .Item("caf_claimcode")
                txtCAFNAME.Text = .Item("cafname")
                txtCaProtocol.Text = .Item("capcode").ToString()
                txtCapName.Text = .Item("capname").ToString()
                txtCaGroup.Text = .Item("cagcode").ToString()
                txtCagName.Text = .Item("cagname").ToString()
                ca_type = .Item("ca_type").ToString

            End With
            dgvCaSearch.Hide()
        End If
        frmCAS.Close()
        ' The dose lookup runs after the dialog even if nothing was chosen, using whatever formula
        ' code is in the box.
        SearchDose()
    End Sub

    Private Sub SearchCA(ByVal val As String)
        Dim cyear As String = Now.Year
        Dim checkdate As String = clsFunction.DateofStr(dateAdmit.Text)
        If Not dateAdmit.IsNullDate Then
            cyear = dateAdmit.Value.Year
        End If
        Dim dt As DataTable = Nothing
        dt = New DataTable
        ' The lookup filters on the text in the formula box, the admit date string and the year.
        dt = ClsBusiness.Lc_Business.FnCAFormula(txtCaFormula.Text, checkdate, cyear)
        If dt.Rows.Count <> 0 Then
            dgvCaSearch.Visible = True
            dgvCaSearch.DataSource = dt
            ' The column indexes assume the lookup's column order. Columns 2, 4 and 6 are hidden
            ' but stay bound, so SelectCa can still read them by name.
            With dgvCaSearch
                .Columns(0).Width = 100
                .Columns(1).Width = 200
                .Columns(2).Visible = False
                .Columns(3).Width = 200
                .Columns(4).Visible = False
                .Columns(5).Width = 100
                .Columns(6).Visible = False
            End With
        Else
            dgvCaSearch.DataSource = Nothing
            dgvCaSearch.Visible = False
        End If
        dt.Dispose()
    End Sub

    Private Sub SelectCa(ByVal row As Integer)
        Dim str As String = dgvCaSearch.Rows(row).Cells("cafname").Value.ToString

        Me.capCode = dgvCaSearch.Rows(row).Cells("capcode").Value.ToString
        Me.capName = dgvCaSearch.Rows(row).Cells("capname").Value.ToString
        Me.cagCode = dgvCaSearch.Rows(row).Cells("cagcode").Value.ToString
        Me.cagName = dgvCaSearch.Rows(row).Cells("cagname").Value.ToString
        Me.ca_type = dgvCaSearch.Rows(row).Cells("ca_type").Value.ToString
        ' The rate cost is reset so that no amount from a previous formula carries over.
        txtCaRateCost.Text = 0

        ' Setting the formula code fires txtCaFormula_TextChanged, which clears the detail boxes
        ' and searches again. The boxes are filled and the grid is hidden after that so the
        ' selection wins.
        txtCaFormula.Text = dgvCaSearch.Rows(row).Cells("caf_claimcode").Value.ToString
        txtCAFNAME.Text = str
        txtCaGroup.Text = Me.cagCode
        txtCagName.Text = Me.cagName
        txtCaProtocol.Text = Me.capCode
        txtCapName.Text = Me.capName
        dgvCaSearch.Hide()
        dgvCaSearch.DataSource = Nothing

        SearchDose()
    End Sub
    Private Sub SearchDose()
        Dim dt As DataTable
        ' The dose rows come from the formula code, the admit year and the type saved at
        ' selection. Only the first row decides input type, unit, rate, total dose and strength.
        dt = ClsBusiness.Lc_Business.FnCADose(txtCaFormula.Text, clsFunction.GETYear(dateAdmit.Value), ca_type)
        If dt.Rows.Count = 0 Then

            Me.cboCaDose.Enabled = False
            Me.txtCaQty.Focus()
        Else


            ' Input type "C" fixes the quantity at 1, makes it read-only and disables the dose
            ' list. Otherwise the quantity starts at 1 but stays editable.
            If dt.Rows(0).Item("input_type").ToString = "C" Then
                Me.cboCaDose.Enabled = False
                Me.txtCaQty.Text = 1
                Me.txtCaQty.ReadOnly = True

            Else
                If dt.Rows(0).Item("Dose").ToString <> "" Then
                    Me.cboCaDose.Enabled = True
                End If
                Me.txtCaQty.Text = 1
                Me.txtCaQty.ReadOnly = False
            End If

            Me.cboCaDose.DataSource = dt
            Me.cboCaDose.DisplayMember = "Dose"

            Me.txtCA_Unit.Text = dt.Rows(0).Item("caf_unit").ToString 'Unit
            Me.txtCACost.Text = dt.Rows(0).Item("caf_rate").ToString
            Me.txtTOTDOSE.Text = dt.Rows(0).Item("TOTDOSE").ToString & "_" & dt.Rows(0).Item("TOTDOSE_UNIT").ToString
            Me.txtSTRENGTH.Text = dt.Rows(0).Item("STRENGTH").ToString & "_" & dt.Rows(0).Item("STRENGTH_UNIT").ToString
            ' Focus opens the dose list only when there is a real choice (more than one row).
            ' Otherwise it moves to the rate box when quantity is fixed, or to the quantity box
            ' when it is not.
            If Me.cboCaDose.Enabled = True And dt.Rows.Count > 1 Then
                Me.cboCaDose.DroppedDown = True
                Me.cboCaDose.Focus()
            Else
                If Me.txtCaQty.ReadOnly = True Then
                    Me.txtCaRateCost.Focus()
                Else
                    Me.txtCaQty.Focus()
                End If
            End If

        End If
    End Sub

    Private Sub txtCaFormula_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCaFormula.TextChanged
        Try

            ' Every edit of the code invalidates the previously picked formula, so its details and
            ' dose list are cleared before any new lookup.
            txtCAFNAME.Text = ""
            txtCaProtocol.Text = ""
            txtCapName.Text = ""
            txtCaGroup.Text = ""
            txtCagName.Text = ""
            txtCA_Unit.Text = ""
            txtSTRENGTH.Text = ""
            txtTOTDOSE.Text = ""
            Me.cboCaDose.DataSource = Nothing
            Me.cboCaDose.Enabled = False
            ' An empty code, or one that fails IsValidSqlParam, hides the grid and skips the
            ' database lookup.
            If txtCaFormula.Text = "" Or Not clsFunction.IsValidSqlParam(txtCaFormula.Text) Then
                dgvCaSearch.DataSource = Nothing
                dgvCaSearch.Visible = False

                Exit Sub
            End If

            Call SearchCA(txtCaFormula.Text)
        Catch ex As Exception
            MsgBox(clsFunction.ExceptionHelper(ex))
        End Try
    End Sub

    Private Sub txtCaFormula_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCaFormula.KeyDown
        Try


            If e.KeyCode = Keys.Enter Then
                ' Enter with no matches clears the code. Otherwise it takes the grid's current
                ' row.
                If dgvCaSearch.Rows.Count = 0 Then
                    txtCaFormula.Text = ""
                    Exit Sub

                Else
                    Dim curRow As Integer = dgvCaSearch.CurrentRow.Index
                    If (e.KeyCode = Keys.Enter) Then
                        SelectCa(curRow)

                    End If
                End If
            ElseIf e.KeyCode = Keys.Down Then
                If txtCaFormula.Text = "" Then
                    ' Down on an empty box loads the unfiltered list before focus moves into the
                    ' grid.
                    SearchCA("")
                End If
                dgvCaSearch.Focus()
            End If

        Catch ex As Exception

            MsgBox(clsFunction.ExceptionHelper(ex))
        End Try
    End Sub

    Private Sub txtCaFormula_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCaFormula.Leave
        ' Leaving the box for anywhere except the grid while results are showing picks the current
        ' row automatically.
        If Not dgvCaSearch.Focused Then
            If dgvCaSearch.Visible = True Then
                SelectCa(dgvCaSearch.CurrentRow.Index)
                txtCaRateCost.Focus()
            End If

        End If
    End Sub

    Private Sub dgvCAFormula_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCaSearch.CellDoubleClick
        If e.RowIndex >= 0 Then SelectCa(e.RowIndex)
    End Sub

    Private Sub dgvCAFormula_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvCaSearch.KeyDown
        ' When the grid has no rows, any key moves on to quantity and clears the code, which also
        ' resets the detail boxes.
        If dgvCaSearch.Rows.Count = 0 Then
            txtCaQty.Focus()
            dgvCaSearch.Visible = False
            txtCaFormula.Text = ""


        Else
            Dim curRow As Integer = dgvCaSearch.CurrentRow.Index
            ' Both Enter and Tab confirm the current row.
            If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab) Then
                SelectCa(curRow)

            End If
        End If

    End Sub

    Private Sub btnCaAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaAdd.Click
        AddCa()
    End Sub
#End Region

End Class
