Imports System.IO
Imports Xunit

''' <summary>
''' The program's start (first login, login, main menu) and its settings screens: users, hospital
''' code, doctors, backup and restore, patch and e-Pac files. Rows made here use user names t7...,
''' hospital code 10007 and doctor codes T7..., and are removed afterwards.
''' </summary>
Public Class StartAndSettingsTests

    ''' <summary>
    ''' Folder holding the test assembly. The fixture files (bin\ConfigDB.xml, bin\eClaim2008.mdb,
    ''' DRG.dll and contact.html) are copied from here, so they must be deployed beside the test
    ''' build output.
    ''' </summary>
    Private Shared ReadOnly TestDir As String = Path.GetDirectoryName(GetType(StartAndSettingsTests).Assembly.Location)

    ''' <summary>
    ''' The files frmLogin expects beside the exe (bin\ConfigDB.xml, bin\eClaim2008.mdb) are put
    ''' beside the test runner, and the configuration the screens write goes to a copy of its own.
    ''' </summary>
    Private Shared Function UseConfigCopy() As String
        ' Every test calls UseConfigCopy first, so this connect runs before any TestDatabase.Sql
        ' or Value call in the file.
        TestDatabase.Connect()
        ' Under a test host, Application.StartupPath is the runner's folder, so the program's
        ' files are placed there rather than beside the program's own exe.
        Dim exeBin As String = Path.Combine(Application.StartupPath, "bin")
        Directory.CreateDirectory(exeBin)
        For Each f In {"ConfigDB.xml", "eClaim2008.mdb"}
            ' A file is copied only when it is missing, so a copy left by an earlier test is kept.
            ' File.Copy without overwrite would throw on an existing file.
            If Not File.Exists(Path.Combine(exeBin, f)) Then File.Copy(Path.Combine(TestDir, "bin", f), Path.Combine(exeBin, f))
        Next
        For Each f In {"DRG.dll", "contact.html"}
            If Not File.Exists(Path.Combine(Application.StartupPath, f)) Then File.Copy(Path.Combine(TestDir, f), Path.Combine(Application.StartupPath, f))
        Next
        ' Datas also holds the Backup and Attach folders used by later tests. CreateDirectory does
        ' nothing when the folder already exists.
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Datas"))
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Config"))
        ' A fixed temp name shared by all tests in the file.
        Dim config As String = Path.Combine(Path.GetTempPath(), "t7_ConfigDB.xml")
        ' Overwrite is True, so each test starts from the deployed ConfigDB.xml rather than from
        ' whatever an earlier test saved into the copy.
        File.Copy(Path.Combine(TestDir, "bin", "ConfigDB.xml"), config, True)
        ' The screens write their configuration through XmlConfigDbPath, so pointing it at the
        ' copy keeps the deployed file unchanged. The hospital-code test loads this same path to
        ' check what was saved.
        ClsVariableShare.XmlConfigDbPath = config
        Return config
    End Function

    ''' <summary>
    ''' Runs a scalar query on the program's own connection and returns the first column of the
    ''' first row as text. Convert.ToString turns a missing row (Nothing) or DBNull into an empty
    ''' string, so the tests can compare plain strings such as "0" from count(*).
    ''' </summary>
    Private Shared Function Value(ByVal sql As String) As String
        Dim cmd = DataAccess.clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = sql
        Return Convert.ToString(cmd.ExecuteScalar())
    End Function

    ''' <summary>Answers Yes to a Yes/No message box (Mono's Yes button has no DialogResult of its own).</summary>
    Private Shared Sub ClickYes(ByVal f As Form)
        ' Only buttons placed directly on the form are searched. The first one that is Yes, by
        ' DialogResult or by caption, is clicked and the loop stops, so a No button after it is
        ' never pressed.
        For Each b As Button In f.Controls.OfType(Of Button)()
            If b.DialogResult = DialogResult.Yes OrElse b.Text = "Yes" Then b.PerformClick() : Exit Sub
        Next
    End Sub

    ''' <summary>A file made the way the screens read it: one XML entry zipped, then clsFunction.Encrypt.</summary>
    Private Shared Function EncryptedZip(ByVal entryName As String, ByVal xml As String) As String
        ' The bytes are read from zipped only after End Using, because the archive's closing
        ' records are written when the zip stream is disposed. MemoryStream.ToArray still returns
        ' the bytes after the stream has been closed.
        Dim zipped As New MemoryStream
        Using outStream As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(zipped)
            outStream.PutNextEntry(New ICSharpCode.SharpZipLib.Zip.ZipEntry(entryName))
            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(xml)
            outStream.Write(bytes, 0, bytes.Length)
        End Using
        ' The file name is built from the entry name, so two calls with the same entry name write
        ' to the same temp file, and the second replaces the first.
        Dim file As String = Path.Combine(Path.GetTempPath(), "t7_" & entryName & ".edp")
        ' The whole archive is encrypted as one byte array, so the screen reading the file must
        ' first decrypt and then unzip.
        IO.File.WriteAllBytes(file, Common.clsFunction.Encrypt(zipped.ToArray()))
        Return file
    End Function

    <Fact>
    Public Sub FirstLoginMakesTheUserThenAWrongPasswordWarnsAndTheRightOneOpensTheMainMenu()
        ' First-login path: the user table is emptied, so frmLogin offers frmFirstLogin, and the
        ' handler below fills that form in.
        UseConfigCopy()
        ' The user table is this test's alone: it is set aside, emptied, and put back afterwards.
        TestDatabase.Sql("drop table if exists t7_username_keep")
        TestDatabase.Sql("create table t7_username_keep as select * from l_username")
        TestDatabase.Sql("delete from l_username")
        Dim login As New frmLogin
        Try
            Using d As New Dialogs
                ' Every form passed to OnDialog reaches this handler. TryCast makes it act only on
                ' frmFirstLogin and ignore any other form, such as the message asserted below.
                d.OnDialog = Sub(f)
                                 Dim first = TryCast(f, frmFirstLogin)
                                 If first Is Nothing Then Exit Sub
                                 first.MistxtUserNameAdd.Text = "t7first"
                                 first.MistxtPasswordAdd.Text = "t7pass1"
                                 first.MistxtPasswordAgainAdd.Text = "t7pass1"
                                 first.cmdLogin.PerformClick()
                             End Sub
                login.Show()
                ' Twenty DoEvents passes give the login form's load and the first-login dialog
                ' time to run before the assertions. This is a fixed number of passes, not a wait
                ' for a condition.
                For i = 1 To 20
                    Application.DoEvents()
                Next
                Assert.Contains(d.Seen, Function(s) s.Contains("ครั้งแรก"))
            End Using
            ' The first user gets isnormal "2", the same value the admin rows inserted by the
            ' other tests carry. Ordinary users get "1".
            Assert.Equal("2", Value("select isnormal from l_username where username = 't7first' and passwords = 't7pass1'"))

            Using d As New Dialogs
                login.txtUserName.Text = "t7first"
                login.txtPWD.Text = "wrong"
                login.cmdLogin.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("ไม่ถูกต้อง"))
            End Using
            ' After a wrong password, the main menu must not have opened.
            Assert.False(Application.OpenForms.OfType(Of frmMain)().Any())

            Using d As New Dialogs
                login.txtUserName.Text = "t7first"
                login.txtPWD.Text = "t7pass1"
                login.cmdLogin.PerformClick()
            End Using
            ' Single fails when no frmMain is open or when more than one is. A frmMain left
            ' undisposed by another test would therefore break this line.
            Dim main As frmMain = Application.OpenForms.OfType(Of frmMain)().Single()
            Assert.Equal("t7first", ClsVariableShare.WinApp_UserName)

            ' Each item of the settings menu opens its screen.
            Dim opened As New List(Of String)
            ' The drop-down items are clicked in menu order, and the type name of each form handed
            ' to OnDialog is recorded, so the expected list below follows the menu order.
            For Each item As ToolStripItem In main.mnuSetting.DropDownItems
                Using d As New Dialogs
                    d.OnDialog = Sub(f) opened.Add(f.GetType().Name)
                    item.PerformClick()
                End Using
            Next
            ' frmMain is disposed before the assertion, so a mismatch does not leave it open for
            ' later tests that look it up with Single.
            main.Dispose()
            Assert.Equal({"frmUserManagement", "frmDocter", "frmBackupRestoreDatabase", "frmUpdateTableOffline", "frmUpdateePac", "frmTextAppeal", "frmAboutBox"}, opened)
        Finally
            login.Dispose()
            ' Emptying the table before refilling it from the copy removes t7first and brings back
            ' exactly the original rows.
            TestDatabase.Sql("delete from l_username")
            TestDatabase.Sql("insert into l_username select * from t7_username_keep")
            TestDatabase.Sql("drop table t7_username_keep")
        End Try
    End Sub

    <Fact>
    Public Sub FirstLoginRefusesAConfirmationThatDiffersFromThePasswordBySpaces()
        UseConfigCopy()
        ' Removes any t7space row left by an earlier run, so the zero count below can only come
        ' from this run.
        TestDatabase.Sql("delete from l_username where username = 't7space'")
        Dim first As New frmFirstLogin
        Try
            first.Show()
            Using d As New Dialogs
                first.MistxtUserNameAdd.Text = "t7space"
                first.MistxtPasswordAdd.Text = "t7pass1"
                ' The confirmation differs only by a leading space. The expected mismatch message
                ' and the zero count show that the comparison does not trim.
                first.MistxtPasswordAgainAdd.Text = " t7pass1"
                first.cmdLogin.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("ไม่เหมือนกัน"))
            End Using
            Assert.Equal("0", Value("select count(*) from l_username where username = 't7space'"))
        Finally
            first.Dispose()
            TestDatabase.Sql("delete from l_username where username = 't7space'")
        End Try
    End Sub

    <Fact>
    Public Sub AdminAddsAUserDisablesItAndGivesItRights()
        UseConfigCopy()
        TestDatabase.Sql("delete from l_username where username in ('t7adm', 't7user')")
        ' auth holds six T/F flags separated by '|'. This row has every flag set and isnormal "2",
        ' and it is the account used at the admin login below.
        TestDatabase.Sql("insert into l_username (ontimes, username, aid, auth, passwords, isnormal) values (null, 't7adm', 'A700000001', 'T|T|T|T|T|T', 't7pass1', '2')")
        Dim frm As New frmUserManagement
        Try
            frm.Show()
            frm.MisUserAdmin.Text = "t7adm"
            frm.MisPWDAdmin.Text = "t7pass1"
            frm.cmdLoginAdmin.PerformClick()
            ' The third tab page (index 2) is enabled only after the admin login succeeds.
            Assert.True(frm.TabControl1.TabPages(2).Enabled)

            frm.TabControl1.SelectedTab = frm.TabPage1
            ' ClickYes answers the confirmation asked before the new user is saved.
            Using d As New Dialogs With {.OnDialog = AddressOf ClickYes}
                frm.MistxtUserNameAdd.Text = "t7user"
                frm.MistxtPasswordAdd.Text = "t7pw22"
                frm.MistxtPasswordAgainAdd.Text = "t7pw22"
                frm.chkUser.Checked = True
                frm.cmdAddANDSave.PerformClick()
            End Using
            ' The concat gives isnormal, then '|', then auth. With chkUser ticked, the new user
            ' gets isnormal 1 and the flags T|T|F|F|F|T, hence "1|T|T|F|F|F|T".
            Assert.Equal("1|T|T|F|F|F|T", Value("select concat(isnormal, '|', auth) from l_username where username = 't7user' and passwords = 't7pw22'"))

            frm.TabControl1.SelectedTab = frm.TabPage2
            Using d As New Dialogs With {.OnDialog = AddressOf ClickYes}
                frm.MistxtEditUserName.Text = "t7user"
                frm.MistxtEditPassword.Text = "t7pw22"
                ' chkStatus0 sets isnormal to 0, and the next assertion checks exactly that.
                frm.chkStatus0.Checked = True
                frm.cmdEditSave.PerformClick()
            End Using
            Assert.Equal("0", Value("select isnormal from l_username where username = 't7user'"))
            ' For the disabled user, LoginAdmin returns the text "NULL" rather than a user value.
            Assert.Equal("NULL", Business.ClsBusiness.Lc_Business.LoginAdmin("t7user", "t7pw22"))

            ' Rights: the user's row is chosen in the list, the boxes ticked, then saved; a click on
            ' the row shows them again.
            frm.TabControl1.SelectedTab = frm.TabPage3
            ' The first cell of each grid row holds the user name.
            Dim row As DataGridViewRow = frm.dgvUserNameList.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "t7user")
            frm.dgvUserNameList.CurrentCell = row.Cells(0)
            Assert.False(row.Cells(1).Visible, "the list shows no password")
            ' Clearing every box first means only the two ticked below reach the saved flags.
            frm.cmdClearAll.PerformClick()
            frm.chkIPD.Checked = True
            frm.chkSetting.Checked = True
            Using d As New Dialogs
                frm.cmdAdjust.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("สำเร็จ"))
            End Using
            ' The flags follow the order chkIPD, chkOPD, chkService, chkSetting, chkHelp,
            ' chkOprefer, as the check at the end of this test pairs them. Only IPD (first) and
            ' Setting (fourth) are T.
            Assert.Equal("T|F|F|T|F|F", Value("select auth from l_username where username = 't7user'"))
            ' Ticking every box first shows that the click below reloads the flags from the saved
            ' row, rather than leaving the boxes as they were.
            frm.cmdSelectAll.PerformClick()
            ' The row is found again by name, so the click below targets whichever row holds
            ' t7user now.
            row = frm.dgvUserNameList.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = "t7user")
            ' OnCellClick is protected, so reflection is used to raise CellClick for column 0 of
            ' that row, as a real click would.
            GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm.dgvUserNameList, {New DataGridViewCellEventArgs(0, row.Index)})
            Assert.Equal({True, False, False, True, False, False}, {frm.chkIPD.Checked, frm.chkOPD.Checked, frm.chkService.Checked, frm.chkSetting.Checked, frm.chkHelp.Checked, frm.chkOprefer.Checked})
        Finally
            frm.Dispose()
            TestDatabase.Sql("delete from l_username where username in ('t7adm', 't7user')")
        End Try
    End Sub

    <Fact>
    Public Sub UserChangesItsPassword_AndAChangeTheDatabaseRefusesIsNotReportedAsDone()
        UseConfigCopy()
        TestDatabase.Sql("delete from l_username where username in ('t7adm', 't7user')")
        ' Both rows are inserted in one statement. t7user, isnormal "1", is the account whose
        ' password is changed.
        TestDatabase.Sql("insert into l_username (ontimes, username, aid, auth, passwords, isnormal) values (null, 't7adm', 'A700000001', 'T|T|T|T|T|T', 't7pass1', '2'), (null, 't7user', 'A700000002', 'T|T|T|T|T|T', 't7pw22', '1')")
        Dim frm As New frmUserManagement
        Try
            frm.Show()
            frm.MisUserAdmin.Text = "t7adm"
            frm.MisPWDAdmin.Text = "t7pass1"
            frm.cmdLoginAdmin.PerformClick()
            frm.TabControl1.SelectedTab = frm.TabPage5
            ' Changes the password and returns the last message shown.
            Dim change = Function(oldPwd As String, newPwd As String) As String
                             frm.MisOldUserName.Text = "t7user"
                             frm.MisOldPwd.Text = oldPwd
                             frm.MisNewPwd.Text = newPwd
                             frm.MisNewPwdAgain.Text = newPwd
                             Using d As New Dialogs With {.OnDialog = AddressOf ClickYes}
                                 frm.cmdChangPWD.PerformClick()
                                 Return d.Seen.Last()
                             End Using
                         End Function
            ' The first change moves the password from t7pw22 to t7pw33 and must report success.
            Assert.Contains("เรียบร้อยแล้ว", change("t7pw22", "t7pw33"))
            ' The second change is refused by the database.
            TestDatabase.Sql("create trigger t7_refuse before update on l_username for each row signal sqlstate '45000'")
            Assert.Contains("ไม่สำเร็จ", change("t7pw33", "t7pw44"))
            ' The stored password is still the one from the first change, so the refused update
            ' left the row unchanged.
            Assert.Equal("t7pw33", Value("select passwords from l_username where username = 't7user'"))
        Finally
            frm.Dispose()
            ' The trigger is dropped with "if exists" in Finally, so a failure before it was
            ' created still cleans up, and later tests' updates on l_username are not blocked.
            TestDatabase.Sql("drop trigger if exists t7_refuse")
            TestDatabase.Sql("delete from l_username where username in ('t7adm', 't7user')")
        End Try
    End Sub

    <Fact>
    Public Sub HospitalCodeAndDoctorsAreSavedAndShownWhenTheScreensOpenAgain()
        ' The path is kept so the saved XML can be loaded and checked below.
        Dim config As String = UseConfigCopy()
        TestDatabase.Sql("drop table if exists t7_confighcode_keep")
        TestDatabase.Sql("create table t7_confighcode_keep as select * from l_confighcode")
        ' The hospital row links code 10007 to province T7, and the province row gives T7 its
        ' name, so the code search can fill in the province name.
        TestDatabase.Sql("insert into l_hospital (province_id, hmain, hname) values ('T7', '10007', 'โรงพยาบาลทดสอบเจ็ด')")
        TestDatabase.Sql("insert into l_province (province_name, province_id) values ('จังหวัดทดสอบเจ็ด', 'T7')")
        Try
            ' The program's start (frmLogin) adds the default-scheme nodes the screen writes to
            ' (with an empty user table it also offers the first login, closed here).
            Using login As New frmLogin, d As New Dialogs
                login.Show()
                Application.DoEvents()
            End Using
            Using frm As New frmConfigHmain, d As New Dialogs
                frm.Show()
                frm.txtHCode.Text = "10007"
                frm.cmdSearchHCode.PerformClick()
                Assert.Equal("จังหวัดทดสอบเจ็ด", frm.txtProvinceName.Text)
                ' The scheme is set through Right_id on the combo, without opening its list.
                frm.ComboInscl1.Right_id = "OFC"
                frm.cmdSaveHcode.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("บันทึกเสร็จ"))
            End Using
            ' ExecuteScalar reads only the first row. The expected value is the hospital code
            ' together with the province id that the search found.
            Assert.Equal("10007|T7", Value("select concat(hcode, '|', province_id) from l_confighcode"))
            Dim xml As New Xml.XmlDocument
            xml.Load(config)
            ' The scheme chosen on the screen is saved in the DefaultMaininscl node of the
            ' configuration copy, not in the database.
            Assert.Equal("OFC", xml.SelectSingleNode("/Configuration/Configurations/DefaultMaininscl").InnerText)
            Using frm As New frmConfigHmain
                frm.Show()
                ' A freshly opened screen shows the saved code and the hospital's name, so both
                ' are reloaded when the form opens.
                Assert.Equal({"10007", "โรงพยาบาลทดสอบเจ็ด"}, {frm.txtHCode.Text, frm.txtHcodeName.Text})
            End Using

            Using frm As New frmDocter
                frm.Show()
                frm.txtDocCode.Text = "T7D001"
                frm.txtDocName.Text = "หมอเจ็ด"
                frm.txtSpecialist.Text = "ศัลย์"
                frm.cmdSave.PerformClick()
            End Using
            ' A new frmDocter is used so that the list is filled by loading, not left over from
            ' the save.
            Using frm As New frmDocter
                frm.Show()
                ' The list item's text is the doctor code. Subitems 1 and 2 hold the name and the
                ' specialty.
                Dim item As ListViewItem = frm.lsvDocter.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "T7D001")
                Assert.Equal("หมอเจ็ด|ศัลย์", item.SubItems(1).Text & "|" & item.SubItems(2).Text)
                item.Selected = True
                frm.cmdDelete.PerformClick()
            End Using
            Assert.Equal("0", Value("select count(*) from l_docter where doccode = 'T7D001'"))
        Finally
            TestDatabase.Sql("delete from l_confighcode")
            TestDatabase.Sql("insert into l_confighcode select * from t7_confighcode_keep")
            TestDatabase.Sql("drop table t7_confighcode_keep")
            TestDatabase.Sql("delete from l_hospital where hmain = '10007'")
            TestDatabase.Sql("delete from l_province where province_id = 'T7'")
            ' The "T7D%" pattern also removes the doctor row inserted by the backup test.
            TestDatabase.Sql("delete from l_docter where doccode like 'T7D%'")
        End Try
    End Sub

    <Fact>
    Public Sub BackupWritesAZipOfTheTablesAndRestoreBringsTheRowsBack()
        UseConfigCopy()
        TestDatabase.Sql("drop table if exists t7_confighcode_keep")
        TestDatabase.Sql("create table t7_confighcode_keep as select * from l_confighcode")
        TestDatabase.Sql("delete from l_confighcode")
        ' The table holds only this row. WinApp_HCode is emptied below, yet the backup name still
        ' carries 10007, the code in this one row.
        TestDatabase.Sql("insert into l_confighcode (hcode, province_id) values ('10007', 'T7')")
        TestDatabase.Sql("insert into l_docter (doccode, docname) values ('T7D002', 'หมอสำรอง')")
        Dim backupDir As String = Path.Combine(Application.StartupPath, "Datas", "Backup")
        Dim restoreZip As String = Path.Combine(Path.GetTempPath(), "t7_restore.zip")
        Try
            If Directory.Exists(backupDir) Then
                ' Earlier backups for 10007 are deleted so that the Single lookup below can find
                ' only this run's file.
                For Each old In Directory.GetFiles(backupDir, "eclaim_10007*.zip")
                    File.Delete(old)
                Next
            End If
            ClsVariableShare.WinApp_HCode = ""
            Using frm As New frmBackupRestoreDatabase, d As New Dialogs
                frm.Show()
                frm.cmdBackupAcc.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("เสร็จเรียบร้อย"))
            End Using
            Dim zipPath As String = Directory.GetFiles(backupDir, "eclaim_10007_*.zip").Single()
            Using zip As New ICSharpCode.SharpZipLib.Zip.ZipFile(zipPath)
                ' The archive must hold one entry per table in the list that GetTableListForBackup
                ' returns.
                Assert.Equal(GetTableListForBackup().Length, CInt(zip.Count))
                ' The L_DOCTER.xml entry must contain the doctor row inserted above.
                Dim doctors As String = New StreamReader(zip.GetInputStream(zip.GetEntry("L_DOCTER.xml"))).ReadToEnd()
                Assert.Contains("T7D002", doctors)
                ' The restore is tried on the hospital-code table alone, the one table here that
                ' no other screen's test writes: an archive holding only that entry of the backup.
                Using outStream As New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(File.Create(restoreZip))
                    outStream.PutNextEntry(New ICSharpCode.SharpZipLib.Zip.ZipEntry("L_confighcode.xml"))
                    ' The entry's bytes are copied unchanged into a new archive that holds nothing
                    ' else.
                    zip.GetInputStream(zip.GetEntry("L_confighcode.xml")).CopyTo(outStream)
                End Using
            End Using
            ' The table is emptied, so any row found after the restore can only have come from the
            ' archive.
            TestDatabase.Sql("delete from l_confighcode")
            Using frm As New frmBackupRestoreDatabase, d As New Dialogs With {.OnDialog = AddressOf ClickYes}
                frm.Show()
                frm.TabControl1.SelectedTab = frm.TabPage2
                frm.txtFileName.Text = restoreZip
                frm.btnRestoreDatabase.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("สำเร็จ"))
            End Using
            ' group_concat joins all the rows, so an extra or duplicate row would give a longer
            ' string than the single "10007|T7".
            Assert.Equal("10007|T7", Value("select group_concat(concat(hcode, '|', province_id)) from l_confighcode"))
        Finally
            TestDatabase.Sql("delete from l_confighcode")
            TestDatabase.Sql("insert into l_confighcode select * from t7_confighcode_keep")
            TestDatabase.Sql("drop table t7_confighcode_keep")
            TestDatabase.Sql("delete from l_docter where doccode like 'T7D%'")
            ClsVariableShare.WinApp_HCode = ""
            ' The restore archive and this run's backup files are removed, leaving the Backup
            ' folder as it was for the next run.
            File.Delete(restoreZip)
            For Each written In Directory.GetFiles(backupDir, "eclaim_10007_*.zip")
                File.Delete(written)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub PatchFileRunsItsStatementsOnTheDatabase()
        UseConfigCopy()
        ' Each Patch element carries MySql and Access attributes, and the first one holds two
        ' statements separated by ';'. The result below shows that only the MySql="1" patch ran.
        Dim file As String = EncryptedZip("patch.xml", "<DatabasePatch><PatchVersion></PatchVersion><PatchData>" &
            "<Version value=""1""><Patch MySql=""1"" Access=""0"">insert into l_docter (doccode, docname) values ('T7P001', 'patched');" &
            "update l_docter set specialist = 'MySql' where doccode = 'T7P001'</Patch>" &
            "<Patch MySql=""0"" Access=""1"">update l_docter set specialist = 'Access' where doccode = 'T7P001'</Patch></Version></PatchData></DatabasePatch>")
        Try
            Using frm As New frmUpdateTableOffline, d As New Dialogs
                frm.Show()
                frm.txtFileName.Text = file
                frm.btnImportXml.PerformClick()
                ' Exactly one message is shown, and it is the completion message.
                Assert.Contains("ทำการปรับปรุงข้อมูลแล้ว", d.Seen.Single())
            End Using
            ' "patched|MySql" shows that both statements of the first patch ran, the insert and
            ' then the update, and that the Access-only update did not.
            Assert.Equal("patched|MySql", Value("select concat(docname, '|', specialist) from l_docter where doccode = 'T7P001'"))
        Finally
            TestDatabase.Sql("delete from l_docter where doccode = 'T7P001'")
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub EPacFileCopiesTheAcceptedClaimForCorrectionAndMarksTheOriginal()
        UseConfigCopy()
        ' The shared hospital code is set to the claim's hcode and is emptied again in Finally.
        ClsVariableShare.WinApp_HCode = "10007"
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Datas", "Attach"))
        ' This is a claim with status '4' and a sent file name. The ePac record below names it by
        ' claim number, HN and admission time.
        TestDatabase.Sql("insert into m_registerdata (eclaim_no, hcode, hn, dateadm, timeadm, status, filename_send) values ('00000007007', '10007', 't7hn01', '25691201', '0930', '4', 't7send.ecd')")
        TestDatabase.Sql("insert into m_diagnosis (eclaim_no, hcode, class, sdx1) values ('00000007007', '10007', '1', 'A09')")
        ' Each Table row carries the claim's ECLAIM_NO, HN, DATEADM and TIMEADM plus the epac_id
        ' to store.
        Dim file As String = EncryptedZip("ePac_v2.xml", "<NewDataSet><Table><ECLAIM_NO>00000007007</ECLAIM_NO><HN>t7hn01</HN>" &
            "<DATEADM>25691201</DATEADM><TIMEADM>0930</TIMEADM><epac_id>T7EP1</epac_id></Table></NewDataSet>")
        Try
            Using frm As New frmUpdateePac, d As New Dialogs
                frm.Show()
                frm.txtFileName.Text = file
                frm.btnImportXml.PerformClick()
                ' The result appears in lsvResult, one row with the status text in column 3, and
                ' no message box is shown.
                Assert.Empty(d.Seen)
                Assert.Equal("ปรับสถานะข้อมูลแล้ว", frm.lsvResult.Items.Cast(Of ListViewItem)().Single().SubItems(3).Text)
            End Using
            ' The original claim gets status 6 and keeps the epac_id from the file.
            Assert.Equal("6|T7EP1", Value("select concat(status, '|', epac_id) from m_registerdata where eclaim_no = '00000007007'"))
            ' The copy is found through parent_eclaim_no. It starts at status 0 with source E, its
            ' filename is taken from the original's filename_send, and its diagnosis row is copied
            ' too.
            Assert.Equal("0|E|t7send.ecd|A09", Value("select concat(r.status, '|', r.source, '|', r.filename, '|', d.sdx1) from m_registerdata r join m_diagnosis d on d.eclaim_no = r.eclaim_no where r.parent_eclaim_no = '00000007007'"))
        Finally
            ' Diagnoses are deleted first, because the subquery finds both the original and the
            ' copy through m_registerdata, and those rows are removed by the next statement.
            TestDatabase.Sql("delete from m_diagnosis where eclaim_no in (select eclaim_no from m_registerdata where eclaim_no = '00000007007' or parent_eclaim_no = '00000007007')")
            TestDatabase.Sql("delete from m_registerdata where eclaim_no = '00000007007' or parent_eclaim_no = '00000007007'")
            ClsVariableShare.WinApp_HCode = ""
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub EPacCorrectionCopiesTheClaimsAttachmentUnderTheNewNumber()
        UseConfigCopy()
        ClsVariableShare.WinApp_HCode = "10007"
        Dim attach As String = Path.Combine(Application.StartupPath, "Datas", "Attach")
        Directory.CreateDirectory(attach)
        ' Attachments are named hcode_claimnumber_suffix.pdf. The test expects the same name under
        ' the copy's claim number.
        IO.File.WriteAllText(Path.Combine(attach, "10007_00000007027_t7.pdf"), "t7")
        TestDatabase.Sql("insert into m_registerdata (eclaim_no, hcode, hn, dateadm, timeadm, status) values ('00000007027', '10007', 't7hn03', '25691203', '1100', '4')")
        Dim file As String = EncryptedZip("ePac_v2.xml", "<NewDataSet><Table><ECLAIM_NO>00000007027</ECLAIM_NO><HN>t7hn03</HN>" &
            "<DATEADM>25691203</DATEADM><TIMEADM>1100</TIMEADM><epac_id>T7EP3</epac_id></Table></NewDataSet>")
        Try
            Using frm As New frmUpdateePac, d As New Dialogs
                frm.Show()
                frm.txtFileName.Text = file
                frm.btnImportXml.PerformClick()
                Assert.Empty(d.Seen)
            End Using
            ' The copy's claim number is assigned by the program, so it is read back through
            ' parent_eclaim_no.
            Dim newNo As String = Value("select eclaim_no from m_registerdata where parent_eclaim_no = '00000007027'")
            ' The file under the new number must have the same content as the original attachment.
            Assert.Equal("t7", IO.File.ReadAllText(Path.Combine(attach, "10007_" & newNo & "_t7.pdf")))
        Finally
            TestDatabase.Sql("delete from m_registerdata where eclaim_no = '00000007027' or parent_eclaim_no = '00000007027'")
            ClsVariableShare.WinApp_HCode = ""
            IO.File.Delete(file)
            ' The pattern matches any claim number, so both the original attachment and the copy
            ' are removed.
            For Each f In Directory.GetFiles(attach, "10007_*_t7.pdf")
                IO.File.Delete(f)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub UserWithoutTheSettingsRightFindsOnlyTheSettingsMenuDisabledAfterLogin()
        UseConfigCopy()
        TestDatabase.Sql("delete from l_username where username = 't7noset'")
        ' The fourth flag, the Setting position in the order the admin test shows, is F, and every
        ' other flag is T.
        TestDatabase.Sql("insert into l_username (ontimes, username, aid, auth, passwords, isnormal) values (null, 't7noset', 'A700000007', 'T|T|T|F|T|T', 't7pass1', '1')")
        Dim login As New frmLogin
        Try
            Using d As New Dialogs
                login.Show()
                login.txtUserName.Text = "t7noset"
                login.txtPWD.Text = "t7pass1"
                login.cmdLogin.PerformClick()
            End Using
            ' Using disposes frmMain, so later tests that look it up with Single do not find this
            ' one.
            Using main As frmMain = Application.OpenForms.OfType(Of frmMain)().Single()
                Assert.False(main.mnuSetting.Enabled)
                ' Each of the other six menus must stay enabled. Its name is passed as the failure
                ' message.
                Assert.All({main.mnuRegis_OPD, main.mnuRegis_IPD, main.mnuImport, main.mnuExport, main.mnuReports, main.mnuCheck}, Sub(m) Assert.True(m.Enabled, m.Name))
            End Using
        Finally
            login.Dispose()
            TestDatabase.Sql("delete from l_username where username = 't7noset'")
        End Try
    End Sub

    <Fact>
    Public Sub TextAppealCopiesTheClaimAsAnAppeal()
        UseConfigCopy()
        TestDatabase.Sql("insert into m_registerdata (eclaim_no, hcode, hn, dateadm, timeadm, status) values ('00000007017', '10007', 't7hn02', '25691202', '1000', '4')")
        TestDatabase.Sql("insert into m_diagnosis (eclaim_no, hcode, class, sdx1) values ('00000007017', '10007', '1', 'J18')")
        Try
            Using frm As New frmTextAppeal, d As New Dialogs
                frm.Show()
                ' The text box takes the claim number of the claim to appeal.
                frm.TextBox1.Text = "00000007017"
                frm.Button1.PerformClick()
                Assert.Empty(d.Seen)
            End Using
            ' The original gets status 7. The expected epac_id equals the claim number without its
            ' last character.
            Assert.Equal("7|0000000701", Value("select concat(status, '|', epac_id) from m_registerdata where eclaim_no = '00000007017'"))
            ' The appeal copy starts at status 0 with source A, and its diagnosis row is copied
            ' from the original.
            Assert.Equal("0|A|J18", Value("select concat(r.status, '|', r.source, '|', d.sdx1) from m_registerdata r join m_diagnosis d on d.eclaim_no = r.eclaim_no where r.parent_eclaim_no = '00000007017'"))
        Finally
            ' Diagnoses are deleted before the claims, because this subquery finds the original
            ' and the copy through m_registerdata.
            TestDatabase.Sql("delete from m_diagnosis where eclaim_no in (select eclaim_no from m_registerdata where eclaim_no = '00000007017' or parent_eclaim_no = '00000007017')")
            TestDatabase.Sql("delete from m_registerdata where eclaim_no = '00000007017' or parent_eclaim_no = '00000007017'")
        End Try
    End Sub

End Class
