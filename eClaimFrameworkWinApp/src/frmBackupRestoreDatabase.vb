' Backs up database tables to a zip of XML files and restores them from such a zip. For backup,
' each name from GetTableListForBackup is read with Lc_Business.SelectAll, written as a
' table-named .xml file under the startup folder's Datas\Backup, zipped there, and the XML files
' deleted. For restore, OpenFile fills txtFileName, and restoreXml walks the zip entries, empties
' each listed table and reloads it through Lc_Business.AdapterUpdate. Both paths build their
' folders from the shared Path field.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.IO
Imports System.IO.Stream
Imports System.IO.FileStream
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity
Imports System.Data.SqlClient
Imports ICSharpCode.SharpZipLib.Zip.Compression.Streams
Imports ICSharpCode.SharpZipLib.Zip

Public Class frmBackupRestoreDatabase

    ''' <summary>
    ''' Captured when the form is constructed; every backup file and the zip are placed under
    ''' Path\Datas\Backup.
    ''' </summary>
    Dim Path As String = Application.StartupPath


    Private Sub cmdBackupAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackupAcc.Click
        backupXML()
    End Sub
    ''' <summary>
    ''' Writes one XML file per listed table, zips them with FastZip, then removes the XML files so
    ''' only the zip stays in the folder.
    ''' </summary>
    Private Sub backupXML()

        Dim dsBackup As DataSet
        Dim aryTableName As String()
        Dim NewFile As String
        Dim outputFileZip As String
        Try
            aryTableName = GetTableListForBackup()
            pgbBackup.Show()
            pgbBackup.Value = 0
            If Directory.Exists(Path & "\Datas\Backup\") = False Then
                Directory.CreateDirectory(Path & "\Datas\Backup\")
            End If
            For i As Integer = 0 To aryTableName.Length - 1
                dsBackup = Lc_Business.SelectAll(aryTableName(i))

                NewFile = Path & "\Datas\Backup\" & aryTableName(i) & ".xml"
                dsBackup.WriteXml(NewFile)
                ' Advances the bar by one per table.
                pgbBackup.Increment(1)
                dsBackup.Dispose()
            Next

            ' The year gets 543 added, so a date of 5 March 2024 gives 25670305. Hour, minute and
            ' second are joined unpadded, so 9:07:05 gives 975. Mid takes the first five
            ' characters of Win_HCODE.
            outputFileZip = Path & "\Datas\Backup\eclaim_" & Mid(ClsVariableShare.Win_HCODE, 1, 5) & "_" & (Today.AddYears(543).Year) & Today.Month.ToString("0#") & Today.Day.ToString("0#") & "_" & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & ".zip"
            Dim fz As New FastZip
            ' The zip is created in the same folder being scanned; recursion is off and the regex
            ' filter takes only names ending in .xml, so earlier zips in that folder are not
            ' packed in.
            fz.CreateZip(outputFileZip, Path & "\Datas\Backup\", False, "\.xml$")

            Dim fileList() As String = Directory.GetFiles(Path & "\Datas\Backup", "*.xml")
            For n As Integer = 0 To fileList.Length - 1
                IO.File.Delete(fileList(n))
            Next
            MsgBox("สำรองฐานข้อมูล ไว้ที่ " & outputFileZip & " เสร็จเรียบร้อย")

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' Same export as backupXML, but writes the zip itself through ZipOutputStream at compression
    ''' level 9, loading each XML file fully into memory first.
    ''' </summary>
    Private Sub backupXML2()

        Dim dsBackup As DataSet
        Dim aryTableName As String()
        Dim NewFile As String
        Dim outputFileZip As String
        Try
            aryTableName = GetTableListForBackup()
            pgbBackup.Show()
            pgbBackup.Value = 0
            If Directory.Exists(Path & "\Datas\Backup\") = False Then
                Directory.CreateDirectory(Path & "\Datas\Backup\")
            End If
            For i As Integer = 0 To aryTableName.Length - 1
                dsBackup = Lc_Business.SelectAll(aryTableName(i))


                NewFile = Path & "\Datas\Backup\" & aryTableName(i) & ".xml"
                dsBackup.WriteXml(NewFile)
                pgbBackup.Increment(1)
            Next

            outputFileZip = Path & "\Datas\Backup\eclaim_" & Mid(ClsVariableShare.Win_HCODE, 1, 5) & "_" & (Today.AddYears(543).Year) & Today.Month.ToString("0#") & Today.Day.ToString("0#") & "_" & Now.Hour.ToString & Now.Minute.ToString & Now.Second.ToString & ".zip"

            If Directory.Exists(Path & "\Datas\Backup\") = False Then
                Directory.CreateDirectory(Path & "\Datas\Backup\")
            End If
            Dim fileList() As String = Directory.GetFiles(Path & "\Datas\Backup", "*.xml")
            Dim s As ICSharpCode.SharpZipLib.Zip.ZipOutputStream = New ICSharpCode.SharpZipLib.Zip.ZipOutputStream(IO.File.Create(outputFileZip))
            Dim strFile As String
            s.SetLevel(9) ' 0-9, 9 being the highest compression
            For Each strFile In fileList
                Dim fs As IO.FileStream = IO.File.OpenRead(strFile)
                ' A VB array bound is the last index, so this allocates exactly fs.Length bytes.
                Dim buffer(CInt(fs.Length - 1)) As Byte
                fs.Read(buffer, 0, buffer.Length)
                Dim entry As New ICSharpCode.SharpZipLib.Zip.ZipEntry(IO.Path.GetFileName(strFile))
                entry.DateTime = DateTime.Now
                entry.Size = fs.Length
                fs.Close()
                s.PutNextEntry(entry)
                s.Write(buffer, 0, buffer.Length)
                ' Here the bar advances a second time per table, once for the export and once for
                ' the zip entry.
                pgbBackup.Increment(1)
            Next
            ' Finish writes the zip's closing directory before the underlying file is closed.
            s.Finish()
            s.Close()
            For n As Integer = 0 To fileList.Length - 1
                IO.File.Delete(fileList(n))
            Next
            MsgBox("สำรองฐานข้อมูล ไว้ที่ " & outputFileZip & " เสร็จเรียบร้อย")

        Catch ex As Exception
            MsgBox(ex.ToString)
            Exit Sub
        End Try


    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFile()
    End Sub

    Private Sub btnRestoreDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreDatabase.Click

        Try
            ' A restore needs a chosen file and a Yes on the confirmation; No returns without
            ' touching the database.
            If txtFileName.Text.Length = 0 Then
                Throw New Exception("กรุณาเลือกไฟล์")
            Else
                If MessageBox.Show("คุณต้องการนำกลับฐานข้อมูลใช่หรือไม่", "ยืนยัน", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub
                restoreXml()
                ' restoreXml shows its own errors and returns normally, so this reset runs whether
                ' or not the restore succeeded.
                ClsVariableShare.WinApp_HCode = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Replaces table contents from the zip named in txtFileName, one entry at a time, with the
    ''' bar's Maximum set to the entry count.
    ''' </summary>
    Private Sub restoreXml()
        Dim tempStream As IO.Stream = Nothing
        Dim dtRestore As DataTable
        Dim dtTemp As DataTable
        Dim tbName As String = ""
        Dim dsFileList As New DataSet
        Dim DirFile As ICSharpCode.SharpZipLib.Zip.ZipFile = Nothing
        Try
            DirFile = New ICSharpCode.SharpZipLib.Zip.ZipFile(IO.File.OpenRead(txtFileName.Text))

            pgbRestore.Show()
            pgbRestore.Value = 0
            pgbRestore.Maximum = CInt(DirFile.Count)


            For i As Integer = 0 To CInt(DirFile.Count - 1)
                dsFileList = New DataSet
                dtRestore = New DataTable
                tbName = IO.Path.GetFileNameWithoutExtension(DirFile(i).Name)

                ' Entries whose name without extension is not a backup table are skipped but still
                ' counted, so the bar still reaches its Maximum.
                If Array.IndexOf(GetTableListForBackup(), tbName) < 0 Then
                    pgbRestore.Increment(1)
                    Continue For
                End If

                ' The table is emptied before loading; ControlXml is emptied and then left empty.
                Lc_BusinessEntity.DeleteAll(tbName)
                If tbName = "ControlXml" Then Continue For

                ' Called after DeleteAll, this yields an empty table carrying the table's schema,
                ' so ReadXml fills matching columns and AdapterUpdate inserts the rows.
                dtRestore = Lc_Business.SelectAll(tbName).Tables(0)
                dtTemp = New DataTable
                tempStream = DirFile.GetInputStream(DirFile.GetEntry(tbName & ".xml"))
                Dim bufferStream As BufferedStream = New BufferedStream(tempStream)

                dtRestore.ReadXml(bufferStream)
                bufferStream.Dispose()
                tempStream.Dispose()
                Dim cc As Integer = Lc_Business.AdapterUpdate(dtRestore)
                dtRestore.Dispose()
                dsFileList.Dispose()
                pgbRestore.Increment(1)
                ' Lets the form repaint the progress bar between tables.
                Application.DoEvents()
            Next
            ClsVariableShare.WinApp_HCode = ""
            MessageBox.Show("นำกลับฐานข้อมูล : สำเร็จ")
        Catch ex As Exception
            ' The caption shows the table being processed when the failure happened; tables
            ' finished earlier in the loop keep their restored rows.
            MessageBox.Show(ex.ToString, tbName)
            Exit Sub
        Finally
            ' Runs on success and failure alike, closing the zip file and the last entry stream.
            If DirFile IsNot Nothing Then DirFile.Close()
            If tempStream IsNot Nothing Then tempStream.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Lets the user pick a file starting in the Datas folder; txtFileName changes only when OK is
    ''' pressed with a non-empty name.
    ''' </summary>
    Private Sub OpenFile()
        Try
            Dim dlg As New OpenFileDialog()
            dlg.InitialDirectory = Application.StartupPath & "\Datas"
            dlg.FileName = ""
            dlg.Title = "Open Database File"
            If dlg.ShowDialog = DialogResult.OK Then
                If dlg.FileName = "" Then
                    Exit Sub
                End If
                txtFileName.Text = dlg.FileName.ToString
            End If
        Catch ex As Exception
            ' Rethrows with only the original message, so the caller sees a plain Exception.
            Throw New Exception(ex.Message.ToString)
        End Try

    End Sub


End Class
