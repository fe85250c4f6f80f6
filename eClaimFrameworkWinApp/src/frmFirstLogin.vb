''' <summary>
''' Collects a first user name and password, validates them and saves them as a new user record
''' through the business layer. On load it reads the database type and server address from the XML
''' configuration file and passes them, with the database path, to the shared data-access state
''' before calling getDB_Conn, so the other handlers depend on that state. The save step sends fixed
''' literal values for the remaining record fields and the current time as text. Cancel quits the
''' application and closes whichever shared connection the configured type names. The configuration
''' button opens a modal dialog and may close this form afterwards.
''' </summary>
Public Class frmFirstLogin

    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Try
            ' The checks run in a fixed order and stop at the first failure, focusing the
            ' offending box so the user fixes one problem at a time.
            If MistxtUserNameAdd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อน UserName ก่อน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtUserNameAdd.Focus()
                Exit Sub
            End If

            If MistxtPasswordAdd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtPasswordAdd.Focus()
                Exit Sub
            End If

            If MistxtPasswordAgainAdd.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อนรหัส Password ซ้ำอีกครั้ง ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtPasswordAgainAdd.Focus()
                Exit Sub
            End If

            ' Length counts trimmed text, so leading and trailing spaces do not count. All three boxes have
            ' MaxLength 16, so typing alone cannot go past the upper bound.
            If MistxtUserNameAdd.Text.Trim.Length < 4 Or MistxtUserNameAdd.Text.Length > 16 Then
                MessageBox.Show("UserName ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtUserNameAdd.Focus()
                MistxtUserNameAdd.SelectAll()
                Exit Sub
            End If

            ' As with the user name, the lower bound uses trimmed length, so "ab  " trims to "ab"
            ' with length 2 and is rejected even though four characters were typed.
            If MistxtPasswordAdd.Text.Trim.Length < 4 Or MistxtPasswordAdd.Text.Length > 16 Then
                MessageBox.Show("รหัส Password ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtPasswordAdd.Focus()
                MistxtPasswordAdd.SelectAll()
                Exit Sub
            End If

            If MistxtPasswordAgainAdd.Text.Trim.Length < 4 Or MistxtPasswordAgainAdd.Text.Length > 16 Then
                MessageBox.Show("รหัส Password ต้องมีจำนวนตัวอักษรระหว่าง 4-16 ตัวอักษร ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtPasswordAgainAdd.Focus()
                MistxtPasswordAgainAdd.SelectAll()
                Exit Sub
            End If

            ' The comparison uses trimmed text, so " user1" as the user name and "user1 " as the
            ' password both trim to "user1" and are rejected.
            If MistxtUserNameAdd.Text.Trim = MistxtPasswordAdd.Text.Trim Then
                MessageBox.Show("UserName กับรหัส Password ห้ามเหมือนกัน ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtPasswordAdd.Focus()
                MistxtPasswordAdd.SelectAll()
                Exit Sub
            End If

            ' The two passwords must match exactly, including leading and trailing spaces, as the
            ' value saved below is the untrimmed confirmation text.
            If MistxtPasswordAdd.Text <> MistxtPasswordAgainAdd.Text Then
                MessageBox.Show("คุณป้อนรหัส Password ไม่เหมือนกัน กรุณาป้อนใหม่ ", "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MistxtPasswordAgainAdd.Focus()
                MistxtPasswordAgainAdd.SelectAll()
                Exit Sub
            End If

            ' Date.Now.ToString formats with the current culture, so the stored text depends on
            ' the machine's regional settings.
            Dim DateNow As String = Date.Now.ToString
            ' The stored values are the untrimmed user name and the confirmation password, which
            ' at this point equals the first password exactly.
            BusinessEntity.clsBusinessEntity.Lc_BusinessEntity.InstTables_TUsername("A000000001", MistxtUserNameAdd.Text, _
                                                                                    MistxtPasswordAgainAdd.Text, "T|T|T|T|T|T", "2", DateNow)
            ' Reached only if the insert did not throw. Any exception is shown below, and the form
            ' stays open.
            Me.Close()
        Catch ex As Exception
            ' The message includes the full exception string, stack trace included.
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            ' Application.Exit asks the open forms to close and then returns, so the Finally block
            ' still runs. Any exception it raises is swallowed.
            Application.Exit()
        Catch ex As Exception
        Finally
            ' Only Access and MySQL connections are closed here. Any other configured type leaves
            ' nothing closed.
            If DataAccess.clsDataAccess.Lc_DataAcc.TypeDBValue = DataAccess.eClaimDBType.Access Then
                DataAccess.clsDataAccess.G_ConnMDB.Close()
            ElseIf DataAccess.clsDataAccess.Lc_DataAcc.TypeDBValue = DataAccess.eClaimDBType.MySQL Then 'mysql
                DataAccess.clsDataAccess.G_ConnMySql.Close()
            End If
        End Try
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim xmlDoc As New Xml.XmlDocument
            xmlDoc.Load(ClsVariableShare.XmlConfigDbPath)
            Dim xNodeList As Xml.XmlNodeList = xmlDoc.SelectNodes("/Configuration/Configurations/DBMS")
            ' Reads the first DBMS node, taking its second child node as the database type and its
            ' third as the server address, so the order of children in the file matters.
            DataAccess.clsDataAccess.Lc_DataAcc.TypeDB = xNodeList(0).ChildNodes(1).InnerText
            ClsVariableShare.WinApp_DBType = xNodeList(0).ChildNodes(1).InnerText
            DataAccess.clsDataAccess.G_DBIPServer = xNodeList(0).ChildNodes(2).InnerText.ToString
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            DataAccess.clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath
            ' Runs only after type, server and path have been assigned. If loading or reading the
            ' file throws earlier, this call is skipped and the form stays open with the error
            ' shown.
            DataAccess.clsDataAccess.Lc_DataAcc.getDB_Conn()

            MistxtUserNameAdd.Focus()
            MistxtPasswordAdd.SelectAll()
        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally

        End Try
    End Sub

    Private Sub cmdDBConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBConfig.Click
        Try

            Dim objfrmConfigDatabase As New frmConfigDatabase
            ' ShowDialog blocks until the configuration dialog closes, so the flag below is read
            ' after anything the dialog changed.
            objfrmConfigDatabase.ShowDialog()
            ' When EmptyUser is False this form closes, and when it is True the form stays open.
            ' Any exception in this handler is ignored without a message.
            If Not Business.ClsBusiness.Lc_Business.EmptyUser Then
                Me.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
