' Writes four pipe-delimited text files (PERSON, DIAG, PROCED, SERVICE) into a staging folder from
' the claim DataTable passed in through SetExportDataTable. It then copies them to the folder
' picked in ExpTree1 and empties the staging folder. The setter must run before any export,
' because it fills both the table and the claim-number array that the DIAG and PROCED queries use.
' On load, the configured hcode is read into ClsVariableShare.WinApp_HCode, which DIAG, PROCED and
' SERVICE write as their first field.
Imports System.IO
Imports System.Data.OleDb
Imports System.Threading
Imports System.ComponentModel

Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Public Class frmExport18File
    Dim Path As String = Application.StartupPath
    ''' <summary>
    ''' Staging folder under the startup path. Export18File builds the same path itself, so both
    ''' places must change together.
    ''' </summary>
    Dim exportPath As String = Path & "\Datas\Export\"
    ''' <summary>
    ''' Set again on each export from the selected tree item, always ending in a backslash so a file
    ''' name can be appended directly.
    ''' </summary>
    Dim PathMoveFile As String = ""
    Private CNdbf As OleDbConnection
    Private DAdbf As OleDbDataAdapter
    Private Lc_ExportDataTable As System.Data.DataTable

    Dim Lc_ArrEclaimNo() As String

    Dim LastSelectedCSI As ExpTreeLib.CShItem
    ''' <summary>
    ''' Each assignment rebuilds Lc_ArrEclaimNo from the new table, so the claim-number array and
    ''' the rows it came from stay in step.
    ''' </summary>
    Friend WriteOnly Property SetExportDataTable() As System.Data.DataTable
        Set(ByVal value As System.Data.DataTable)
            Lc_ExportDataTable = value
            Lc_ArrEclaimNo = clsFunction.GetArrayEclaim_No(Lc_ExportDataTable, "0")
        End Set
    End Property

    Private Shared Event1 As New ManualResetEvent(True)

    Private Sub frmExport18File_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim ResHCode As Object = ClsBusiness.Lc_Business.ConfigHcode()
            If Not ResHCode Is Nothing Then
                ' If ResHCode is Nothing, neither branch runs: the form stays open and
                ' WinApp_HCode keeps whatever value it already had.
                If ResHCode.Tables("Table1").Rows.Count <> 0 Then
                    ClsVariableShare.WinApp_HCode = ResHCode.Tables("Table1").Rows(0).Item("hcode").ToString
                Else
                    MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Me.Close()
        End Try

    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Try
            Dim PathMoveFileAll As String()
            ' With no tree item selected, SelectedItem is Nothing and this line throws. The catch
            ' then shows the error and nothing is exported.
            PathMoveFile = ExpTree1.SelectedItem.Path.ToString & "\"
            Me.Export18File()
            ' Copies every file found in the staging folder, not only the four just written, and
            ' overwrites same-named files in the target.
            PathMoveFileAll = Directory.GetFiles(exportPath)
            For Each argument As String In PathMoveFileAll
                Dim filename As String
                filename = System.IO.Path.GetFileName(argument)
                File.Copy(argument, PathMoveFile & filename, True)
            Next
            Dim PathDeleteFileAll As String()
            ' Deletion runs only after every copy succeeds. If a copy fails, the staged files
            ' stay, and the next export's CreateText calls overwrite them.
            PathDeleteFileAll = Directory.GetFiles(exportPath)
            For Each deleteFile As String In PathDeleteFileAll
                File.Delete(deleteFile)
            Next
            MessageBox.Show("ส่งออกข้อมูล(Export Data) 18 แฟ้ม เสร็จเรียบร้อย", "แนะนำ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            pgbExp.Value = 0
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub Export18File()
        Dim sw As StreamWriter = Nothing
        Try
            ' One progress step per output file, so the bar reaches 4 after SERVICE.
            pgbExp.Maximum = 4
            pgbExp.Minimum = 0
            For i As Integer = 1 To 4
                pgbExp.Value = i

                Select Case i
                    Case 1
                        'PERSON
                        sw = File.CreateText(Application.StartupPath & "\Datas\Export\PERSON.txt")
                        Dim tb As System.Data.DataTable = Lc_ExportDataTable
                        Dim row As System.Data.DataRow
                        For Each row In tb.Rows

                            ' farr(30) holds 31 fields. Unset entries are Nothing and String.Join
                            ' writes them as empty, so fields 2 to 4 come out as "PID||||FNAME".
                            Dim farr(30) As String
                            ' Substring(0, 5) throws when HCODE is shorter than five characters,
                            ' which ends the whole export. SERVICE uses Left instead, which
                            ' accepts short strings.
                            farr(0) = row("HCODE").ToString.Substring(0, 5)
                            farr(1) = row("PID").ToString
                            farr(5) = row("FNAME").ToString
                            farr(6) = row("LNAME").ToString
                            farr(7) = row("HN").ToString
                            farr(8) = row("SEX").ToString
                            farr(9) = row("DOB").ToString
                            farr(15) = row("MARRY_STATUS").ToString
                            farr(16) = row("OCCUPA").ToString
                            Dim text As String = String.Join("|", farr)


                            sw.WriteLine(text)
                        Next
                        sw.Close()
                    Case 2
                        'DIAG
                        sw = File.CreateText(Application.StartupPath & "\Datas\Export\DIAG.txt")
                        ' DIAG gets two kinds of line: first one per M_DIAGNOSIS row for the
                        ' exported claims, then one per export row carrying its PDX.
                        Dim Mds As DataSet = ClsBusiness.Lc_Business.ExTable("M_DIAGNOSIS", Lc_ArrEclaimNo)
                        Dim row As System.Data.DataRow
                        For Each row In Mds.Tables(0).Rows
                            Dim farr(5) As String
                            ' Finds the claim's PID by ECLAIM_NO and uses the first match. With no
                            ' match, dr(0) raises an exception and the export stops.
                            Dim dr() As DataRow = Lc_ExportDataTable.Select("ECLAIM_NO ='" & row("ECLAIM_NO") & "'")
                            farr(0) = ClsVariableShare.WinApp_HCode
                            farr(1) = dr(0)("PID").ToString
                            farr(3) = row("DATEIN").ToString
                            farr(4) = row("SUBCLASS").ToString
                            farr(5) = row("SDX1").ToString
                            Dim text As String = String.Join("|", farr)
                            sw.WriteLine(text)
                        Next

                        Dim tb As System.Data.DataTable = Lc_ExportDataTable
                        Dim row2 As System.Data.DataRow
                        For Each row2 In tb.Rows

                            Dim farr(5) As String
                            farr(0) = ClsVariableShare.WinApp_HCode
                            farr(1) = row2("PID").ToString
                            farr(3) = row2("DATEADM").ToString
                            ' Lines built from the export table always carry "1" in field 4. Lines
                            ' from M_DIAGNOSIS carry their SUBCLASS there instead.
                            farr(4) = "1"
                            farr(5) = row2("PDX").ToString
                            Dim text As String = String.Join("|", farr)


                            sw.WriteLine(text)
                        Next
                        sw.Close()
                    Case 3
                        'PROCED
                        sw = File.CreateText(Application.StartupPath & "\Datas\Export\PROCED.txt")
                        Dim Mds As DataSet = ClsBusiness.Lc_Business.ExTable("M_PROCEDURES", Lc_ArrEclaimNo)
                        Dim row As System.Data.DataRow
                        For Each row In Mds.Tables(0).Rows
                            Dim farr(5) As String
                            ' Same PID lookup as DIAG, so every M_PROCEDURES row must have a
                            ' matching ECLAIM_NO in the export table.
                            Dim dr() As DataRow = Lc_ExportDataTable.Select("ECLAIM_NO ='" & row("ECLAIM_NO") & "'")
                            farr(0) = ClsVariableShare.WinApp_HCode
                            farr(1) = dr(0)("PID").ToString
                            farr(3) = row("DATEIN").ToString
                            farr(4) = row("PROC1").ToString
                            Dim text As String = String.Join("|", farr)
                            sw.WriteLine(text)
                        Next
                        sw.Close()
                    Case 4
                        'SERVICE
                        sw = File.CreateText(Application.StartupPath & "\Datas\Export\SERVICE.txt")
                        Dim tb As System.Data.DataTable = Lc_ExportDataTable
                        Dim row As System.Data.DataRow
                        For Each row In tb.Rows
                            ' 16 fields. Field 12 and field 14 are referral flags, each followed
                            ' by a five-character code.
                            Dim farr(15) As String
                            farr(0) = ClsVariableShare.WinApp_HCode
                            farr(1) = row("PID").ToString
                            farr(3) = row("DATEADM").ToString
                            farr(10) = row("HMAIN").ToString

                            ' A non-blank referral sets the flag to "1" and keeps the first five
                            ' trimmed characters, so "12345678" becomes "12345" and "123" stays
                            ' "123". A blank referral writes "0" and leaves the code field empty.
                            If row("HMAIN_REFER_IN").ToString.Trim <> "" Then
                                farr(12) = "1"
                                farr(13) = Microsoft.VisualBasic.Left(row("HMAIN_REFER_IN").ToString.Trim, 5)
                            Else
                                farr(12) = "0"
                            End If

                            If row("HMAIN_REFER_OUT").ToString.Trim <> "" Then
                                farr(14) = "1"
                                farr(15) = Microsoft.VisualBasic.Left(row("HMAIN_REFER_OUT").ToString.Trim, 5)
                            Else
                                farr(14) = "0"
                            End If

                            Dim text As String = String.Join("|", farr)
                            ' Unlike the other cases, SERVICE's writer is not closed inside the
                            ' loop. The Finally block closes it, which flushes the file before
                            ' cmdExport_Click copies it.
                            sw.WriteLine(text)
                        Next

                End Select

            Next i
        Catch ex As Exception
            ' Rethrows so cmdExport_Click shows the error and skips the copy and delete steps.
            Throw
        Finally
            ' Closes the writer that is still open, either SERVICE on success or the file being
            ' written when an exception occurred. Closing an already closed StreamWriter again
            ' does not throw.
            If Not sw Is Nothing Then
                sw.Close()
            End If
        End Try
    End Sub
    Private Sub ExpTree1_ExpTreeNodeSelected(ByVal SelPath As String, ByVal Item As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected

    End Sub
End Class
