' Lets the user choose an encrypted correction package, then imports it to reopen or reset claims.
' OpenFile puts the chosen path in txtFileName. The import button passes that path to ePac. ePac
' decrypts the bytes, opens them as a zip, and reads the XML in its first entry into a DataSet.
' The entry's name decides whether the rows are e-Pac or appeal requests. Each row is matched to a
' stored claim and checked by status. Qualifying claims are cloned under a new claim number or
' reset. Each outcome is listed in lsvResult.
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity

Public Class frmUpdateePac

#Region " Parameter "

    ''' <summary>
    ''' OpenFile sets this together with txtFileName, but ePac reads the path from the text box.
    ''' </summary>
    Private strSourceFilePath As String = "" ' ที่ตั้งไฟล์ที่ต้องการท่สำเนา

#End Region

#Region " Constructor : frmUpdateePac "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region " Button Command "

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

#End Region

#Region " Button Browse( Open File Dialog ) "

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click

        OpenFile() ' เลือกแฟ้มที่ต้องการ

    End Sub

#End Region

#Region "Open Dialog & Read Filename"

    Private Sub OpenFile()
        Try

            Dim fileToOpen As New OpenFileDialog
            fileToOpen.FileName = ""
            fileToOpen.Title = "Open update File"

            ' A cancelled dialog or an empty name leaves both the field and the text box
            ' unchanged.
            If fileToOpen.ShowDialog = DialogResult.OK And fileToOpen.FileName <> "" Then

                txtFileName.Text = fileToOpen.FileName.ToString
                strSourceFilePath = fileToOpen.FileName.ToString

            End If

        Catch ex As Exception

            MessageBox.Show(ex.StackTrace)

        End Try

    End Sub

#End Region

#Region " Import XML To Access & Process Map Data "

    Private Sub btnImportXml_Click(sender As Object, e As EventArgs) Handles btnImportXml.Click
        Try
            ' ตรวจสอบว่ามีแฟ้มข้อมูลหรือยัง
            If txtFileName.Text.Trim = "" Then

                ' With no file chosen, the import quietly does nothing.
                Exit Sub

            End If

            ePac()

        Catch ex As Exception

            MessageBox.Show(ex.StackTrace)

        End Try

    End Sub

#End Region

    Private Sub ePac()

        Dim ds As New DataSet
        Dim mStream As New IO.MemoryStream()

        Try
            Dim fInfo As New IO.FileInfo(txtFileName.Text)
            Dim numBytes As Long = fInfo.Length
            Dim fStream As IO.FileStream = fInfo.OpenRead
            ' VB array bounds are inclusive, so a 1,024-byte file gives indices 0 to 1023, which
            ' holds the whole file.
            Dim data(numBytes - 1) As Byte
            fStream.Read(data, 0, numBytes)
            fStream.Close()

            'คลายข้อมูล
            Dim unZipData As Byte() = clsFunction.Decrypt(data)

            'ใส่ข้อมูลเข้า stream
            mStream = New IO.MemoryStream()
            mStream.Write(unZipData, 0, unZipData.Length)

            'แตกไฟล์ใน zip
            Dim zipfile As New ICSharpCode.SharpZipLib.Zip.ZipFile(mStream)
            ' Only the first entry in the archive is read. Any other entries are ignored.
            Dim zipStream As System.IO.Stream = zipfile.GetInputStream(zipfile.GetEntry(zipfile(0).Name))

            Dim strReqType = ""
            Dim eStatus = ""

            ' The entry name sets the request type, E or A, and the status later passed to
            ' Lc_BusinessEntity.ePac. Any other name rejects the whole file before any row is
            ' processed.
            If zipfile(0).Name = "ePac_v2.xml" Then
                strReqType = "E"
                eStatus = "6"
            ElseIf zipfile(0).Name = "Appeal_v2.xml" Then
                strReqType = "A"
                eStatus = "7"
            Else
                MessageBox.Show("ไฟล์ไม่ถูกต้อง")
                Exit Sub
            End If

            ds.ReadXml(zipStream)

            For Each dr As DataRow In ds.Tables(0).Rows

                Dim strHCode = Win_HCODE
                Dim strNewClaimNo = Lc_Business.GetNewClaimNo

                Dim dtEclaim As DataTable = Lc_Business.FnTableRegisterData(dr("ECLAIM_NO").ToString(), "").Tables(0)

                If dtEclaim.Rows.Count = 0 Then
                    lsvResult.Items.Add(New ListViewItem(New String() {dr("HN").ToString(), dr("DATEADM").ToString(), dr("TIMEADM").ToString(), "ไม่พบข้อมูลที่ต้องการแก้ไข"}))
                    Continue For
                Else

                    If strReqType = "E" Then 'e-Pac
                        ' An e-Pac request only goes ahead when the stored claim has status 4.
                        If dtEclaim.Rows(0)("STATUS") <> "4" Then
                            lsvResult.Items.Add(New ListViewItem(New String() {dr("HN").ToString(), dr("DATEADM").ToString(), dr("TIMEADM").ToString(), "สถานะข้อมูลไม่ถูกต้อง การขอแก้ไข e-Pac ต้องเป็นข้อมูลผ่านการตรวจสอบจากสปสช."}))
                            Continue For
                        End If
                    Else 'e-Appeal
                        ' An appeal goes ahead when the stored claim has status 4 or 6. Every
                        ' other status is reported and skipped.
                        If (dtEclaim.Rows(0)("STATUS") = "4" Or dtEclaim.Rows(0)("STATUS") = "6") = False Then
                            lsvResult.Items.Add(New ListViewItem(New String() {dr("HN").ToString(), dr("DATEADM").ToString(), dr("TIMEADM").ToString(), "สถานะข้อมูลไม่ถูกต้อง การขอแก้ไข e-Appeal ต้องเป็นข้อมูลผ่านการตรวจสอบจากสปสช."}))
                            Continue For
                        End If
                    End If

                    Dim dtRow = dtEclaim.Rows(0)

                    ' HN, admission date and admission time are compared as strings. A mismatch on
                    ' any of them is reported the same way as a missing claim.
                    If dtRow("HN").ToString() <> dr("HN").ToString() OrElse dtRow("DATEADM").ToString <> dr("DATEADM").ToString OrElse dtRow("TIMEADM").ToString <> dr("TIMEADM").ToString Then
                        lsvResult.Items.Add(New ListViewItem(New String() {dr("HN").ToString(), dr("DATEADM").ToString(), dr("TIMEADM").ToString(), "ไม่พบข้อมูลที่ต้องการแก้ไข"}))
                    Else

                        ' Status 4 clones the claim. For e-Pac rows this is the only branch that
                        ' can run, because of the status check above.
                        If dtEclaim.Rows(0)("STATUS") = "4" Then

                            'Set ข้อมูลใหม่ และ State ส่ง e-claim กลับไปให้ สปสช. เพื่อขอแก้ไข 
                            dtRow.SetAdded()
                            dtRow("ECLAIM_NO") = strNewClaimNo
                            dtRow("STATUS") = "0"
                            dtRow("PARENT_ECLAIM_NO") = dr("ECLAIM_NO").ToString()
                            dtRow("SOURCE") = strReqType
                            dtRow("epac_id") = dr("epac_id").ToString()
                            dtRow("filename") = dtRow("filename_send").ToString
                            dtRow("appeal_type") = "1"

                            Lc_Business.AdapterUpdate(dtEclaim)

                            'Insert ข้อมูล
                            For Each strTable As String In strTableList

                                ' The registration table was already copied above, and T_OPREFER1
                                ' is not copied at all. Every other listed table has all of its
                                ' rows for the old claim re-keyed and inserted.
                                If strTable = "M_REGISTERDATA" Then

                                ElseIf strTable = "T_OPREFER1" Then

                                Else

                                    Dim dt As DataTable = Lc_Business.ExTable(strTable, dr("ECLAIM_NO").ToString()).Tables(0)

                                    For Each dtrow1 As DataRow In dt.Rows
                                        dtrow1.SetAdded()
                                        dtrow1("ECLAIM_NO") = strNewClaimNo
                                    Next

                                    Lc_Business.AdapterUpdate(dt)

                                End If

                            Next

                            'copy แฟ้ม attach
                            Dim Filelist() = IO.Directory.GetFiles(attachPath, (Win_HCODE.Substring(0, 5) + "_" + dr("ECLAIM_NO") + "*"))
                            For Each strFileName As String In Filelist
                                ' Attachments are matched by the first five characters of
                                ' Win_HCODE, an underscore and the old claim number. Every
                                ' occurrence of that number in the full path is replaced. For
                                ' example, if old is X and new is Y, ...\ABCDE_X_1.pdf is copied
                                ' to ...\ABCDE_Y_1.pdf.
                                IO.File.Copy(strFileName, strFileName.Replace(dr("ECLAIM_NO"), strNewClaimNo))
                            Next
                        ElseIf dtEclaim.Rows(0)("STATUS") = "6" AndAlso strReqType = "A" Then

                            'UPDATE ให้ epac ที่มีปัญหาไม่ใช่ claim ตัวหลัก ให้กลับมาเป็นสถานะปกติ
                            Dim dtEpac As DataTable = Lc_Business.FnEpac(dr("ECLAIM_NO").ToString, "E").Tables(0)
                            ' When an appeal targets a status 6 claim, the first e-Pac record
                            ' found for it is set back to status 0 and tagged with this appeal. No
                            ' clone is made.
                            If dtEpac.Rows.Count > 0 Then
                                dtEpac.Rows(0)("STATUS") = "0"
                                dtEpac.Rows(0)("SOURCE") = strReqType
                                dtEpac.Rows(0)("epac_id") = dr("epac_id").ToString()
                                Lc_Business.AdapterUpdate(dtEpac)
                            End If

                        End If

                        ' This runs for every matched row, whichever branch ran above, using the
                        ' status chosen from the entry name.
                        clsBusinessEntity.Lc_BusinessEntity.ePac(dr("ECLAIM_NO").ToString, dr("HN").ToString(), dr("DATEADM").ToString, dr("TIMEADM").ToString, eStatus, dr("epac_id").ToString)
                        lsvResult.Items.Add(New ListViewItem(New String() {dr("HN").ToString(), dr("DATEADM").ToString(), dr("TIMEADM").ToString(), "ปรับสถานะข้อมูลแล้ว"}))

                    End If
                End If

            Next

        Catch ex As Exception
            ' One failure ends the loop. Rows already processed keep their database changes and
            ' their result lines.
            MessageBox.Show(ex.ToString, "เกิดข้อผิดพลาด")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the parent claim back to status 4 and this claim to status 8. Any exception from either
    ''' call is discarded.
    ''' </summary>
    Private Function CancelEPac(ByVal ECLAIM_NO As String, ByVal PARENT_ECLAIM_NO As String) As Boolean

        Try
            clsBusinessEntity.Lc_BusinessEntity.Update_Status(PARENT_ECLAIM_NO, "4", "")
            clsBusinessEntity.Lc_BusinessEntity.Update_Status(ECLAIM_NO, "8", "")

        Catch ex As Exception

        End Try

    End Function

End Class
