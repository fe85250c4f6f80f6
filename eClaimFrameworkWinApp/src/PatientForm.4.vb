' Handles the patient claim form's record lifecycle and field entry: saving the "other services"
' rows, add/edit/save/cancel buttons, stepping between loaded records, validation into a
' RegisterData, attachments, ID-type and title pickers, and hospital-code lookups. The flag
' Lc_isSave is the shared state: add and edit clear it, Cancel and record navigation set it, and
' DiscardConfirm reads it before closing or moving so unsaved work can be saved or dropped first.
' WinApp_ModeSave and WinApp_ClaimNo track the current mode and record. The two hospital text
' boxes each drive a lookup grid: typing fills the grid, and Enter, Tab, double-click or leaving
' the box copies the chosen row back.
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Components
Imports System.ComponentModel

Partial Public Class PatientForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the saved other-service rows for the current claim: all rows for Reg.ECLAIM_NO are
    ''' deleted first, then each ListViewItem is inserted again. Returns False at the first failed
    ''' insert or on any exception, after telling the user; otherwise True.
    ''' </summary>
    Protected Function SaveSeriveOther() As Boolean
        Try
            clsBusinessEntity.Lc_BusinessEntity.DelTables_M_ServiceOther(Reg.ECLAIM_NO)
            ' With no list at all the method still returns True, so the delete above leaves the
            ' claim with no other-service rows.
            If lviServiceOth Is Nothing Then Exit Try
            Dim GResult As Boolean
            Dim lc_lvi As ListViewItem
            For i As Integer = 0 To lviServiceOth.Length - 1
                lc_lvi = lviServiceOth(i)
                ' Sub-items are passed in the order 1, 2, 4, 3, then 5 through 8; changing the
                ' list columns means changing this argument order too.
                GResult = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_Serviceother(Reg.ECLAIM_NO, Reg.HCODE, lc_lvi.SubItems(1).Text _
                                                     , lc_lvi.SubItems(2).Text, lc_lvi.SubItems(4).Text, lc_lvi.SubItems(3).Text _
                                                     , lc_lvi.SubItems(5).Text, lc_lvi.SubItems(6).Text, lc_lvi.SubItems(7).Text _
                                               , lc_lvi.SubItems(8).Text)
                If GResult = False Then
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลเกี่ยวกับค่ายานพาหนะและค่าบริการอื่นๆ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลเกี่ยวกับค่ายานพาหนะและค่าบริการอื่นๆ" & vbCrLf & ex.ToString, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns True when the caller may go on (already saved, saved now, or the user chose to
    ''' discard) and False when it must stop (Cancel, or a Save that left Lc_isSave False).
    ''' </summary>
    Protected Function DiscardConfirm() As Boolean
        If Lc_isSave = False Then
            Select Case MsgBox("คุณยังไม่ได้บันทึกข้อมูล ต้องการบันทึกข้อมูลหรือไม่", MsgBoxStyle.YesNoCancel, "ตรวจสอบ?")
                Case MsgBoxResult.Cancel
                    Return False
                Case MsgBoxResult.Yes
                    Save()
                    ' Save is expected to set Lc_isSave True on success; if it stays False the
                    ' caller is stopped so the user's edits are kept.
                    If Lc_isSave = False Then
                        Return False
                    End If
                Case MsgBoxResult.No
                    ' Discarding runs Cancel, which resets the form and sets Lc_isSave True.
                    Cancel()
                    Return True
            End Select
        End If
        Return True
    End Function

    Private Sub PatientForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Setting e.Cancel keeps the form open when the user cancels or the save fails.
        If Not DiscardConfirm() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Puts the form in add mode with empty, unlocked fields. Clearing WinApp_ClaimNo and Lc_isSave
    ''' means a later close or navigation will prompt to save. Any exception is swallowed.
    ''' </summary>
    Protected Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdSave.Enabled = True
            cmdCancel.Enabled = True
            CleardataControl()
            UnLockCtrl()
            setFormByMaininscl()
            txtHN.Focus()
            WinApp_ModeSave = "add"
            WinApp_ClaimNo = ""
            Lc_isSave = False
            setPanelPPCOM()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        Try
            ' Only for database type "4" with a loaded claim: DataInUse returns the name of
            ' another user holding the record, or an empty string. When it is free, an access row
            ' is written under this user's name, and Cancel removes it by the same name.
            If WinApp_DBType = "4" And WinApp_ClaimNo <> "" Then
                Dim strIslock As String = ClsBusiness.Lc_Business.DataInUse(WinApp_ClaimNo)
                If strIslock <> "" Then
                    MsgBox("ไม่สามารถดำเนินการได้ ข้อมูลนี้กำลังถูกใช้งานอยู่โดย " + strIslock)
                    Exit Sub
                Else
                    clsBusinessEntity.Lc_BusinessEntity.Inst_L_ACCESSING_DATA(WinApp_UserName, WinApp_ClaimNo)
                    Lc_isSave = False
                End If
            End If
            cmdAdd.Enabled = False
            cmdEdit.Enabled = False
            cmdSave.Enabled = True
            cmdCancel.Enabled = True
            UnLockCtrl()
            EnableControlByMaininscl()
            txtHN.Focus()
            Lc_isSave = False
            ' A mode of "edit_return" is left as it is; any other mode becomes "edit".
            If WinApp_ModeSave <> "edit_return" Then WinApp_ModeSave = "edit"

            CheckANC()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Save()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Cancel()
    End Sub

    ''' <summary>
    ''' Resets the form to its idle state: the access row is released, only Add is enabled, fields
    ''' are cleared and locked, and Lc_isSave is True so DiscardConfirm won't prompt again.
    ''' </summary>
    Private Sub Cancel()
        Try
            If WinApp_DBType = "4" Then
                clsBusinessEntity.Lc_BusinessEntity.Del_L_ACCESSING_DATA(WinApp_UserName)
            End If
            cmdAdd.Enabled = True
            cmdEdit.Enabled = False
            cmdSave.Enabled = False
            cmdCancel.Enabled = False
            LockCtrl()
            CleardataControl()
            LockCtrl()
            WinApp_ModeSave = ""
            Lc_isSave = True
        Catch ex As Exception
            Common.clsFunction.Log(ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        QuickNav(1)
    End Sub

    Private Sub cmdPrev_Click(sender As Object, e As EventArgs) Handles cmdPrev.Click
        QuickNav(-1)
    End Sub

    ''' <summary>
    ''' Moves through the loaded list Lc_DS by value (+1 or -1). Example: with 5 rows and
    ''' Lc_CurrentRow 4, value 1 gives 5 &gt; 4, so nothing happens.
    ''' </summary>
    Protected Sub QuickNav(value As Short)
        Try
            If Not DiscardConfirm() Then Exit Sub
            If Lc_DS Is Nothing Then Exit Sub
            If Lc_CurrentRow + value > Lc_DS.Rows.Count - 1 Or Lc_CurrentRow + value < 0 Then Exit Sub

            ' The record about to be loaded counts as saved, so the next navigation or close won't
            ' prompt for it.
            Lc_isSave = True

            Dim row As DataRow = Lc_DS.Rows(Lc_CurrentRow + value)
            Me.Cursor = Cursors.WaitCursor
            ' Lc_QuickNavType picks the key: "IPD" and "OPD" load by ECLAIM_NO through SearchReg,
            ' "12" loads by ID through search12F; any other type loads nothing but still moves the
            ' counter.
            If Lc_QuickNavType = "IPD" Or Lc_QuickNavType = "OPD" Then
                WinApp_ClaimNo = row.Item("ECLAIM_NO")
                SearchReg(row.Item("ECLAIM_NO"))
            ElseIf Lc_QuickNavType = "12" Then
                WinApp_12FID = row.Item("ID")
                search12F(row.Item("ID"))
            End If
            Me.Cursor = Cursors.Default
            ' The counter moves only after the load returns, so a load that throws leaves
            ' Lc_CurrentRow on the old row. The label shows it 1-based.
            Lc_CurrentRow += value
            lblCurrentRow.Text = Lc_CurrentRow + 1
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("มีข้อผิดพลาดในการโหลดข้อมูล" & vbCrLf & ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Late-bound so it works for any control with Text, Tag, Focus and SelectAll. The control's
    ''' Tag supplies the field name in the warning. Returns False and selects the text when it is
    ''' empty.
    ''' </summary>
    Protected Function ChkEmptyControl(sender As Object) As Boolean
        If sender.text = "" Then
            MessageBox.Show("กรุณากรอก " & sender.tag, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.focus()
            sender.selectAll()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills reg field by field and stops at the first invalid field, focusing it and returning
    ''' False; fields already set remain in reg. On success reg holds HCODE, HN, DATEADM, TIMEADM,
    ''' PID and IDTYPE.
    ''' </summary>
    Protected Function ValidateForm(ByRef reg As RegisterData) As Boolean
        ValidateForm = False

        reg.HCODE = Lc_HCodeName

        ' For rights whose Right_main is "S", HCODE is the typed code and name joined by a space,
        ' e.g. code "123" and name "ABC" give "123 ABC", and a main hospital is required.
        If cboMainInscl.Right_main = "S" Then
            If ChkEmptyControl(txtHcodeName) = False Then Return False
            reg.HCODE = txtHcode.Text + " " + txtHcodeName.Text

            If txtHmain.Text = "" Then
                MessageBox.Show("กรุณากรอกสถานพยาบาลหลัก", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtHmain.Focus()
                Return False
            End If
        End If

        If ChkEmptyControl(txtHN) = False Then Return False

        reg.HN = txtHN.Text
        reg.DATEADM = clsFunction.DateofStr(dateAdmit.Text)

        If reg.DATEADM = "" Then
            MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            dateAdmit.Focus()
            Return False
        End If

        ' Colons are stripped from the checked time, so if ChkDate yields "08:30" the stored value
        ' is "0830". An empty result means no usable time.
        reg.TIMEADM = Replace(clsFunction.ChkDate(txtTimeAdmit.Text), ":", "")

        If reg.TIMEADM = "" Then
            MessageBox.Show("กรุณากรอกเวลาที่เข้ารับบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtTimeAdmit.Focus()
            txtTimeAdmit.SelectAll()
            Return False
        End If

        ' Type "1" reads the 13-digit box. The all-zero number is refused except for the one named
        ' project, and any "_" left in the text counts as an incomplete number.
        If cboIdType.Text.ToString.Substring(0, 1) = "1" Then
            reg.PID = txtID_Card.Text
            reg.IDTYPE = "1"
            If reg.PID = "0000000000000" And cboProjects.Text <> "Z39000 เด็กแรกเกิดเสียชิวิตก่อนขึ้นทะเบียน" Then
                MessageBox.Show("กรุณากรอกเลขที่บัตรประจำตัวประชาชน", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtID_Card.Focus()
                txtID_Card.SelectAll()
                Return False
            ElseIf reg.PID.IndexOf("_") > -1 Then
                MessageBox.Show("กรุณากรอกเลขที่บัตรประจำตัวประชาชนให้ครบ 13 หลัก", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtID_Card.Focus()
                txtID_Card.SelectAll()
                Return False
            End If
        Else
            ' Other types read the free-text box. A blank value becomes the all-zero number, and
            ' IDTYPE is the first character of the selected item.
            reg.PID = txtOtherCard.Text
            If reg.PID.Trim = "" Then reg.PID = "0000000000000"
            reg.IDTYPE = cboIdType.SelectedItem.ToString.Substring(0, 1)
        End If
        Return True

    End Function

    Private Sub btnAttach_Click(sender As Object, e As EventArgs) Handles btnAttach.Click
        displayAttachForm()
        displayAttachLabel(lblAttach)
    End Sub

    ''' <summary>
    ''' Modal, so displayAttachLabel runs only after the dialog closes. The claim number is passed
    ''' only when there is no parent claim number; otherwise Eclaim_no stays Nothing.
    ''' </summary>
    Protected Sub displayAttachForm()
        Dim attachForm As New frmAttachment
        attachForm.Eclaim_no = Nothing
        If String.IsNullOrEmpty(WinApp_ParentClaimNo) Then
            attachForm.Eclaim_no = WinApp_ClaimNo
        End If
        attachForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Counts attachments not flagged delete, e.g. three items with one flagged shows "2" before
    ''' the label text. A missing or empty list shows the no-attachment text. Without a label it
    ''' falls back to lblAttach.
    ''' </summary>
    Protected Sub displayAttachLabel(Optional ByRef lbl As Label = Nothing)
        If lbl Is Nothing Then lbl = lblAttach

        If attachment IsNot Nothing AndAlso attachment.Count <> 0 Then
            Dim temp As Integer = 0
            For Each att As EclaimAttachment In attachment
                If att.delete = False Then
                    temp += 1
                End If
            Next
            lbl.Text = temp & " ไฟล์แนบ"
        Else
            lbl.Text = "ไม่มีไฟล์แนบ"
        End If
    End Sub

    ''' <summary>
    ''' Rights whose Right_id starts with "S" get their reasons from the business lookup; all others
    ''' get a fixed two-row table. Both sources must have reason_id and reason_name columns for the
    ''' bindings below.
    ''' </summary>
    Protected Sub LoadAppealReason()
        Dim dt As New DataTable
        If cboMainInscl.Right_id.StartsWith("S") Then
            dt = ClsBusiness.Lc_Business.LkTableAppealReason(cboMainInscl.Right_id)
        Else
            dt.Columns.Add("reason_id")
            dt.Columns.Add("reason_name")
            dt.Rows.Add("1", "แก้ไขข้อมูลทั่วไปผู้ป่วย")
            dt.Rows.Add("2", "แก้ไขรายละเอียดการให้บริการ")
        End If
        cboAppealType.DataSource = dt.DefaultView
        cboAppealType.ValueMember = "reason_id"
        cboAppealType.DisplayMember = "reason_name"
    End Sub

    ''' <summary>
    ''' Shows only the box that ValidateForm will read: the ID-card box for type "1", the
    ''' other-document box for the rest.
    ''' </summary>
    Private Sub cboIdType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboIdType.SelectedIndexChanged
        If cboIdType.SelectedItem.ToString = "" Then Exit Sub

        If cboIdType.SelectedItem.ToString.Substring(0, 1) = "1" Then
            txtID_Card.Show()
            txtOtherCard.Hide()
        Else
            txtID_Card.Hide()
            txtOtherCard.Show()
        End If
    End Sub

    ''' <summary>
    ''' Clearing first keeps repeated calls from adding the items twice. "S" rights get a fifth
    ''' document type. Selecting index 0 raises SelectedIndexChanged, so the ID-card box is shown
    ''' afterwards.
    ''' </summary>
    Protected Sub filterIdType(ByVal maininscl As String)
        cboIdType.Items.Clear()
        If maininscl.StartsWith("S") Then
            cboIdType.Items.AddRange(New Object() {"1 บัตรประชาชน", "2 หนังสือเดินทาง", "3 หนังสือต่างด้าว", "4 หนังสือ/เอกสารอื่น", "5 บัตรปกส.ต่างด้าว"})
        Else
            cboIdType.Items.AddRange(New Object() {"1 บัตรประชาชน", "2 หนังสือเดินทาง", "3 หนังสือต่างด้าว", "4 หนังสือ/เอกสารอื่น"})
        End If
        cboIdType.SelectedIndex = 0
    End Sub

    Private Sub txtID_Card_KeyDown(sender As Object, e As KeyEventArgs) Handles txtID_Card.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter hands the current ID text to MOD11. Exceptions are swallowed.
                MOD11(txtID_Card.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cboTitle_Name_KeyDown(sender As Object, e As KeyEventArgs) Handles cboTitle_Name.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter re-runs the sex lookup for the current title before moving focus; Down
                ' opens the list.
                cboTitle_Name_TextChanged(sender, New System.EventArgs)
                Me.SelectNextControl(cboTitle_Name)
            End If
            If e.KeyCode = Keys.Down Then
                cboTitle_Name.DroppedDown = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Sub cboTitle_Name_TextChanged(sender As Object, e As EventArgs) Handles cboTitle_Name.TextChanged
        Try
            Dim lc_Sex As String = ""
            ' The first character of the selected title is a code: 1 and 3 give male, 2, 4 and 5
            ' give female, anything else gives unspecified. With no selected item, ToString
            ' throws, the error is swallowed and txtSex keeps its old text.
            lc_Sex = Mid(cboTitle_Name.SelectedItem.ToString, 1, 1)
            Select Case lc_Sex
                Case "1", "3"
                    ' 1 นาย, 3 ด.ช.
                    txtSex.Text = "ชาย"
                Case "2", "4", "5"
                    ' 2 นาง , 4 นางสาว, 5 ด.ญ.
                    txtSex.Text = "หญิง"
                Case Else
                    txtSex.Text = "ไม่ระบุ"
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The name boxes switch the input language when entered (True) and switch back when left
    ''' (False).
    ''' </summary>
    Private Sub thaiTxtControl_Enter(sender As Object, e As EventArgs) Handles txtFname.Enter, txtLname.Enter
        Helper.ChangeInputLanguage(True)
    End Sub

    Private Sub thaiTxtControl_Leave(sender As Object, e As EventArgs) Handles txtFname.Leave, txtLname.Leave
        Helper.ChangeInputLanguage(False)
    End Sub

    Private Sub controls_KeyDown(sender As Object, e As KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl()
        End If
    End Sub

    Private Sub txtYear_TextChanged(sender As Object, e As EventArgs) Handles txtYear.TextChanged
        ' Runs on every change and only warns: a value above 124 is not cleared or blocked.
        ' CastInt is applied to the raw text.
        If Common.clsFunction.CastInt(txtYear.Text) > 124 Then
            MessageBox.Show("อายุเกิน 124 ปี กรุณาแก้ไข", "ตรวจสอบ")
        End If
    End Sub

    ''' <summary>
    ''' Digit keys are suppressed and gathered in AccessibleDescription as a type-ahead buffer
    ''' matched by prefix with FindString. Example: typing "1" then "0" looks for "10". If the
    ''' buffer no longer matches, it restarts with just the new digit. Other keys behave normally,
    ''' and the buffer is not cleared elsewhere here.
    ''' </summary>
    Private Sub cboNation_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboNation.KeyPress
        If Char.IsNumber(e.KeyChar) Then
            e.Handled = True
            Dim tmp As Integer
            cboNation.AccessibleDescription &= e.KeyChar
            tmp = cboNation.FindString(cboNation.AccessibleDescription)

            If tmp = -1 Then
                cboNation.AccessibleDescription = e.KeyChar
                cboNation.SelectedIndex = cboNation.FindString(e.KeyChar)
            Else
                cboNation.SelectedIndex = tmp
            End If
        End If
    End Sub

    Private Sub txtHcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHcode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter on an empty box warns and stops; with no lookup rows the code is cleared;
                ' otherwise the grid's current row is taken.
                If Not ChkEmptyControl(sender) Then Exit Sub

                If dvgDisplayHcode.Rows.Count = 0 Then
                    sender.focus()
                    dvgDisplayHcode.Visible = False
                    txtHcode.Text = ""
                    Exit Sub
                End If

                dvgDisplayHcode.Focus()
                Dim index As Integer = dvgDisplayHcode.CurrentRow.Index
                selectHcode(index)
            End If

            If e.KeyCode = Keys.Down Then
                ' Down moves into the grid; when the grid can't take focus, such as while hidden,
                ' focus moves to the next control.
                If Not dvgDisplayHcode.Focus() Then
                    SelectNextControl(sender)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box while the grid is still shown, and not into the grid, commits the
    ''' highlighted row, so a partly typed code is replaced by a full match.
    ''' </summary>
    Private Sub txtHcode_Leave(sender As Object, e As EventArgs) Handles txtHcode.LostFocus
        If dvgDisplayHcode.Focused = False Then
            If dvgDisplayHcode.Visible Then
                selectHcode(dvgDisplayHcode.CurrentRow.Index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every change clears the name and queries FnTableHospital with the trimmed text. The grid is
    ''' shown only when rows come back, and an empty box hides it.
    ''' </summary>
    Private Sub txtHcode_TextChanged(sender As Object, e As EventArgs) Handles txtHcode.TextChanged
        Try
            txtHcodeName.Text = ""
            If txtHcode.Text = "" Then
                dvgDisplayHcode.DataSource = Nothing
                dvgDisplayHcode.Visible = False
            Else
                Dim wDT As DataTable = ClsBusiness.Lc_Business.FnTableHospital(txtHcode.Text.Trim)

                If wDT.Rows.Count <> 0 Then
                    With dvgDisplayHcode
                        .DataSource = wDT
                        .ReadOnly = True
                    End With

                    dvgDisplayHcode.Visible = True

                Else
                    dvgDisplayHcode.DataSource = Nothing
                    dvgDisplayHcode.Visible = False
                End If
                wDT.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dvgDisplayHcode_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgDisplayHcode.CellDoubleClick
        ' A header double-click gives row -1; selectHcode's Try absorbs the error.
        selectHcode(e.RowIndex)
    End Sub

    Private Sub dvgDisplayHcode_KeyDown(sender As Object, e As KeyEventArgs) Handles dvgDisplayHcode.KeyDown
        Try
            If dvgDisplayHcode.Rows.Count = 0 Then Exit Sub

            Dim index As Integer = dvgDisplayHcode.CurrentRow.Index
            ' Enter and Tab both commit the current row.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                selectHcode(index)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Column 0 is the code and column 1 the name. The name is read first because assigning
    ''' txtHcode.Text raises TextChanged, which clears txtHcodeName and rebinds the grid. Setting
    ''' the name afterwards keeps it, and the grid is then unbound and hidden.
    ''' </summary>
    Protected Sub selectHcode(ByVal index As Integer)
        Try
            Dim item As String = dvgDisplayHcode.Rows(index).Cells(1).Value.ToString
            txtHcode.Text = dvgDisplayHcode.Rows(index).Cells(0).Value.ToString
            txtHcodeName.Text = item
            dvgDisplayHcode.DataSource = Nothing
            dvgDisplayHcode.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtHmain_KeyDown(sender As Object, e As KeyEventArgs) Handles txtHmain.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                If Not ChkEmptyControl(sender) Then Exit Sub

                ' The empty-grid path is skipped when a name is already filled in. An empty grid
                ' with a name means a pick was made, so Enter moves on.
                If dvgDisplayHmain.Rows.Count = 0 And txtHmainName.Text = "" Then
                    ' Clearing the text and checking again shows the empty-field warning and puts
                    ' focus back in the box.
                    sender.focus()
                    dvgDisplayHmain.Visible = False
                    txtHmain.Text = ""
                    If Not ChkEmptyControl(sender) Then Exit Sub
                    Exit Sub
                End If
                ' An empty grid with a name already filled in means a pick was made, so Enter only
                ' moves on.
                If dvgDisplayHmain.Rows.Count = 0 Then
                    SelectNextControl(sender)
                    Exit Sub
                End If

                dvgDisplayHmain.Focus()
                Dim index As Integer = dvgDisplayHmain.CurrentRow.Index
                selectHmain(index)
            End If

            If e.KeyCode = Keys.Down Then
                If Not dvgDisplayHmain.Focus() Then
                    SelectNextControl(sender)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtHmain_Leave(sender As Object, e As EventArgs) Handles txtHmain.LostFocus
        If dvgDisplayHmain.Focused = False Then
            If dvgDisplayHmain.Visible Then
                selectHmain(dvgDisplayHmain.CurrentRow.Index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any change clears the name, zone and province before a new lookup with
    ''' FnTableHospitalRegister. A new main-hospital code therefore never keeps the previous
    ''' hospital's details.
    ''' </summary>
    Private Sub txtHmain_TextChanged(sender As Object, e As EventArgs) Handles txtHmain.TextChanged
        Try
            txtHmainName.Text = ""
            txtHmainZone.Text = ""
            txtProvinceHmain.Text = ""
            If txtHmain.Text = "" Then
                txtHmainName.Text = ""
                dvgDisplayHmain.DataSource = Nothing
                dvgDisplayHmain.Visible = False
            Else
                Dim dataTable As DataTable = ClsBusiness.Lc_Business.FnTableHospitalRegister(txtHmain.Text.Trim)
                If dataTable.Rows.Count <> 0 Then
                    dvgDisplayHmain.Visible = True
                    With dvgDisplayHmain
                        .DataSource = dataTable
                        .ReadOnly = True
                    End With
                    dvgDisplayHmain.Visible = True
                Else
                    dvgDisplayHmain.DataSource = Nothing
                    dvgDisplayHmain.Visible = False
                End If
                dataTable.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Protected Sub dvgDisplayHmain_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgDisplayHmain.CellDoubleClick
        selectHmain(e.RowIndex)
    End Sub

End Class
