Imports System.Windows.Forms
Imports System.IO
Imports System.Xml
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity

Public Class frmLogin
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Dim userauth As String = ""

        Dim arpermit As String() = Nothing

        Try
            ' When the developer flag is on (set during load if the config has a Dev element) and
            ' the user name is blank, login is skipped. A fixed Admin session with all five
            ' permission flags set to T is stored, and then the main form opens.
            If EclaimModule.ProgrammmerVersion = True And txtUserName.Text = "" Then
                ClsVariableShare.WinApp_Auth = "T|T|T|T|T"
                ClsVariableShare.WinApp_Isnormal = "2"
                ClsVariableShare.WinApp_Userid = "Admin"
                ClsVariableShare.WinApp_UserName = "Admin"
                ClsVariableShare.WinApp_Ontimes = ""

                Call runMain()
                Exit Sub
            End If

            ' LoginAdmin signals failure with the markers "error" or "NULL". Otherwise it returns
            ' an @-separated record, and its first five fields are read below in this order:
            ' permission string, Isnormal, user id, user name and Ontimes.
            userauth = Lc_Business.LoginAdmin(txtUserName.Text, txtPWD.Text)

            If userauth <> "error" And userauth <> "NULL" Then
                ' The fields are taken by position. A success string with fewer than five fields
                ' makes the indexing throw, and the Catch below shows that as an error message
                ' box.
                arpermit = Split(userauth, "@")
                ClsVariableShare.WinApp_Auth = arpermit(0)
                ClsVariableShare.WinApp_Isnormal = arpermit(1)
                ClsVariableShare.WinApp_Userid = arpermit(2)
                ClsVariableShare.WinApp_UserName = arpermit(3)
                ClsVariableShare.WinApp_Ontimes = arpermit(4)

                ' The main form opens only when Update_TUsername returns True for the values just
                ' parsed. Otherwise the same rejection path as a failed login runs, clearing every
                ' shared session field and both text boxes.
                If Lc_BusinessEntity.Update_TUsername(ClsVariableShare.WinApp_Ontimes, ClsVariableShare.WinApp_UserName, ClsVariableShare.WinApp_Userid) = True Then

                    Dim objCombo As New ComboInscl
                    ' Before the main form opens, this shows the full name of this machine's
                    ' default benefit right. The code comes from DefaultMaininscl, read from the
                    ' config during load, and ComboInscl turns it into the full name.
                    MessageBox.Show("เครื่องที่ท่านใช้งานอยู่ ตั้งค่าดีฟอล์ท สิทธิประโยชน์เป็น " & objCombo.getRightFullName(DefaultMaininscl))
                    Call runMain()
                Else
                    MessageBox.Show("UserName หรือ Password ที่คุณป้อน ไม่ถูกต้อง หรือ username ไม่มีสิทธิเข้าใช้งาน  ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ClsVariableShare.WinApp_Auth = ""
                    ClsVariableShare.WinApp_UserName = ""
                    ClsVariableShare.WinApp_Isnormal = ""
                    ClsVariableShare.WinApp_Userid = ""
                    ClsVariableShare.WinApp_Ontimes = ""
                    txtUserName.Text = ""
                    txtUserName.Focus()
                    txtPWD.Text = ""
                End If

            Else
                ' Rejected credentials reset all five ClsVariableShare session fields to empty,
                ' clear both text boxes and return focus to the user name.
                MessageBox.Show("UserName หรือ Password ที่คุณป้อน ไม่ถูกต้อง หรือ username ไม่มีสิทธิเข้าใช้งาน  ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ClsVariableShare.WinApp_Auth = ""
                ClsVariableShare.WinApp_UserName = ""
                ClsVariableShare.WinApp_Isnormal = ""
                ClsVariableShare.WinApp_Userid = ""
                ClsVariableShare.WinApp_Ontimes = ""
                txtUserName.Text = ""
                txtUserName.Focus()
                txtPWD.Text = ""
            End If

        Catch ex As Exception
            ' Exceptions are only reported here. Any ClsVariableShare fields already assigned
            ' before the failure keep their values.
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.Message, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            ' Application.Exit ends the whole program, not just this login form.
            Application.Exit()

        Catch ex As Exception
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' This handles Activated as well as Shown, so it runs again each time the form regains focus.
    ''' Outside developer mode, it re-tests EmptyUser every time and opens frmFirstLogin modally
    ''' while no user exists.
    ''' </summary>
    Private Sub frmLogin_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.Shown

        ' ตรวจสอบความเป็นโปรแกรมเมอร์
        If EclaimModule.ProgrammmerVersion = True Then
            Exit Sub
        End If

        If Lc_Business.EmptyUser = True Then
            Dim frmfirst As New frmFirstLogin
            frmfirst.ShowDialog()
        End If
        txtUserName.Select()
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' Missing working copies of the database and config file are seeded from templates
            ' under bin. The copy runs only when the target is absent, so existing local data and
            ' settings are left untouched.
            If System.IO.File.Exists(Application.StartupPath & "/Datas/eClaim2008.mdb") = False Then
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/bin/eClaim2008.mdb", Application.StartupPath & "/Datas/eClaim2008.mdb")
            End If

            If System.IO.File.Exists(Application.StartupPath & "/Config/ConfigDB.xml") = False Then
                My.Computer.FileSystem.CopyFile(Application.StartupPath & "/bin/ConfigDB.xml", Application.StartupPath & "/Config/ConfigDB.xml")
            End If

            Dim xml As New XmlDocument
            Dim dbnode As XmlNodeList
            xml.Load(ClsVariableShare.XmlConfigDbPath)

            ' Config files lacking DefaultMaininscl or DefaultHtype get them added with defaults
            ' UCS and 2, and the file is saved. The new element is prepended to the first child of
            ' the document's second top-level node, so that node order must hold for the element
            ' to land under Configurations.
            If xml.SelectSingleNode("/Configuration/Configurations/DefaultMaininscl") Is Nothing Then
                Dim DefaultMaininsclNode As XmlElement = xml.CreateElement("DefaultMaininscl")
                DefaultMaininsclNode.InnerText = "UCS"
                xml.ChildNodes(1).ChildNodes(0).PrependChild(DefaultMaininsclNode)
                xml.Save(ClsVariableShare.XmlConfigDbPath)
            End If

            If xml.SelectSingleNode("/Configuration/Configurations/DefaultHtype") Is Nothing Then
                Dim HtypeNode As XmlElement = xml.CreateElement("DefaultHtype")
                HtypeNode.InnerText = "2"
                xml.ChildNodes(1).ChildNodes(0).PrependChild(HtypeNode)
                xml.Save(ClsVariableShare.XmlConfigDbPath)
            End If


            dbnode = xml.SelectNodes("/Configuration/Configurations/DBMS")
  
            ' DBMS children are read by position: 0 is the type name, 1 the type code, 2 the
            ' server, 3 the user, 4 the password and 5 the port. A node with five or fewer
            ' children gets an empty Port appended. For example, a node with exactly five children
            ' gains a sixth, so index 5 can be read below.
            If dbnode(0).ChildNodes.Count <= 5 Then
                Dim portNode As XmlElement = xml.CreateElement("Port")
                portNode.InnerText = ""
                dbnode(0).AppendChild(portNode)
                xml.Save(ClsVariableShare.XmlConfigDbPath)
            End If

            Lc_DataAcc.TypeDB = dbnode(0).ChildNodes(1).InnerText

            ClsVariableShare.WinApp_DBType = dbnode(0).ChildNodes(1).InnerText
            G_DBIPServer = dbnode(0).ChildNodes(2).InnerText.ToString()
            G_DBUserName = dbnode(0).ChildNodes(3).InnerText.ToString()
            G_DBPassword = dbnode(0).ChildNodes(4).InnerText.ToString()
            G_DBPortServer = dbnode(0).ChildNodes(5).InnerText.ToString()
            ClsVariableShare.WinApp_StatusType = "StandAlone"

            G_DBPathName = ClsVariableShare.WinApp_DBPath

            Dim hMaininsclnode As XmlNode
            hMaininsclnode = xml.SelectSingleNode("/Configuration/Configurations/DefaultMaininscl")
            DefaultMaininscl = hMaininsclnode.InnerText.ToString()

            Dim DefaultHtypenode As XmlNode
            DefaultHtypenode = xml.SelectSingleNode("/Configuration/Configurations/DefaultHtype")
            DefaultHtype = DefaultHtypenode.InnerText.ToString

            Dim nodes2 As XmlNodeList = xml.SelectNodes("/Configuration/Configurations/Dev")

            ' Any Dev element under Configurations turns on the developer flag that the Shown,
            ' Activated and login handlers check.
            If nodes2.Count > 0 Then
                EclaimModule.ProgrammmerVersion = True
            End If

            If Lc_DataAcc.TypeDB = "9" Then
            End If

            ' Because And does not short-circuit, getDB_Conn is always called here. If it fails
            ' while the type code is 4, the config is rewritten to Access with code 1 and saved,
            ' so later starts also use Access. The shared type values are then switched and the
            ' connection is attempted again.
            If Lc_DataAcc.getDB_Conn() = False And ClsVariableShare.WinApp_DBType = "4" Then
                MessageBox.Show("ไม่สามารถเชื่อมต่อฐานข้อมูล MySql ได้ จะทำการเปลี่ยนฐานข้อมูลไปใช้ Access")


                dbnode(0).ChildNodes(0).InnerText = "Access"
                dbnode(0).ChildNodes(1).InnerText = "1"
                xml.Save(ClsVariableShare.XmlConfigDbPath)

                Lc_DataAcc.TypeDB = "1"
                ClsVariableShare.WinApp_DBType = "1"
                Lc_DataAcc.getDB_Conn()
            End If

            Me.txtUserName.Select()

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
        End Try
    End Sub

    Public Sub ChkUpdate()
    End Sub

    Private Sub runMain()
        ' Del_L_ACCESSING_DATA receives the session user name before the main form is created. The
        ' login form is only hidden, not closed, so it stays alive behind frmMain.
        Lc_BusinessEntity.Del_L_ACCESSING_DATA(ClsVariableShare.WinApp_UserName)

        Dim frmM As Form
        frmM = New frmMain
        frmM.Show()

        Me.Hide()
    End Sub

    Private Sub txtPWD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPWD.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtUserName.Text <> "" And txtPWD.Text <> "" Then
                ' Pressing Enter in the password box reuses the button handler, but only when both
                ' the user name and the password are non-empty.
                cmdLogin_Click(cmdLogin, New EventArgs)
            End If
        End If
    End Sub

    Private Sub cmdLogin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLogin.GotFocus
        ' Focus on the login button while the user name is empty is sent back to the user name
        ' box.
        If txtUserName.Text = "" Then
            txtUserName.Focus()
        End If
    End Sub

    
    Private Sub cmdDBConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDBConfig.Click
        Try
            Dim frmdbconf As New frmConfigDatabase
            ' After the database dialog closes, the first-user check is repeated because the new
            ' settings may point at a database with no users. Developer mode skips it, as in the
            ' activation handler.
            frmdbconf.ShowDialog()

            ' ตรวจสอบความเป็นโปรแกรมเมอร์
            If EclaimModule.ProgrammmerVersion = True Then
                Exit Sub
            End If

            If Lc_Business.EmptyUser = True Then
                Dim frmfirst As New frmFirstLogin
                frmfirst.ShowDialog()
            End If
        Catch ex As System.Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.Message, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Both this handler and frmLogin_Enter respond to Shown. In developer mode the other one
    ''' returns early, and this one stores the fixed Admin session and opens the main form without
    ''' showing the login fields.
    ''' </summary>
    Private Sub frmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' ตรวจสอบความเป็นโปรแกรมเมอร์
        If EclaimModule.ProgrammmerVersion = True Then
            ClsVariableShare.WinApp_Auth = "T|T|T|T|T"
            ClsVariableShare.WinApp_Isnormal = "2"
            ClsVariableShare.WinApp_Userid = "Admin"
            ClsVariableShare.WinApp_UserName = "Admin"
            ClsVariableShare.WinApp_Ontimes = ""

            Call runMain()
            Exit Sub
        End If


    End Sub
End Class
