' Drives the cost-entry parts of the outpatient registration form. Most "find" buttons follow the
' same flow. The current cost and unit text is copied into the shared EclaimModule.Reg fields, a
' calculator dialog is opened modally with the insurance right, the visit date and a read-only
' flag, and whatever Reg holds when the dialog closes is copied back into the boxes. The
' visibility helpers pair each calculator button with its cost boxes, so a shown button usually
' locks the boxes and a hidden one unlocks them. The remaining handlers filter insurance lists,
' keep the ANC inputs in range, and enable panels by right and date.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components
Imports System.Windows.Forms
Partial Public Class frmRegis_OPD
    Inherits PatientForm

    ''' <summary>
    ''' Refuses to open unless the visit date converts to a non-empty string. It seeds the
    ''' SEV03/SEV04 values so the drug catalog sees the current amounts. Unlike the other
    ''' calculators, it copies nothing back into the boxes after the dialog closes and calls
    ''' UpdateDrugCost instead.
    ''' </summary>
    Private Sub btnFindDrugF7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFindDrug.Click
        Try
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub

            End If
            EclaimModule.Reg.SEV03 = txtCost_SEV03.Text
            EclaimModule.Reg.SEV03U = txtCost_SEV03U.Text
            EclaimModule.Reg.SEV04 = txtCost_SEV04.Text
            EclaimModule.Reg.SEV04U = txtCost_SEV04U.Text
            Dim patFrm As New frmDrugCatalog
            patFrm.PersonType = "O"
            ' Dialogs open read-only whenever saving is disabled, so a record that cannot be saved
            ' cannot be changed through a calculator either.
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            ' This dialog gets dateAdmit.Text (dd/MM/yyyy), as the ICU and SEV dialogs do; the
            ' medical-supply dialog gets DateofStr of the text.
            patFrm.gdate = dateAdmit.Text
            patFrm.maininscl = cboMainInscl.Right_id
            ' ShowDialog does not dispose the form when it closes, hence the explicit Dispose
            ' after the call.
            patFrm.ShowDialog()
            patFrm.Dispose()
            UpdateDrugCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike its siblings, this handler does not check the visit date first, so an empty date
    ''' reaches the dialog as whatever DateofStr returns for it. DefaultUse is fixed to "2" for this
    ''' outpatient form.
    ''' </summary>
    Private Sub cmdFindInstrument2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindMedsup.Click
        Try
            EclaimModule.Reg.SEV05 = txtCost_SEV05.Text
            EclaimModule.Reg.SEV05U = txtCost_SEV05U.Text
            Dim medSupFrm As New frmCalculateMedSupply
            medSupFrm.maininscl = cboMainInscl.Right_id
            medSupFrm.DefaultUse = "2"
            medSupFrm.gdate = clsFunction.DateofStr(dateAdmit.Text)
            medSupFrm.ReadonlyMode = Not cmdSave.Enabled
            medSupFrm.ShowDialog()
            ' The boxes are read back only after ShowDialog returns, so they take whatever SEV05
            ' values the dialog left in Reg.
            txtCost_SEV05.Text = EclaimModule.Reg.SEV05
            txtCost_SEV05U.Text = EclaimModule.Reg.SEV05U
            medSupFrm.Dispose()
        Catch ex As Exception
            ' Only the stack trace is shown here, not the exception message, whereas most other
            ' handlers show ex.ToString.
            MsgBox(ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Seeds Reg.SEV01 from the main ICU boxes, runs the ICU calculator, and writes the result back
    ''' to the same boxes.
    ''' </summary>
    Private Sub cmdFindIcu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindIcu.Click
        Try
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub

            End If
            EclaimModule.Reg.SEV01 = txtCost_SEV01.Text
            EclaimModule.Reg.SEV01U = txtCost_SEV01U.Text
            Dim icuFrm As New frmCalculateICU
            icuFrm.maininscl = cboMainInscl.Right_id
            icuFrm.gdate = dateAdmit.Text
            icuFrm.ReadonlyMode = Not cmdSave.Enabled
            icuFrm.ShowDialog()
            txtCost_SEV01.Text = EclaimModule.Reg.SEV01
            txtCost_SEV01U.Text = EclaimModule.Reg.SEV01U
            icuFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same frmCalculateICU and the same Reg.SEV01/SEV01U slots as cmdFindIcu_Click, but
    ''' reads and writes the "orf" boxes. Because the two buttons share Reg, each one must reseed
    ''' Reg before opening the dialog.
    ''' </summary>
    Private Sub cmdOrfFindIcu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrfFindIcu.Click
        Try
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub

            End If
            EclaimModule.Reg.SEV01 = txtCost_SEV01orf.Text
            EclaimModule.Reg.SEV01U = txtCost_SEV01Uorf.Text
            Dim icuFrm As New frmCalculateICU
            icuFrm.maininscl = cboMainInscl.Right_id
            icuFrm.gdate = dateAdmit.Text
            icuFrm.ReadonlyMode = Not cmdSave.Enabled
            icuFrm.ShowDialog()
            txtCost_SEV01orf.Text = EclaimModule.Reg.SEV01
            txtCost_SEV01Uorf.Text = EclaimModule.Reg.SEV01U
            icuFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Runs after the document number passes validation, so the insurance lists are rebuilt each
    ''' time the user leaves that box with a valid entry.
    ''' </summary>
    Private Sub txtDocno_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocno.Validated
        filterRelateInscl()
    End Sub
    ''' <summary>
    ''' When the document number is blank, both insurance combos are emptied by dropping their data
    ''' sources. Otherwise cboInscl is filtered by the main right and cboRelateInscl is refilled
    ''' through Helper.
    ''' </summary>
    Private Sub filterRelateInscl()
        If txtDocno.Text.Trim <> "" Then
            Helper.filterInscl(cboInscl, cboMainInscl.Right_id)
            Helper.filterRelateInscl(cboRelateInscl)
        Else
            Me.cboInscl.DataSource = Nothing
            Me.cboRelateInscl.DataSource = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Pulls the grid above overlapping controls each time it becomes visible, so it is not hidden
    ''' behind them.
    ''' </summary>
    Private Sub dvgDisplayHmain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dvgDisplayHmain.VisibleChanged
        If Me.dvgDisplayHmain.Visible = True Then
            dvgDisplayHmain.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Repeats the locking rule of cmdFindIcuVisible, because the event also fires when
    ''' cmdFindIcu's visibility is changed elsewhere. While the button shows, UCS and SSS keep the
    ''' ICU boxes editable and every other right gets grey read-only boxes. While it is hidden, the
    ''' boxes are always editable.
    ''' </summary>
    Private Sub cmdFindIcu_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindIcu.VisibleChanged
        If Me.cmdFindIcu.Visible = True Then
            ''เฉพาะ UCS และ SSS ที่ต้องให้มี ICU อัตโนมัติ
            If cboMainInscl.Right_id = "UCS" Or cboMainInscl.Right_id = "SSS" Then
                Me.txtCost_SEV01.ReadOnly = False
                Me.txtCost_SEV01U.ReadOnly = False
                Me.txtCost_SEV01.BackColor = color1
                Me.txtCost_SEV01U.BackColor = color1
            Else
                Me.txtCost_SEV01.ReadOnly = True
                Me.txtCost_SEV01U.ReadOnly = True
                Me.txtCost_SEV01.BackColor = Color.Gainsboro
                Me.txtCost_SEV01U.BackColor = Color.Gainsboro
            End If
        Else
            Me.txtCost_SEV01.ReadOnly = False
            Me.txtCost_SEV01U.ReadOnly = False
            Me.txtCost_SEV01.BackColor = color1
            Me.txtCost_SEV01U.BackColor = color1
        End If
    End Sub
    ''' <summary>
    ''' A shown medical-supply button makes the SEV05 boxes read-only and grey, so their values come
    ''' only from the calculator. A hidden button lets them be typed directly with color1.
    ''' </summary>
    Private Sub cmdFindMedsupVisible(ByVal visible As Boolean)
        If visible = True Then
            Me.cmdFindMedsup.Show()
            Me.txtCost_SEV05.ReadOnly = True
            Me.txtCost_SEV05U.ReadOnly = True
            Me.txtCost_SEV05.BackColor = Color.Gainsboro
            Me.txtCost_SEV05U.BackColor = Color.Gainsboro
        Else
            Me.cmdFindMedsup.Hide()
            Me.txtCost_SEV05.ReadOnly = False
            Me.txtCost_SEV05U.ReadOnly = False
            Me.txtCost_SEV05.BackColor = color1
            Me.txtCost_SEV05U.BackColor = color1
        End If
    End Sub
    ''' <summary>
    ''' Turns the CMV combo, the HC06 cost box and all HC08 inputs on or off together, so those
    ''' fields cannot be partly enabled.
    ''' </summary>
    Private Sub CMV_HBOTEnable(ByVal val As Boolean)
        lblCmv.Enabled = val
        cboCMV.Enabled = val

        txtCost_HC06.Enabled = val

        lblHC08.Enabled = val
        txtHC08_1.Enabled = val
        txtHC08_2.Enabled = val
        txtCost_HC08.Enabled = val
    End Sub
    ''' <summary>
    ''' Acts only for the UCS right with a non-null visit date; for other rights the panel keeps its
    ''' current state. The test is a string comparison against "25571001". For example, if DateofStr
    ''' returns fixed-width digit strings, a result that sorts before it enables panelOpHeart and
    ''' any later one disables it.
    ''' </summary>
    Private Sub TabPage4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Enter
        If cboMainInscl.Right_id = "UCS" Then 'UCS
            If dateAdmit.IsNullDate = False Then
                panelOpHeart.Enabled = clsFunction.DateofStr(dateAdmit.Text) < "25571001"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same seed, show and copy-back sequence as the other calculators, applied to the SEV13 boxes
    ''' with frmSev13.
    ''' </summary>
    Private Sub cmdSev13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev13.Click
        Try
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            EclaimModule.Reg.SEV13 = txtCost_SEV13.Text
            EclaimModule.Reg.SEV13U = txtCost_SEV13U.Text
            Dim patFrm As New frmSev13
            patFrm.maininscl = cboMainInscl.Right_id
            patFrm.gdate = dateAdmit.Text
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            patFrm.ShowDialog()

            txtCost_SEV13.Text = EclaimModule.Reg.SEV13
            txtCost_SEV13U.Text = EclaimModule.Reg.SEV13U
            patFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence applied to the SEV15 boxes with frmSev15.
    ''' </summary>
    Private Sub cmdSev15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev15.Click
        Try
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            EclaimModule.Reg.SEV15 = txtCost_SEV15.Text
            EclaimModule.Reg.SEV15U = txtCost_SEV15U.Text
            Dim patFrm As New frmSev15
            patFrm.maininscl = cboMainInscl.Right_id
            patFrm.gdate = dateAdmit.Text
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            patFrm.ShowDialog()
            txtCost_SEV15.Text = EclaimModule.Reg.SEV15
            txtCost_SEV15U.Text = EclaimModule.Reg.SEV15U
            patFrm.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence applied to the SEV12 boxes with frmCalSev12.
    ''' </summary>
    Private Sub cmdSev12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev12.Click
        Try
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            EclaimModule.Reg.SEV12 = txtCost_SEV12.Text
            EclaimModule.Reg.SEV12U = txtCost_SEV12U.Text
            Dim patFrm As New frmCalSev12
            patFrm.maininscl = cboMainInscl.Right_id
            patFrm.gdate = dateAdmit.Text
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            patFrm.ShowDialog()
            txtCost_SEV12.Text = EclaimModule.Reg.SEV12
            txtCost_SEV12U.Text = EclaimModule.Reg.SEV12U
            patFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Shows or hides the ICU button and sets the SEV01 boxes to match. With the button shown, UCS
    ''' and SSS stay editable in color1 and other rights become read-only Gainsboro. With it hidden,
    ''' the boxes are editable for every right.
    ''' </summary>
    Private Sub cmdFindIcuVisible(ByVal visible As Boolean)
        If visible = True Then
            Me.cmdFindIcu.Show()
            If cboMainInscl.Right_id = "UCS" Or cboMainInscl.Right_id = "SSS" Then
                Me.txtCost_SEV01.ReadOnly = False
                Me.txtCost_SEV01U.ReadOnly = False
                Me.txtCost_SEV01.BackColor = color1
                Me.txtCost_SEV01U.BackColor = color1

            Else
                Me.txtCost_SEV01.ReadOnly = True
                Me.txtCost_SEV01U.ReadOnly = True
                Me.txtCost_SEV01.BackColor = Color.Gainsboro
                Me.txtCost_SEV01U.BackColor = Color.Gainsboro
            End If
        Else
            Me.cmdFindIcu.Hide()
            'ทุกสิทธิ์ ยกเว้น ucs
            Me.txtCost_SEV01.ReadOnly = False
            Me.txtCost_SEV01U.ReadOnly = False
            Me.txtCost_SEV01.BackColor = color1
            Me.txtCost_SEV01U.BackColor = color1
        End If
    End Sub
    ''' <summary>
    ''' The SEV13 boxes are locked whenever the SEV13 button is shown, with no exception by right.
    ''' </summary>
    Private Sub cmdSev13Visible(ByVal visible As Boolean)
        If visible = True Then
            Me.cmdSev13.Show()
            Me.txtCost_SEV13.ReadOnly = True
            Me.txtCost_SEV13U.ReadOnly = True
            Me.txtCost_SEV13.BackColor = Color.Gainsboro
            Me.txtCost_SEV13U.BackColor = Color.Gainsboro

        Else
            Me.cmdSev13.Hide()
            Me.txtCost_SEV13.ReadOnly = False
            Me.txtCost_SEV13U.ReadOnly = False
            Me.txtCost_SEV13.BackColor = color1
            Me.txtCost_SEV13U.BackColor = color1


        End If
    End Sub

    ''' <summary>
    ''' Reports whether the SEV13 cost box is read-only; despite the name, only that box is checked.
    ''' </summary>
    Public ReadOnly Property sev1315() As Boolean
        Get
            Return txtCost_SEV13.ReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Reports the read-only state of the SEV06 cost box only.
    ''' </summary>
    Public ReadOnly Property sev67() As Boolean
        Get
            Return txtCost_SEV06.ReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Reports the read-only state of the SEV08 cost box.
    ''' </summary>
    Public ReadOnly Property sev8() As Boolean
        Get
            Return txtCost_SEV08.ReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Only UCS keeps the SEV15 boxes editable while the button is shown; every other right gets
    ''' them locked and grey. Hiding the button always unlocks them.
    ''' </summary>
    Private Sub cmdSev15Visible(ByVal visible As Boolean)
        If visible = True Then
            Me.cmdSev15.Show()
            If cboMainInscl.Right_id = "UCS" Then
                Me.txtCost_SEV15.ReadOnly = False
                Me.txtCost_SEV15U.ReadOnly = False
                Me.txtCost_SEV15.BackColor = color1
                Me.txtCost_SEV15U.BackColor = color1
            Else
                Me.txtCost_SEV15.ReadOnly = True
                Me.txtCost_SEV15U.ReadOnly = True
                Me.txtCost_SEV15.BackColor = Color.Gainsboro
                Me.txtCost_SEV15U.BackColor = Color.Gainsboro
            End If

        Else
            Me.cmdSev15.Hide()
            Me.txtCost_SEV15.ReadOnly = False
            Me.txtCost_SEV15U.ReadOnly = False
            Me.txtCost_SEV15.BackColor = color1
            Me.txtCost_SEV15U.BackColor = color1


        End If
    End Sub

    ''' <summary>
    ''' Handles cmdSev7 and passes the calculator three extra inputs: an ANC flag, the project code
    ''' and the usual right and date.
    ''' </summary>
    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdSev7.Click
        Try
            Dim anc As String = ""
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If
            EclaimModule.Reg.SEV07 = txtCost_SEV07.Text
            EclaimModule.Reg.SEV07U = txtCost_SEV07U.Text
            Dim patFrm As New frmCalSev7
            ' The anc flag is "1" as soon as any dtPPCom row has GR_ITEMNAME exactly "4 ANC", and
            ' "0" if rows exist but none match. It stays "" when the grid or dtPPCom has no rows.
            If Me.dgvPPCom.RowCount > 0 Then
                For i As Integer = 0 To EclaimModule.dtPPCom.Rows.Count - 1
                    If (EclaimModule.dtPPCom.Rows.Item(i).Item("GR_ITEMNAME").ToString = "4 ANC") Then
                        anc = "1"
                        Exit For
                    Else
                        anc = "0"
                    End If
                Next
            End If
            patFrm.anc = anc
            ' The project code is the text before the first space. For example, "ABC project"
            ' gives "ABC"; empty text gives "", because Split returns one empty element.
            patFrm.proj = (Me.cboProjects.Text.Split(New Char() {" "c}))(0)
            patFrm.maininscl = cboMainInscl.Right_id
            patFrm.gdate = dateAdmit.Text
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            patFrm.ShowDialog()

            txtCost_SEV07.Text = EclaimModule.Reg.SEV07
            txtCost_SEV07U.Text = EclaimModule.Reg.SEV07U
            patFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Works like cmdTest_Click but on the "orf" SEV07 boxes, and it passes no project code to
    ''' frmCalSev7.
    ''' </summary>
    Private Sub cmdFindorfSe7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Try
            Dim anc As String = ""
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If
            EclaimModule.Reg.SEV07 = txtCost_SEV07orf.Text
            EclaimModule.Reg.SEV07U = txtCost_SEV07Uorf.Text
            Dim patFrm As New frmCalSev7
            If Me.dgvPPCom.RowCount > 0 Then
                For i As Integer = 0 To EclaimModule.dtPPCom.Rows.Count - 1
                    If (EclaimModule.dtPPCom.Rows.Item(i).Item("GR_ITEMNAME").ToString = "4 ANC") Then
                        anc = "1"
                        Exit For
                    Else
                        anc = "0"
                    End If
                Next
            End If
            patFrm.anc = anc
            patFrm.maininscl = cboMainInscl.Right_id
            patFrm.gdate = dateAdmit.Text
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            patFrm.ShowDialog()

            txtCost_SEV07orf.Text = EclaimModule.Reg.SEV07
            txtCost_SEV07Uorf.Text = EclaimModule.Reg.SEV07U
            patFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same sequence applied to the SEV06 boxes with frmCalSev6.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev6.Click
        Try
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub

            End If
            EclaimModule.Reg.SEV06 = Me.txtCost_SEV06.Text
            EclaimModule.Reg.SEV06U = Me.txtCost_SEV06U.Text
            Dim patFrm As New frmCalSev6
            patFrm.maininscl = cboMainInscl.Right_id
            patFrm.gdate = dateAdmit.Text
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            patFrm.ShowDialog()

            txtCost_SEV06.Text = EclaimModule.Reg.SEV06
            txtCost_SEV06U.Text = EclaimModule.Reg.SEV06U
            patFrm.Dispose()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dgvPPCom_CellContentClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgvPPCom.CellContentClick
        Try
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Accepts digits (48–57) and backspace (8). A dot (46) passes only while the whole-number part
    ''' typed so far is 45 or less. For example, with "46" typed, pressing "." shows the warning,
    ''' clears the box and swallows the dot. Every other key is swallowed.
    ''' </summary>
    Private Sub txt_ageANC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_ageANC.KeyPress
        Dim keyascii As Integer = Asc(e.KeyChar)
        If (keyascii >= 48 AndAlso keyascii <= 57) OrElse keyascii = 8 Then
            'num
        ElseIf keyascii = 46 Then 'dot
            If clsFunction.CastInt(txt_ageANC.Text) > 45 Then
                MessageBox.Show("อายุครรภ์ต้องไม่เกิน 45 สัปดาห์ กรุณาแก้ไข", "ตรวจสอบ")
                txt_ageANC.Focus()
                txt_ageANC.Text = ""
                e.Handled = True
            End If
        Else
            e.Handled = True 'only number
        End If
    End Sub

    ''' <summary>
    ''' Allows only digits and backspace, so the visit count can hold no sign or decimal point.
    ''' </summary>
    Private Sub txt_numANC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_numANC.KeyPress
        Dim keyascii As Integer = Asc(e.KeyChar)
        If (keyascii >= 48 AndAlso keyascii <= 57) OrElse keyascii = 8 Then
            'num
        Else
            e.Handled = True 'only number
        End If
    End Sub

    ''' <summary>
    ''' Checks again on leaving the box, since typing never passes the 45-week limit unless a dot is
    ''' pressed. For example, "50" typed without a dot is cleared here and focus is sent back.
    ''' </summary>
    Private Sub txt_ageANC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_ageANC.Leave
        If clsFunction.CastInt(txt_ageANC.Text) > 45 Then
            MessageBox.Show("อายุครรภ์ต้องไม่เกิน 45 สัปดาห์ กรุณาแก้ไข", "ตรวจสอบ")
            txt_ageANC.Focus()
            txt_ageANC.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the selected PP group item starts with "4". Detail values "30008", "30009"
    ''' and "30010" disable the ANC count, age, child birth date and status inputs and clear the
    ''' count, age and pregnancy date. Any other detail re-enables them but keeps the child birth
    ''' date disabled and cleared.
    ''' </summary>
    Private Sub cboPPPDetail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPPPDetail.TextChanged
        If Mid(cboPPP.SelectedItem.ToString, 1, 1) = "4" Then
            If cboPPPDetail.SelectedValue = "30008" Or cboPPPDetail.SelectedValue = "30009" Or cboPPPDetail.SelectedValue = "30010" Then
                txt_numANC.Enabled = False
                txt_ageANC.Enabled = False
                DateChildDob.Enabled = False
                rdStatus1.Enabled = False
                rdStatus2.Enabled = False
                DateGnant.Text = ""
                txt_numANC.Text = ""
                txt_ageANC.Text = ""
            Else
                txt_numANC.Enabled = True
                txt_ageANC.Enabled = True
                DateGnant.Enabled = True
                DateChildDob.Enabled = False
                rdStatus1.Enabled = True
                rdStatus2.Enabled = True
                DateChildDob.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-runs CheckANC on every change to the sex field, so the ANC inputs follow the current
    ''' patient.
    ''' </summary>
    Private Sub txtSex_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSex.TextChanged
        CheckANC()
    End Sub

    Private Sub dgvPPCom_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPPCom.CellDoubleClick
    End Sub

    ''' <summary>
    ''' Stores the second cell of the current row in pp_head while at least one row is selected; an
    ''' empty selection leaves the earlier value.
    ''' </summary>
    Private Sub dgvPPCom_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvPPCom.SelectionChanged
        If (Me.dgvPPCom.SelectedRows.Count <> 0) Then
            pp_head = CStr(dgvPPCom.Rows(Me.dgvPPCom.CurrentRow.Index).Cells(1).Value)
        End If
    End Sub


    ''' <summary>
    ''' Same sequence applied to the SEV08 boxes with frmCalSev8.
    ''' </summary>
    Private Sub cmdSev8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSev8.Click
        Try

            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            EclaimModule.Reg.SEV08 = txtCost_SEV08.Text
            EclaimModule.Reg.SEV08U = txtCost_SEV08U.Text
            Dim patFrm As New frmCalSev8
            patFrm.maininscl = cboMainInscl.Right_id
            patFrm.gdate = dateAdmit.Text
            patFrm.ReadonlyMode = Not cmdSave.Enabled
            patFrm.ShowDialog()
            txtCost_SEV08.Text = EclaimModule.Reg.SEV08
            txtCost_SEV08U.Text = EclaimModule.Reg.SEV08U
            patFrm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
