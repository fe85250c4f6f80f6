Imports System.Xml
Imports _eClaim.Framework.DataAccess.clsDataAccess

''' <summary>
''' Edits the first DBMS node of Config\ConfigDB.xml. Its children are taken by position, as
''' frmLogin reads them: name, TypeDB, server, user, password, port.
''' </summary>
Public Class frmConfigDatabase

    ''' <summary>
    ''' Kept for the form's lifetime so that cmdSave edits and saves the same loaded document,
    ''' leaving every other node in it untouched.
    ''' </summary>
    Private xml As New XmlDocument
    Private dbnode As XmlNode

    Private Sub frmConfigDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            xml.Load(ClsVariableShare.XmlConfigDbPath)
            ' If the file has no DBMS node, the index returns Nothing and the next line throws.
            ' The Catch reports it, and dbnode stays Nothing.
            dbnode = xml.SelectNodes("/Configuration/Configurations/DBMS")(0)
            ' TypeDB "4" is MySQL; anything else is shown as Access.
            If dbnode.ChildNodes(1).InnerText = "4" Then
                ' Index 1 of cboTypeDB must be the MySQL entry, since cmdSave maps index 1 back to
                ' "4".
                cboTypeDB.SelectedIndex = 1
            Else
                cboTypeDB.SelectedIndex = 0
            End If
            txtHost.Text = dbnode.ChildNodes(2).InnerText
            txtUser.Text = dbnode.ChildNodes(3).InnerText
            txtPassword.Text = dbnode.ChildNodes(4).InnerText
            txtPort.Text = dbnode.ChildNodes(5).InnerText
        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the settings and reconnects with them at once, since the callers query the database
    ''' as soon as this dialog closes.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' The name node receives the combo's display text, not a code.
            dbnode.ChildNodes(0).InnerText = cboTypeDB.Text
            If cboTypeDB.SelectedIndex = 1 Then
                dbnode.ChildNodes(1).InnerText = "4"
            Else
                ' Every choice other than index 1 is written as "1", so any other TypeDB value
                ' read at load becomes "1" after saving.
                dbnode.ChildNodes(1).InnerText = "1"
            End If
            dbnode.ChildNodes(2).InnerText = txtHost.Text
            dbnode.ChildNodes(3).InnerText = txtUser.Text
            dbnode.ChildNodes(4).InnerText = txtPassword.Text
            dbnode.ChildNodes(5).InnerText = txtPort.Text
            ' Saved before reconnecting, so the new values stay in the file even when the
            ' connection attempt below fails.
            xml.Save(ClsVariableShare.XmlConfigDbPath)

            Lc_DataAcc.TypeDB = dbnode.ChildNodes(1).InnerText
            ClsVariableShare.WinApp_DBType = Lc_DataAcc.TypeDB
            G_DBIPServer = txtHost.Text
            G_DBUserName = txtUser.Text
            G_DBPassword = txtPassword.Text
            G_DBPortServer = txtPort.Text
            ' The old connection is closed first so that getDB_Conn connects with the globals just
            ' assigned.
            Lc_DataAcc.CloseConnection()
            If Lc_DataAcc.getDB_Conn() Then
                MessageBox.Show("บันทึกการตั้งค่าเรียบร้อยแล้ว", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            Else
                ' On failure the dialog stays open so the values can be corrected and saved again.
                MessageBox.Show("บันทึกการตั้งค่าแล้ว แต่ไม่สามารถเชื่อมต่อฐานข้อมูลได้", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
