Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.DataAccess, _eClaim.Framework.Common, _eClaim.Framework.BusinessEntity.clsBusinessEntity

''' <summary>
''' A Windows Forms screen for managing application users. On load it points the data-access layer
''' at the shared database settings and disables tab pages 1 to 4. A successful admin check in
''' cmdLoginAdmin_Click enables those pages and fills the user grid through ShowAllUserName. From
''' there the form can change a password, add a user, set a user's status and edit per-user
''' permission flags. Permissions travel as one pipe-separated string of T/F flags: cmdAdjust_Click
''' builds it from six checkboxes, new users receive a fixed default, and dgvUserNameList_CellClick
''' splits the grid's hidden third column back into the checkboxes.
''' </summary>
Public Class frmUserManagement
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            ' Closing is the only action; any exception raised while closing is discarded by the
            ' empty Catch.
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the shared database type and path into clsDataAccess and marks the run mode as
    ''' "StandAlone", then locks tab pages 1 to 4 so that only page 0 is usable until an
    ''' administrator logs in.
    ''' </summary>
    Private Sub frmUserManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath
            With TabControl1
                .TabPages(1).Enabled = False
                .TabPages(2).Enabled = False
                .TabPages(3).Enabled = False
                .TabPages(4).Enabled = False
            End With
        Catch ex As Exception

        End Try
    End Sub

