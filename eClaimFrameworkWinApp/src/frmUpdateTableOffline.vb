Imports System.IO
Imports System.Xml
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports ICSharpCode.SharpZipLib.Zip
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess


''' <summary>
''' Form that lets the user pick a patch file and applies its SQL to the current database, blocking
''' patches that are not newer than the installed database version or not made for it.
''' </summary>
Public Class frmUpdateTableOffline

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFile()
    End Sub
    Private Sub OpenFile()
        Try
            Dim xDBVersion As String = ClsBusiness.Lc_Business.ChkDatabaseVersion()
            Dim dlg As New OpenFileDialog
            dlg.FileName = ""
            ' The filter restricting the dialog to .edp files applies only when ProgrammmerVersion
            ' is off; otherwise any file can be chosen.
            If Not ProgrammmerVersion Then dlg.Filter = "eClaim Database Patch File (*.edp)|*.edp"
            dlg.Title = "Open update File"
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK And dlg.FileName <> "" Then
                txtFileName.Text = dlg.FileName.ToString
            End If

        Catch ex As Exception
            Throw New System.Exception(ex.Message.ToString)
        Finally

        End Try

    End Sub

    Private Sub btnImportXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportXml.Click
        Dim xmlfilestream As Stream = Nothing
        Try

            Dim xmlFileInfo As New FileInfo(txtFileName.Text)
            ' The whole file is read into memory so that it can be decrypted before it is opened
            ' as an archive.
            Dim FS As FileStream = xmlFileInfo.OpenRead
            Dim test2(CInt(FS.Length) - 1) As Byte
            FS.Read(test2, 0, CInt(FS.Length))
            FS.Close()
            ' The file is decrypted and unzipped when ProgrammmerVersion is off or the name ends
            ' in .edp; otherwise it is read as plain XML.
            If Not ProgrammmerVersion Or txtFileName.Text.EndsWith(".edp") Then
                test2 = clsFunction.Decrypt(test2)
                Dim ms As New System.IO.MemoryStream
                ms.Write(test2, 0, test2.Length)
                Dim zipFile As New ZipFile(ms)
                ' Only the first entry of the archive is read as the patch XML.
                xmlfilestream = zipFile.GetInputStream(0)
            Else
                xmlfilestream = xmlFileInfo.OpenRead
            End If
            updateDB(xmlfilestream)

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถอ่านไฟล์ได้" & ex.Message.ToString())

        Finally
            ' The finally block closes whichever stream was opened, including when updateDB fails.
            If Not xmlfilestream Is Nothing Then xmlfilestream.Close()
        End Try

    End Sub

    Sub updateDB(ByVal xmlfilestream As Stream)

        Dim objData As New OleDbDataAdapter
        Try
            Dim xDBVersion As String = ClsBusiness.Lc_Business.ChkDatabaseVersion().Trim
            clsDataAccess.lookupVersion = ClsBusiness.Lc_Business.ChkLookupVersion()
            ' This database type name is used at 121 as an attribute name on each patch node, to
            ' decide whether that SQL applies here.
            Dim dbType As String = Helper.GetDBTypeName(clsDataAccess.Lc_DataAcc.TypeDB)

            Dim doc As XmlDocument
            Dim node As XmlNode
            Dim nodeList As XmlNodeList
            Dim patchversion As String = ""


            doc = New XmlDocument
            doc.Load(xmlfilestream)

            'VERsion pach and database version must same.
            nodeList = doc.SelectNodes("/DatabasePatch/PatchVersion")
            ' If PatchVersion is absent, indexing nodeList(0) throws, and the catch at 151 reports
            ' it.
            patchversion = nodeList(0).InnerText
            ' An empty PatchVersion skips the version gates here and the final version update at
            ' 137.
            If patchversion <> "" Then
                If xDBVersion = patchversion Then
                    MessageBox.Show("ทำการปรับปรุงข้อมูลเป็นเวอร์ชั่น " & patchversion & " แล้ว", "ผลการทำงาน")
                    Exit Sub
                ElseIf xDBVersion > patchversion Then
                    MessageBox.Show("ไม่สามารถทำการปรับปรุงข้อมูลได้ เนื่องจากข้อมูลในระบบใหม่กว่าหรือเท่ากับไฟล์ที่เลือก", "ผลการทำงาน")
                    Exit Sub
                End If
                nodeList = doc.SelectNodes("/DatabasePatch/RequireVersion")
                ' RequireVersion holds versions separated by "|", and the installed version must
                ' match one exactly; for example, "1.0|1.1" accepts "1.1" but rejects "1.2".
                Dim requireVersion() As String = nodeList(0).InnerText.Split("|")
                If Array.IndexOf(requireVersion, xDBVersion) = -1 Then

                    MessageBox.Show("ไม่สามารถทำการปรับปรุงข้อมูลได้ เนื่องจากไม่อยู่ในเวอร์ชั่นที่สามารถทำการปรับปรุงได้ " & vbCrLf & "โปรดตรวจสอบที่ http://portal.example สำหรับเวอร์ชั่นอื่นๆ", "ผลการทำงาน")
                    Exit Sub
                End If

            End If


            nodeList = doc.SelectNodes("/DatabasePatch/PatchData/Version")
            Me.Cursor = Cursors.WaitCursor
            ' Lets the wait cursor paint before the long patch loop starts.
            Application.DoEvents()
            For Each node In nodeList
                Dim version As String = node.Attributes.GetNamedItem("value").Value
                ' Skips blocks already applied; with the database at "2.3", block "2.3" is skipped
                ' and block "2.4" runs.
                If xDBVersion >= version Then
                    Continue For
                End If
                For Each nodePatch As XmlNode In node.ChildNodes

                    ' An attribute value of "0" marks SQL that does not apply to this database
                    ' type.
                    If nodePatch.Attributes.GetNamedItem(dbType).Value = "0" Then Continue For
                    ' Statements are split on every semicolon. Blank pieces are skipped, and so is
                    ' any piece whose trimmed text begins with "--", including statements that
                    ' follow the comment in that piece.
                    For Each sqlPatch As String In nodePatch.InnerText.Split(";")
                        If sqlPatch.Trim = "" Or sqlPatch.Trim.StartsWith("--") Then
                            Continue For
                        Else
                            If Not clsBusinessEntity.Lc_BusinessEntity.ExecutePatch(sqlPatch, version) Then
                                ' Throwing stops all remaining work. Statements and version
                                ' updates from earlier blocks stay applied.
                                Throw New Exception(sqlPatch)
                            End If
                        End If
                    Next

                Next
                ' Recording the version after each block means that a later failure leaves the
                ' database marked at the last completed block.
                If patchversion <> "" Then clsBusinessEntity.Lc_BusinessEntity.ExecuteSql("Update l_databaseversion set version='" & version.Replace("'", "''") & "'")

            Next

            If patchversion <> "" Then
                ' The final PatchVersion is written even if it is past the last block, and the
                ' lookup version is set to the same value.
                clsBusinessEntity.Lc_BusinessEntity.ExecuteSql("Update l_databaseversion set version='" & patchversion.Replace("'", "''") & "'")
                clsBusinessEntity.Lc_BusinessEntity.UpdateLookupVerion(patchversion)
            End If

            Me.Cursor = Cursors.Default

            If patchversion = "" Then
                MessageBox.Show("ทำการปรับปรุงข้อมูลแล้ว", "ผลการทำงาน")
            Else
                MessageBox.Show("ทำการปรับปรุงข้อมูลเป็นเวอร์ชั่น " & patchversion & " แล้ว", "ผลการทำงาน")
            End If


        Catch ex As Exception
            MessageBox.Show("เกิดข้อผิดพลาด กรุณาติดต่อส่วนกลาง สำหรับวิธีการแก้ไข" & vbCrLf & ex.ToString)
            ' The catch restores the cursor, since the reset at 142 is not reached on error.
            Me.Cursor = Cursors.Default
        End Try


    End Sub


End Class
