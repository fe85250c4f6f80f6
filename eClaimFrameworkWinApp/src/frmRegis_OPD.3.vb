' Keyboard handling and outpatient validation for the registration form. Several KeyDown handlers
' turn arrow and Enter keys into Tab or Shift+Tab presses, and function keys on the tab control
' jump between pages. ValidateFormOP first runs the shared ValidateForm check. It then applies
' outpatient rules to the form controls, writes some values into the RegisterData it was given,
' and stops at the first failure: it warns, moves focus to the field at fault and returns False.
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components

Partial Public Class frmRegis_OPD

    Inherits PatientForm


    ''' <summary>
    ''' The Up arrow sends Shift+Tab, so focus moves to the previous control. No other key is
    ''' handled here, so Down and Enter keep their normal behaviour in these boxes.
    ''' </summary>
    Private Sub form_control_Search(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHmain.KeyDown, txtICD10_1.KeyDown, txtICD10_2.KeyDown, _
        txtICDCM.KeyDown, txtHmainRece.KeyDown, txtHmainRef.KeyDown, _
        txtDoctorCode_ICD10_1.KeyDown, txtDoctorCode_ICD10_2.KeyDown, txtDoctorCode_ICDCM.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{TAB}")
        End If
    End Sub


    ''' <summary>
    ''' Some of these controls are also wired to the vertical or horizontal handlers. Both handlers
    ''' run on the same KeyDown, but each reacts only to its own keys, so Enter here never clashes
    ''' with the arrow keys there.
    ''' </summary>
    Private Sub UseEnterAsTab(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _
            cboNation.KeyDown, cboProjects.KeyDown, cboIdType.KeyDown, cboAE.KeyDown, _
            DateICDCM.KeyDown, txtTimeICD10.KeyDown, txtTimeAdmit.KeyDown, cboCMV.KeyDown, txtClaimCode.KeyDown, cboOccupa.KeyDown, chkRefer.KeyDown, txtReferCode.KeyDown, txtCost_HC02.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Up moves focus back and Down moves it forward. Setting Handled means the control does not
    ''' also act on the arrow key.
    ''' </summary>
    Private Sub form_control_Vertical(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFname.KeyDown, txtLname.KeyDown, dateBirth.KeyDown, _
        txtHmainName.KeyDown, txtReferCode.KeyDown, chkRef_1.KeyDown, chkRef_2.KeyDown, chkRef_3.KeyDown, chkRef_4.KeyDown, chkRef_5.KeyDown, chkRef_6.KeyDown, chkRef_7.KeyDown, chkRef_8.KeyDown, _
        dateAdmit.KeyDown, txtTimeAdmit.KeyDown, _
        txtClaimCode.KeyDown, _
        DateICD10.KeyDown, cmdAdd_ICD101.KeyDown, cmdDel_ICD101.KeyDown, lsvICD101List.KeyDown, txtTimeICD10.KeyDown, _
        txtICDCM_Exten.KeyDown, DateICDCM.KeyDown, cmdAdd_ICDCM.KeyDown, cmdDel_ICDCM.KeyDown, lsvICDCMList.KeyDown, txtTimeICDCM.KeyDown, _
        txtYear.KeyDown, txtKgm.KeyDown, cmdAdd.KeyDown, cmdCancel.KeyDown, cmdEdit.KeyDown, cmdSave.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{TAB}")
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            SendKeys.Send("{TAB}")

        End If

    End Sub

    ''' <summary>
    ''' Left and Right move between fields in one row. Up and Down are left to the control itself,
    ''' so these combo boxes can still step through their items.
    ''' </summary>
    Private Sub form_control_Horizontal(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTitle_Name.KeyDown, cboNation.KeyDown, cboProjects.KeyDown, cboCaDose.KeyDown, cboOccupa.KeyDown, cboStatus.KeyDown, txtID_Card.KeyDown
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            SendKeys.Send("+{TAB}")
        ElseIf e.KeyCode = Keys.Right Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If

    End Sub

    ''' <summary>
    ''' F1 to F8 select tab pages 0 to 7 and focus the first field of that page. For example, F4
    ''' opens page 3 and selects all the text in txtHC01_1. The pages for F5 and F6 only get focus,
    ''' with no SelectAll.
    ''' </summary>
    Private Sub TabControl1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown
        Select Case e.KeyValue
            Case Keys.F1
                TabControl1.SelectedIndex = 0
                txtHN.Focus()
                txtHN.SelectAll()
            Case Keys.F2
                TabControl1.SelectedIndex = 1
                txtICD10_1.Focus()
                txtICD10_1.SelectAll()
            Case Keys.F3
                TabControl1.SelectedIndex = 2
                txtICDCM.Focus()
                txtICDCM.SelectAll()
            Case Keys.F4
                TabControl1.SelectedIndex = 3
                txtHC01_1.Focus()
                txtHC01_1.SelectAll()
            Case Keys.F5
                TabControl1.SelectedIndex = 4
                txtCaFormula.Focus()
            Case Keys.F6
                TabControl1.SelectedIndex = 5
                cboPPP.Focus()
            Case Keys.F7
                TabControl1.SelectedIndex = 6
                txtCost_SEV02.Focus()
                txtCost_SEV02.SelectAll()
            Case Keys.F8
                TabControl1.SelectedIndex = 7
                txtCost_SEV01orf.Focus()
                txtCost_SEV01orf.SelectAll()
        End Select
        ' Ctrl shortcuts. These are checked after the function keys, so both blocks can act on one
        ' key press.
        If e.Control Then
            Select Case e.KeyCode
                Case Keys.S
                    If cmdSave.Enabled Then
                        Save()
                    End If
                Case Keys.N
                    Call cmdAdd_Click(cmdAdd, New EventArgs)
                Case Keys.T
                    ' Ctrl+T generates an ID number and copies it into the HN box as well. It only
                    ' works when ProgrammmerVersion is set.
                    If ProgrammmerVersion Then
                        txtID_Card.Text = clsFunction.GenPid()
                        txtHN.Text = txtID_Card.Text
                    End If
                Case Keys.D
                    ' Ctrl+D resets the shared save state to "add" and clears the claim number, so
                    ' the next save is not treated as an edit. It also depends on
                    ' ProgrammmerVersion.
                    If ProgrammmerVersion Then
                        ClsVariableShare.WinApp_ModeSave = "add"
                        ClsVariableShare.WinApp_ClaimNo = ""
                    End If
            End Select
        End If
    End Sub

#Region "Common Function"

    ''' <summary>
    ''' reg is passed ByRef and fields are written into it while checking. A failed check can
    ''' therefore leave TIMEADM or the refer fields already set.
    ''' </summary>
    Private Function ValidateFormOP(ByRef reg As RegisterData) As Boolean
        ValidateFormOP = False
        ' The shared form rules run first. Nothing below is checked if they fail.
        If ValidateForm(reg) = False Then Return False


        ' A hospital code is required only when the main right id starts with "S".
        If cboMainInscl.Right_id.StartsWith("S") Then
            If reg.HCODE.Trim = "" Then
                MessageBox.Show("กรุณากรอกหน่วยบริการที่รักษา", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtHcode.Focus()
                Return False
            End If
        End If

        ' Colons are removed from what clsFunction.ChkDate returns, so a time of 08:30 would be
        ' stored as 0830. An empty result is rejected.
        reg.TIMEADM = Replace(clsFunction.ChkDate(txtTimeAdmit.Text), ":", "")
        If reg.TIMEADM.Trim = "" Then
            MessageBox.Show("กรุณากรอกเวลาที่ admit", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtTimeAdmit.Focus()
            txtTimeAdmit.SelectAll()
            Return False
        End If

        ' The age is filled in from the birth and admit dates when the year box is empty. This
        ' happens before the age and weight rules below read txtYear.
        If txtYear.Text = "" And dateBirth.Text <> "" Then
            CalculaBirth(CDate(dateBirth.Text), CDate(dateAdmit.Text))
        End If
        ' This rule applies when there is no age and no weight. If the patient was admitted less
        ' than 28 days after birth, the user is asked about the weight. Yes returns to the weight
        ' box, and No lets validation continue.
        If (txtYear.Text = "0" Or txtYear.Text = "") And (txtKgm.Text = "" OrElse txtKgm.Text = "0") Then
            If Not dateBirth.IsNullDate Then
                If DateDiff(DateInterval.Day, dateBirth.Value, dateAdmit.Value) < 28 Then
                    If MessageBox.Show("ผู้ป่วยที่มีอายุน้อยกว่า 28 วัน ควรบันทึกน้ำหนักด้วย ต้องการแก้ไขข้อมูลหรือไม่", "คำเตือน", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        txtKgm.Focus()
                        Return False
                    End If
                End If
            End If
        Else
            ' This branch is reached when an age or a weight is given. For example, age "0" with
            ' weight "3.2" passes, but an age of 125 is rejected.
            If clsFunction.CastInt(txtYear.Text) > 124 Then
                MessageBox.Show("อายุเกิน 124 ปี กรุณาแก้ไข", "ตรวจสอบ")
                dateBirth.Focus()
                Return False
            End If
        End If

        ' Cancer treatment data is only checked when that table exists. If it is incomplete, page
        ' 4 is shown.
        If Not dtHC_CA Is Nothing Then
            If dtHC_CA.isDataComplete = False Then
                MessageBox.Show("ข้อมูลการรักษามะเร็งไม่สมบูรณ์ โปรดแก้ไขก่อนการบันทึก")
                TabControl1.SelectedIndex = 4
                Return False
            End If
        End If

        ' Leukemia index 0 means nothing is chosen. Any choice needs a project starting with
        ' "DML", and the next check requires the reverse.
        If cboLeukemiaType.SelectedIndex > 0 And cboProjects.Text.StartsWith("DML") = False Then
            MessageBox.Show("กรอกรายการ Lymphoma/Leukemia แต่ไม่ได้เลือกรหัสโครงการพิเศษ DMLP54/DMLL54", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.SelectedIndex = 0
            cboProjects.Focus()
            cboProjects.DroppedDown = True
            Return False
        End If

        If cboProjects.Text.StartsWith("DML") And cboLeukemiaType.SelectedIndex < 1 Then
            MessageBox.Show("เลือกรหัสโครงการพิเศษ DMLP54/DMLL54 แต่ไม่ได้เลือกรายการ Lymphoma/Leukemia", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.SelectedIndex = 4
            cboLeukemiaType.Focus()
            cboLeukemiaType.DroppedDown = True
            Return False
        End If
        ' Only indexes above 1 need a price per cycle. Index 1 passes with a DML project even when
        ' no price is given.
        If cboLeukemiaType.SelectedIndex > 1 And clsFunction.CastDbl(txtLLPrice.Text) = 0 Then
            MessageBox.Show("เลือกรายการ Lymphoma/Leukemia แต่ไม่ได้ระบุ ราคา/Cycle", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.SelectedIndex = 4
            txtLLPrice.Focus()
            Return False
        End If

        ' These rules apply only to the "OP Refer" accident/emergency type.
        If cboAE.SelectedItem.ToString.StartsWith("OP Refer") Then
            If txtHmain.Text = String.Empty Then
                MessageBox.Show("กรุณากรอกข้อมูล หน่วยบริการหลัก", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TabControl1.SelectedIndex = 0
                txtHmain.Focus()
                Return False
            Else
                ' The refer code and the receiving unit (its code, a space, then its trimmed name)
                ' are stored before the name and purpose checks run.
                reg.REFERCODE = txtReferCode.Text.Trim
                reg.HMAIN_REFER_IN = txtHmainRece.Text & " " & txtHmainNameRece.Text.Trim
            End If


            If txtHmainNameRece.Text.Trim = "" Then
                MessageBox.Show("กรุณากรอกข้อมูล หน่วยบริการที่รับส่งต่อ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TabControl1.SelectedIndex = 0
                txtHmainRece.Focus()
                Return False
            End If

            'วัตถุประสงค์การส่งต่อ
            If chkRef_1.Checked = False And chkRef_2.Checked = False And chkRef_3.Checked = False And chkRef_4.Checked = False Then
                ' This is reached when none of chkRef_1 to chkRef_4 is ticked. chkRef_5 to
                ' chkRef_8 do not satisfy the purpose rule.
                MessageBox.Show("กรุณาระบุ วัตถุประสงค์", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

            ' The receiving code is compared with the first space-separated token of the treating
            ' unit label. A match is rejected, so a patient cannot be referred to the treating
            ' unit itself.
            If txtHmainRece.Text = lblHcodeName.Text.Split(" "c)(0) Then
                MessageBox.Show("หน่วยบริการที่รับส่งต่อ ต้องไม่ซ้ำกับ หน่วยงานที่รับรักษา", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TabControl1.SelectedIndex = 0
                txtHmainRece.Focus()
                Return False
            End If

        End If


        ' This is reached only when every check above has passed.
        Return True

    End Function


#End Region


End Class