#Region ":Admin"
    ''' <summary>
    ''' Asks SetAdmin whether the typed name and password belong to an administrator. On True it
    ''' unlocks tab pages 1 to 4, switches to page 1 and loads the user grid. On False it warns,
    ''' clears both boxes and returns focus to the name box. Unlike most handlers here, exceptions
    ''' are shown to the user with full detail.
    ''' </summary>
    Private Sub cmdLoginAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoginAdmin.Click
        Dim Ls_ChkAdmin As Boolean = False
        Try
            Ls_ChkAdmin = clsBusiness.Lc_Business.SetAdmin(MisUserAdmin.Text, MisPWDAdmin.Text)
            If Ls_ChkAdmin = True Then
                With TabControl1
                    .TabPages(4).Enabled = True
                    .TabPages(1).Enabled = True
                    .TabPages(2).Enabled = True
                    .TabPages(3).Enabled = True
                    .SelectedIndex = 1
                End With
                ' The grid is filled here and again after each add, status edit or permission
                ' change, so it stays empty until the first successful admin login.
                ShowAllUserName()
            Else
                MessageBox.Show("UserName หรือ Password ที่คุณป้อน ไม่ใช่ Admin ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisUserAdmin.Text = ""
                MisUserAdmin.Focus()
                Me.MisPWDAdmin.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("ข้อผิดพลาด ดังนี้ : " & ex.ToString, "แนะนำ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub MisPWDAdmin_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MisPWDAdmin.KeyDown
        Try
            ' Any key other than Enter is ignored. Enter calls the login handler directly, so
            ' pressing Enter in the password box and clicking the button take the same path.
            If Not (e.KeyCode = Keys.Enter) Then Exit Sub
            cmdLoginAdmin_Click(Me.cmdLoginAdmin, New System.EventArgs)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region ":ChangPassword"

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows a warning, moves focus and leaves.
    ''' Only input that passes every check reaches the confirmation prompt. Comparisons use trimmed
    ''' text, so "abcd " and "abcd" count as the same password.
    ''' </summary>
    Private Sub cmdChangPWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangPWD.Click
        Dim Ls_ChkAdmin As String = ""
        Dim Ls_GetSplitUsername As String() = Nothing
        Dim Lb_Update As Boolean = False

        Try
            If MisOldUserName.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อน UserName ก่อน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisOldUserName.Focus()
                Exit Sub
            End If

            If MisOldPwd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisOldPwd.Focus()
                Exit Sub
            End If

            If MisNewPwd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ใหม่ ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisNewPwdAgain.Focus()
                Exit Sub
            End If
            If MisNewPwdAgain.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ใหม่อีกครั้ง ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisNewPwdAgain.Focus()
                Exit Sub
            End If

            ' Rejects a new password shorter than 4 characters after trimming; for example "  abc
            ' " trims to 3 characters and fails.
            If MisNewPwd.Text.Trim.Length < 4 Then
                MessageBox.Show("รหัส Password ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisNewPwd.Focus()
                MisNewPwd.SelectAll()
                Exit Sub
            End If
            If MisNewPwdAgain.Text.Trim.Length < 4 Then
                MessageBox.Show("รหัส Password ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisNewPwdAgain.Focus()
                MisNewPwdAgain.SelectAll()
                Exit Sub
            End If
            ' Compares the user name with the new password, so a user cannot pick their own name
            ' as the password.
            If MisOldUserName.Text.Trim = MisNewPwd.Text.Trim Then
                MessageBox.Show("UserName กับรหัส Password ห้ามเหมือนกัน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisNewPwd.Focus()
                MisNewPwd.SelectAll()
                Exit Sub
            End If
            ' Unlike the other checks, this one wipes both new-password boxes before returning
            ' focus.
            If MisOldPwd.Text.Trim = MisNewPwd.Text.Trim Then
                MessageBox.Show("รหัส Password เก่ากับใหม่ ห้ามเหมือนกัน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisNewPwd.Text = ""
                MisNewPwdAgain.Text = ""
                MisNewPwd.Focus()
                Exit Sub
            End If
            If Not (MisNewPwd.Text.Trim = MisNewPwdAgain.Text.Trim) Then
                MessageBox.Show("คุณป้อนรหัส Password ไม่เหมือนกัน กรุณาป้อนใหม่ ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MisNewPwdAgain.Focus()
                MisNewPwdAgain.SelectAll()
                Exit Sub
            End If

            If MessageBox.Show("คุณต้องการแก้ไขรหัส Password ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Ls_ChkAdmin = ""
                Ls_GetSplitUsername = Nothing
                Lb_Update = False

                ' ChkAdmin returns a single string, not a Boolean. The string is split on "|", and
                ' its first part must be exactly "True" for the update to go ahead.
                Ls_ChkAdmin = clsBusiness.Lc_Business.ChkAdmin(MisOldUserName.Text, MisOldPwd.Text)
                Ls_GetSplitUsername = Split(Ls_ChkAdmin, "|")
                If Ls_GetSplitUsername(0) = "True" Then

                    ' The second part of the ChkAdmin result is passed unchanged as the third
                    ' argument, so that result must contain at least two parts. A shorter one
                    ' raises an index error, which the empty Catch below discards.
                    Lb_Update = Lc_BusinessEntity.Update_StatusUsername(MisOldUserName.Text, MisNewPwd.Text, Ls_GetSplitUsername(1))
                    If Lb_Update = True Then
                        MessageBox.Show("แก้ไขรหัส Password เรียบร้อยแล้ว ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("แก้ไขรหัส Password ไม่สำเร็จ ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If

                    ' The boxes are cleared whether the update succeeded or not, so the user must
                    ' retype everything to try again.
                    ClearChangePassword()

                Else
                    MessageBox.Show("UserName หรือ Password ที่คุณป้อน ไม่ถูกต้อง ไม่สามารถเปลี่ยนรหัส Password ได้ ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ClearChangePassword()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Empties the four change-password boxes after each completed attempt, successful or not.
    ''' </summary>
    Private Sub ClearChangePassword()
        Try
            MisOldUserName.Text = ""
            MisOldPwd.Text = ""
            MisNewPwd.Text = ""
            MisNewPwdAgain.Text = ""
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region ":AddUserName"
    ''AddUser
    Private Sub chkUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUser.Click
        ' chkUser and chkAdmin act as a pair: clicking one unchecks the other. Both can still end
        ' up unchecked, which leaves the account type empty when saving.
        chkAdmin.Checked = False
    End Sub
    Private Sub chkAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdmin.Click
        chkUser.Checked = False
    End Sub
    ''' <summary>
    ''' Validation and saving are split. The checks sit in the first Try, where Exit Sub leaves the
    ''' whole method. The confirmation and insert run after all checks pass, or after a check
    ''' throws, because the empty Catch lets control continue.
    ''' </summary>
    Private Sub cmdAddANDSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddANDSave.Click
        Try
            If MistxtUserNameAdd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อน UserName ก่อน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtUserNameAdd.Focus()
                Exit Sub
            End If

            If MistxtPasswordAdd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtPasswordAdd.Focus()
                Exit Sub
            End If
            If MistxtPasswordAgainAdd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ซ้ำอีกครั้ง ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtPasswordAgainAdd.Focus()
                Exit Sub
            End If
            ' The length limits mix trimmed and raw text: the minimum of 4 is measured after Trim,
            ' and the maximum of 16 on the raw text. For example, 15 letters plus two spaces is 17
            ' raw characters and fails.
            If MistxtUserNameAdd.Text.Trim.Length < 4 Or MistxtUserNameAdd.Text.Length > 16 Then
                MessageBox.Show("UserName ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtUserNameAdd.Focus()
                MistxtUserNameAdd.SelectAll()
                Exit Sub
            End If
            If MistxtPasswordAdd.Text.Trim.Length < 4 Or MistxtPasswordAdd.Text.Length > 16 Then
                MessageBox.Show("รหัส Password ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtPasswordAdd.Focus()
                MistxtPasswordAdd.SelectAll()
                Exit Sub
            End If
            If MistxtPasswordAgainAdd.Text.Trim.Length < 4 Or MistxtPasswordAgainAdd.Text.Length > 16 Then
                MessageBox.Show("รหัส Password ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtPasswordAgainAdd.Focus()
                MistxtPasswordAgainAdd.SelectAll()
                Exit Sub
            End If
            If MistxtUserNameAdd.Text.Trim = MistxtPasswordAdd.Text.Trim Then
                MessageBox.Show("UserName กับรหัส Password ห้ามเหมือนกัน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtPasswordAdd.Focus()
                MistxtPasswordAdd.SelectAll()
                Exit Sub
            End If
            ' This comparison uses the raw, untrimmed text, unlike the change-password tab, so a
            ' trailing space makes the two entries differ.
            If Not (MistxtPasswordAdd.Text = MistxtPasswordAgainAdd.Text) Then
                MessageBox.Show("คุณป้อนรหัส Password ไม่เหมือนกัน กรุณาป้อนใหม่ ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtPasswordAgainAdd.Focus()
                MistxtPasswordAgainAdd.SelectAll()
                Exit Sub
            End If
        Catch ex As Exception

        End Try


        If MessageBox.Show("คุณต้องการเพิ่ม UserName ใหม่ ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim Ls_Type As String = ""
                Dim Ls_key_id As String = ""
                Dim Lb_checkDup As Boolean = False
                Dim Ls_MAXkeyID As String = ""

                ' The account type code is "2" for admin, "1" for user, and an empty string when
                ' neither box is checked.
                If chkAdmin.Checked = True Then
                    Ls_Type = "2"
                Else
                    If chkUser.Checked = True Then
                        Ls_Type = "1"
                    End If
                End If
                ' A True result from ChkUserNameDup means the name is already taken. The password
                ' box is then cleared, but the name stays selected for editing.
                Lb_checkDup = clsBusiness.Lc_Business.ChkUserNameDup(MistxtUserNameAdd.Text)
                If Lb_checkDup = True Then
                    MessageBox.Show("UserName ที่คุณป้อน ซ้ำ ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    MistxtUserNameAdd.Focus()
                    MistxtUserNameAdd.SelectAll()
                    MistxtPasswordAdd.Text = ""
                Else

                    ' The key for the new row comes from ChkMaxUserName and is passed as-is as the
                    ' first insert argument.
                    Ls_MAXkeyID = clsBusiness.Lc_Business.ChkMaxUserName
                    Dim Ls_date As String = DateTime.Now.ToString

                    Dim Ls_PasswordHash As String = clsFunction.MD5Encrypt(MistxtPasswordAgainAdd.Text)
                    ' New users get the fixed permission string "T|T|F|F|F|T". In the order used
                    ' by cmdAdjust_Click, this allows IPD, OPD and refer-out and denies Service,
                    ' Setting and Help. The stored password is the repeat entry, which the check
                    ' above guarantees equals the first one. The timestamp is the local clock in
                    ' the current culture's default format.
                    Lb_checkDup = Lc_BusinessEntity.InstTables_TUsername(Ls_MAXkeyID, MistxtUserNameAdd.Text, MistxtPasswordAgainAdd.Text, "T|T|F|F|F|T", Ls_Type, Ls_date)
                    ShowAllUserName()

                    MessageBox.Show("เพิ่ม UserName ใหม่ เรียบร้อยแล้ว ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ClearAllData()
                    MistxtUserNameAdd.Focus()
                End If

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Resets only the three add-user text boxes; the account-type checkboxes keep their state for
    ''' the next entry.
    ''' </summary>
    Private Sub ClearAllData()
        Try
            MistxtUserNameAdd.Text = ""
            MistxtPasswordAdd.Text = ""
            MistxtPasswordAgainAdd.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reloads dgvUserNameList from ReadData_LUsername, writing each row's username, passwords and
    ''' auth values into three grid columns. The last two columns are hidden, so the auth string
    ''' stays available to dgvUserNameList_CellClick without being shown.
    ''' </summary>
    Private Sub ShowAllUserName()
        Dim ds1 As New DataSet
        Dim i As Integer
        Dim Ls_pass As String = ""
        Try
            ds1 = Lc_Business.ReadData_LUsername
            ' When the query returns no rows, the grid is left as it was and cmdAdjust is not
            ' touched.
            If ds1.Tables("Table1").Rows.Count <> 0 Then
                ' Existing rows are removed before new ones are added, so repeated refreshes do
                ' not duplicate users.
                dgvUserNameList.Rows.Clear()
                With dgvUserNameList
                    .Columns(0).HeaderText = "USERNAME"
                    .Columns(1).HeaderText = "PASSWORD"
                    .Columns(2).HeaderText = "auth"
                    .Columns(0).Width = 200
                    .Columns(1).Width = 200
                    .Columns(1).Visible = False
                    .Columns(2).Visible = False
                End With

                For i = 0 To ds1.Tables("Table1").Rows.Count - 1
                    Ls_pass = ""
                    Ls_pass = ds1.Tables(0).Rows(i).Item("passwords").ToString.Trim()
                    dgvUserNameList.Rows.Add(ds1.Tables(0).Rows(i).Item("username").ToString.Trim(), Ls_pass, ds1.Tables(0).Rows(i).Item("auth").ToString())
                Next
                ' cmdAdjust is enabled only after the grid has been filled with at least one user
                ' row.
                cmdAdjust.Enabled = True
            End If
            ds1.Clear()
            ds1.Dispose()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        ClearAllData()
    End Sub
    ''' <summary>
    ''' These two handlers keep chkStatus1 and chkStatus0 mutually exclusive; cmdEditSave_Click
    ''' still checks both combinations.
    ''' </summary>
    Private Sub chkStatus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStatus1.Click
        chkStatus0.Checked = False
    End Sub
    Private Sub chkStatus0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStatus0.Click
        chkStatus1.Checked = False
    End Sub
    ''' <summary>
    ''' Requires only a non-empty name and password. After confirmation it maps the chosen status
    ''' box to "0" or "1" and passes the name, password and code to Update_IsnormalUsername. The
    ''' grid is refreshed and a message shown only when that call returns True; a False result
    ''' produces no message.
    ''' </summary>
    Private Sub cmdEditSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditSave.Click
        Try
            If MistxtEditUserName.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อน UserName ก่อน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtEditUserName.Focus()
                Exit Sub
            End If

            If MistxtEditPassword.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                MistxtEditPassword.Focus()
                Exit Sub
            End If

        Catch ex As Exception

        End Try

        If MessageBox.Show("คุณต้องการแก้ไขสถานะ UserName ใช่หรือไม่?", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Try
                Dim Ls_Stus As String = ""
                Dim Lb_Update As Boolean = False
                ' The both-checked and none-checked cases are rejected separately, each with its
                ' own hint, before any database call.
                If chkStatus0.Checked = True And chkStatus1.Checked = True Then
                    MessageBox.Show("กรุณาเลือก Checkbox อย่างใดอย่างหนึ่ง", "คำแนะนำ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If chkStatus0.Checked = False And chkStatus1.Checked = False Then
                    MessageBox.Show("กรุณาเลือก Checkbox ", "คำแนะนำ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                If chkStatus0.Checked = True Then
                    Ls_Stus = "0"
                ElseIf chkStatus1.Checked = True Then
                    Ls_Stus = "1"
                End If
                Lb_Update = Lc_BusinessEntity.Update_IsnormalUsername(MistxtEditUserName.Text, MistxtEditPassword.Text, Ls_Stus)
                If Lb_Update = True Then
                    ShowAllUserName()
                    MessageBox.Show("แก้ไขสถานะ UserName เรียบร้อยแล้ว ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            End Try
        End If
    End Sub

#End Region

#Region ":AllowUser"
    ''' <summary>
    ''' Builds a six-flag permission string in a fixed order (IPD, OPD, Service, Setting, Help,
    ''' refer-out) joined by "|", then saves it for the user in the grid's current row. For example,
    ''' checking only IPD and Help gives "T|F|F|F|T|F". This order must match the indexes read back
    ''' in dgvUserNameList_CellClick.
    ''' </summary>
    Private Sub cmdAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdjust.Click
        Try
            Dim Lc_DataIPD As String = ""

            ''IPD
            If chkIPD.Checked = True Then
                Lc_DataIPD = "T"
            Else
                Lc_DataIPD = "F"
            End If

            ''OPD
            If chkOPD.Checked = True Then
                Lc_DataIPD += "|T"
            Else
                Lc_DataIPD += "|F"
            End If

            ''Service
            If chkService.Checked = True Then
                Lc_DataIPD += "|T"
            Else
                Lc_DataIPD += "|F"
            End If
            ''Setting
            If chkSetting.Checked = True Then
                Lc_DataIPD += "|T"
            Else
                Lc_DataIPD += "|F"
            End If
            ''Help
            If chkHelp.Checked = True Then
                Lc_DataIPD += "|T"
            Else
                Lc_DataIPD += "|F"
            End If
            ''referout
            If chkOprefer.Checked = True Then
                Lc_DataIPD += "|T"
            Else
                Lc_DataIPD += "|F"
            End If

            ' The user name comes from the cell named "Column1" of the current row. With no
            ' current row, CurrentRow is Nothing and the resulting exception is swallowed, so
            ' nothing is saved or shown.
            Dim Ls_UserName As String = dgvUserNameList.Rows(dgvUserNameList.CurrentRow.Index).Cells("Column1").Value.ToString
            If Lc_BusinessEntity.UpdateRole(Lc_DataIPD, Ls_UserName) = True Then
                ' Refreshing the grid reloads the hidden auth column, so a later click on the row
                ' shows the saved flags.
                Call ShowAllUserName()
                MessageBox.Show("ทำการปรับปรุงสิทธิสำเร็จ")
            Else
                MessageBox.Show("ทำการปรับปรุงสิทธิไม่สำเร็จ")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Checks all six permission boxes; nothing is saved until cmdAdjust is clicked.
    ''' </summary>
    Private Sub cmdSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectAll.Click
        chkIPD.Checked = True
        chkOPD.Checked = True
        chkOprefer.Checked = True
        chkService.Checked = True
        chkSetting.Checked = True
        chkHelp.Checked = True
    End Sub
    ''' <summary>
    ''' Unchecks all six permission boxes; like Select All, this only changes the screen.
    ''' </summary>
    Private Sub cmdClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearAll.Click
        chkIPD.Checked = False
        chkOPD.Checked = False
        chkOprefer.Checked = False
        chkService.Checked = False
        chkSetting.Checked = False
        chkHelp.Checked = False
    End Sub
    Private Sub dgvUserNameList_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvUserNameList.SelectionChanged

    End Sub
    ''' <summary>
    ''' Loads the permission checkboxes from the hidden third cell of the clicked row; header clicks
    ''' give RowIndex -1 and are ignored. The string is split on "|", and part i maps to the box
    ''' that cmdAdjust_Click writes at position i. At least five parts are required, and a five-part
    ''' string leaves chkOprefer as it was. For example, "T|F|T|F|F" checks IPD and Service only.
    ''' </summary>
    Private Sub dgvUserNameList_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUserNameList.CellClick
        If e.RowIndex >= 0 Then
            Dim str As String = CStr(dgvUserNameList.Rows(e.RowIndex).Cells(2).Value)
            Dim specials As Char() = New Char() {"|"c}

            ' Split string based on pipe
            Dim words As String() = str.Split(specials)
            chkIPD.Checked = (words(0) = "T")
            chkOPD.Checked = (words(1) = "T")
            chkService.Checked = (words(2) = "T")
            chkSetting.Checked = (words(3) = "T")
            chkHelp.Checked = (words(4) = "T")
            If words.Length > 5 Then
                chkOprefer.Checked = (words(5) = "T")
            End If
        End If
    End Sub

#End Region

End Class
