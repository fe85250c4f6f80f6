' Lists registered claims from the local database, lets the user tick some of them, and exports
' the ticked claims in the format chosen in cboExportSource. cmdDisplayData_Click fills lsvResult
' and Lc_ExportDataTable. For the .ecd modes, cmdExport_Click re-reads the ticked claims, runs
' ExportXML, ZipFile and EncryptFile in that order against Datas\Export, and then stamps each
' claim with the generated name. controlDT builds the summary table and also sets trueFileName,
' which the save path, the upload and the stamping read afterwards, so it must run before them.
' rowCount, pattype and eclaimChkFalse are form-level state that one handler fills and another
' reads.
Imports System.Data.OleDb
Imports System.IO
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Threading
Imports _eClaim.Framework

Public Class frmExportData2

    '--------------------ประกาศตัวแปรทั่วไป-----------------------------
    Private trueFileName As String
    ''' <summary>
    ''' Holds the register rows being shown or exported. A search sets it to its result,
    ''' cmdExport_Click narrows it to the ticked claims, and it becomes Nothing when a search finds
    ''' no rows, which makes export return early.
    ''' </summary>
    Private Lc_ExportDataTable As System.Data.DataTable
    ''' <summary>
    ''' Person type code of the last non-appeal search, handed on to the 16-file export form.
    ''' </summary>
    Private lc_PersonType As String
    ''' <summary>
    ''' Counts of PERSON_TYPE 1 and 2 rows, recomputed by controlDT for the control file.
    ''' </summary>
    Dim opdCount As Integer
    Dim ipdCount As Integer
    ''' <summary>
    ''' File-name tag built by the search handler or by the appeal loop, which controlDT places
    ''' inside trueFileName.
    ''' </summary>
    Dim pattype As String = "ALL"
    ''' <summary>
    ''' These two values are set only in cmdValidateData_Click and passed to the validation form.
    ''' </summary>
    Dim pattype_update As String = "ALL"
    Dim strPERSON_TYPE_UPDATE As String = "ALL"
    ''' <summary>
    ''' Row counts indexed like strTableList. ExportXML fills the entries from 1 upward and
    ''' controlDT copies them into the control table; entry 0 is not written.
    ''' </summary>
    Dim rowCount() As Integer
    ''' <summary>
    ''' Claim numbers whose attachment files on disk do not match their ATTACHFILES count. It is
    ''' recreated empty at the start of each export, before ExportXML adds to it.
    ''' </summary>
    Private eclaimChkFalse As ArrayList

    ''' <summary>
    ''' Prepares the form: sizes rowCount, replaces the export mode list, points data access at the
    ''' configured database, loads the unit code, builds the result columns and fills the ready
    ''' counts.
    ''' </summary>
    Private Sub frmExportIPD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Sized once to the table list so ExportXML has a slot for every table index.
            ReDim rowCount(strTableList.Length - 1)

            Dim lc_Data As DataSet = Nothing
            Dim str As New System.Globalization.ThaiBuddhistCalendar
            '--กรณีส่งออกข้อมูลในกรณีการใช้แบบเดี่ยว---

            cboExportSource.Items.Clear()
            ' This replaces the designer items and adds index 3 for appeal data and 4 and 5 for the
            ' 16-file and 18-file exports. Export, display, validate and the mode handler all
            ' switch on these indexes, so the order must stay.
            cboExportSource.Items.AddRange(New Object() {"เลือก", "1=ไฟล์สำหรับส่งไปยังสปสช.", "2=XML", "3=ข้อมูล Appeal", "4=ส่งออกข้อมูล 16 แฟ้ม", "5=ส่งออกข้อมูล 18 แฟ้ม"})
            ' Index 0 is the prompt entry, so export refuses to run until a real mode is picked.
            cboExportSource.SelectedIndex = 0
            cboStatus.SelectedIndex = 0

            ' These shared settings must be in place before the first database call below.
            Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            '--เพื่อดึงรหัสหน่วยบริการ ***
            lc_Data = ClsBusiness.Lc_Business.ConfigHcode()
            ' With no configuration rows the form warns and closes; when ConfigHcode returns
            ' Nothing the form stays open without a unit code.
            If Not lc_Data Is Nothing Then
                If lc_Data.Tables(0).Rows.Count <> 0 Then
                    ClsVariableShare.WinApp_HCode = lc_Data.Tables(0).Rows(0)("hcodename").ToString
                Else
                    MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Exit Sub
                End If
            End If

            '--ส่วนการแสดงผลหน้าจอ พร้อมจัดเตรียมรายการ
            With lsvResult
                '---กำหนดรูปแบบการแสดงผลของ Listview
                .Columns.Add("     ClaimNo", 80, HorizontalAlignment.Left)
                ' The list has seventeen columns in the same order as the item array built in
                ' cmdDisplayData_Click; cmdExport_Click reads the first one, the claim number,
                ' from each ticked item.
                .Columns.Add("ชื่อหน่วยบริการรับรักษา", 100, HorizontalAlignment.Left)
                .Columns.Add("เลขที่บัตรประชาชน", 120, HorizontalAlignment.Left)
                .Columns.Add("คำนำหน้า", 70, HorizontalAlignment.Left)
                .Columns.Add("ชื่อผู้ป่วย", 120, HorizontalAlignment.Left)
                .Columns.Add("นามสกุลผู้ป่วย", 120, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ HN", 70, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ AN", 70, HorizontalAlignment.Left)
                .Columns.Add("วันที่รับรักษา", 100, HorizontalAlignment.Left)
                .Columns.Add("เวลารับรักษา", 100, HorizontalAlignment.Left)
                .Columns.Add("วันที่จำหน่าย", 100, HorizontalAlignment.Left)
                .Columns.Add("เวลาจำหน่าย", 100, HorizontalAlignment.Left)
                .Columns.Add("ประเภทผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("สถานะข้อมูล", 150, HorizontalAlignment.Left)
                .Columns.Add("วันที่บันทึกข้อมูล", 70, HorizontalAlignment.Left)
                .Columns.Add("SVCTYPE", 70, HorizontalAlignment.Left)
                .Columns.Add("Filename", 100, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With
            ' Fills the counts grid; updateReadyData itself skips the work if the form is not yet
            ' created.
            updateReadyData()
            Application.EnableVisualStyles()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Hiding the result list also hides chkAll through lsvResult_VisibleChanged before the browser
    ''' control navigates; any error is ignored.
    ''' </summary>
    Private Sub cmdWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWeb.Click
        Try
            lsvResult.Visible = False
            WebUrl.Navigate("eclaim.lornetro.go.th")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Exports only the ticked claims in the selected mode, then refreshes the counts. Errors from
    ''' ExportXML, ZipFile or EncryptFile reach the handler at the end, so the stamping steps of
    ''' that mode are skipped.
    ''' </summary>
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Try
            Dim exportPath As String = Application.StartupPath
            Dim tmptypesvr As DataTable = Nothing
            Dim tmppersontype = lc_PersonType
            Dim tmpstatus As String = ""
            Dim arrtable As String() = strTableList
            Dim tmptype As String = "IPD"

            ' The staging folder is emptied first so files from an earlier export never enter the
            ' new archive; only top-level files go here, and ExportAttachment empties the Attach
            ' subfolder.
            If Not Directory.Exists(exportPath & "\Datas\Export\") Then
                Directory.CreateDirectory(exportPath & "\Datas\Export\")
            End If

            Dim filesXml As String() = Directory.GetFiles(exportPath & "\Datas\Export")
            For Each _file As String In filesXml
                File.Delete(_file)
            Next

            ' The folder has already been cleared even when there is nothing to export.
            If Lc_ExportDataTable Is Nothing Then Exit Sub
            If lsvResult.CheckedItems.Count = 0 Then
                MessageBox.Show("ไม่มีข้อมูลที่ถูกเลือก")
                Exit Sub
            End If

            eclaimChkFalse = New ArrayList
            Dim aryTmpString As ArrayList = New ArrayList
            ' Takes the claim number from the first column of each ticked row; unticked rows of
            ' the search are dropped.
            For Each nodItx As ListViewItem In lsvResult.CheckedItems
                aryTmpString.Add(nodItx.SubItems(0).Text)

            Next

            Dim strArr As String() = aryTmpString.ToArray(GetType(String))
            ' Re-reads the register table for just the ticked claims, so the exported table, the
            ' control counts and the uuc check below reflect the selection rather than the whole
            ' search.
            Lc_ExportDataTable = ClsBusiness.Lc_Business.ExTable(arrtable(0), strArr).Tables(0)
            tmptypesvr = Lc_ExportDataTable

            Select Case cboExportSource.SelectedIndex
                Case 0
                    MessageBox.Show("กรุณาเลือกรูปแบบข้อมูลที่ต้องการส่งออก")
                    Exit Sub

                Case 1
                    ' Counts ticked claims with uuc 2. If there are any, the confirmation quotes
                    ' that number instead of the plain prompt, and answering No stops the export
                    ' before any file is written.
                    Dim eclaimchk As Int32 = Lc_ExportDataTable.Select("uuc='2'").Length
                    If eclaimchk > 0 Then

                        If MessageBox.Show(String.Format("ข้อมูลที่ส่งออก กรณีไม่ใช้สิทธิจำนวน {0} ราย จะไม่ได้รับการเบิกชดเชย ท่านยืนยันการส่งหรือไม่", eclaimchk), "ยืนยัน", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    Else
                        If MessageBox.Show("ยืนยันการส่งออกข้อมูลเป็นไฟล์ .ecd", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                            Exit Sub
                        End If
                    End If

                    ' Writes the table XML files, ControlXml.xml and the attachments, and through
                    ' controlDT sets trueFileName, which the save path below uses.
                    ExportXML(strArr, True)

                    ' The dialog is never shown in this mode; it only carries the target path,
                    ' export_ecd\ plus trueFileName, which ZipFile and EncryptFile read from
                    ' FileName.
                    With SaveFileDialog1
                        .Title = "ส่งออกข้อมูล"
                        .InitialDirectory = exportPath & "\Datas\export_ecd\"
                        .OverwritePrompt = True
                        .DefaultExt = "ecd"
                        .FileName = .InitialDirectory & trueFileName
                        .Filter = "E-Claim Data files (*.ecd)|*.ecd"
                    End With

                    ' The order matters: EncryptFile reads the zip at FileName, deletes it and
                    ' writes the encrypted bytes back to the same path.
                    ZipFile()
                    EncryptFile()

                    ' ZipFile and EncryptFile pass their errors on, so claims are stamped with
                    ' trueFileName only when both succeeded.
                    For Each item In strArr
                        Lc_BusinessEntity.Update_M_RegisterExportEcd(item, trueFileName)
                    Next
                    MessageBox.Show("แปลงเป็นแหล่งข้อมูล  เรียบร้อยแล้ว " & vbNewLine & SaveFileDialog1.FileName, "ผลการทำงาน", MessageBoxButtons.OK)
                    ' Stays disabled until the next search with results re-enables it, so the same
                    ' selection is not exported twice by accident.
                    cmdExport.Enabled = False
                ' Appeal export writes one .ecd per original file name among the ticked claims,
                ' each holding only the claims that came from that file.
                Case 3
                    Dim filenames As String = ""
                    If MessageBox.Show("ยืนยันการส่งออกข้อมูลเป็นไฟล์ .ecd", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                    ' Lists the distinct original file names of the ticked claims; quotes in claim
                    ' numbers are doubled before they enter the SQL text.
                    Dim dtfilename As DataTable = ClsBusiness.Lc_Business.ExecuteQuery(String.Format("select distinct filename,person_type from m_registerdata where eclaim_no in ('{0}')", String.Join("','", strArr.Select(Function(x) x.Replace("'", "''")))))
                    ' Fetched once from the full selection, because strArr is narrowed inside the
                    ' loop.
                    Dim dtRegister As DataTable = ClsBusiness.Lc_Business.ExTable(arrtable(0), strArr).Tables(0)
                    For Each dritem As DataRow In dtfilename.Rows
                        pattype = ""
                        Dim strfilename As String = dritem("filename").ToString
                        ' Tags are tested in this order and the first substring match wins, so
                        ' longer tags come before the shorter ones they contain. A name holding
                        ' OPCS is tagged OPCS rather than OP, and ORF_IN is tested before ORF. A
                        ' name with no match leaves pattype empty and gives just _APPEAL.
                        Dim aryfile = {"Z75REF", "ORF_IN", "ORF", "OPSSS", "IPSSS", "OPSSI", "IPSSI", "OPCS", "IPCS", "OPLGO", "IPLGO", "OPNHS", "IPNHS", "OP", "IP"}

                        For i As Int32 = 0 To aryfile.Length - 1
                            If strfilename.Contains(aryfile(i)) Then
                                pattype = aryfile(i)
                                Exit For
                            End If
                        Next
                        ' For example, a source file tagged IPSSS gives IPSSS_APPEAL, which
                        ' controlDT puts into trueFileName.
                        pattype = pattype & "_APPEAL"

                        Dim aryTmpString2 = New ArrayList
                        ' Picks this file's claims out of the earlier fetch; the filter value also
                        ' has its quotes doubled.
                        For Each drynode In dtRegister.Select(String.Format("filename ='{0}'", dritem("filename").ToString.Replace("'", "''")))
                            aryTmpString2.Add(drynode.Item("eclaim_no").ToString)
                        Next
                        strArr = aryTmpString2.ToArray(GetType(String))
                        ' Reloads the register rows for this group only, because ExportXML writes
                        ' Lc_ExportDataTable's DataSet and controlDT counts its rows.
                        Lc_ExportDataTable = ClsBusiness.Lc_Business.ExTable(arrtable(0), strArr).Tables(0)

                        ExportXML(strArr, True)
                        With SaveFileDialog1
                            .Title = "ส่งออกข้อมูล"
                            .InitialDirectory = exportPath & "\Datas\export_ecd\"
                            .OverwritePrompt = True
                            .DefaultExt = "ecd"
                            .FileName = .InitialDirectory & trueFileName
                            .Filter = "E-Claim Data files (*.ecd)|*.ecd"
                        End With

                        ' Same zip-then-encrypt order as mode 1. Each group gets its own file
                        ' because every ExportXML call runs controlDT, which builds a new
                        ' time-stamped name.
                        ZipFile()
                        EncryptFile()

                        For Each item In strArr
                            Lc_BusinessEntity.Update_M_RegisterExportEcd(item, trueFileName)
                        Next
                        ' Collects each written name for the summary message shown after the loop.
                        filenames = filenames & vbNewLine & "- " & trueFileName
                    Next
                    MessageBox.Show("แปลงเป็นแหล่งข้อมูล  เรียบร้อยแล้ว " & filenames, "ผลการทำงาน", MessageBoxButtons.OK)
                    cmdExport.Enabled = False
                ' Hands the current table and person type to a separate form that does its own
                ' export; none of the .ecd steps here run.
                Case 4
                    Dim fm As New frmExport12File
                    fm.SetExportDataTable = Lc_ExportDataTable
                    fm.SetPersonType = lc_PersonType
                    fm.ShowDialog()
                Case 5
                    Dim fm As New frmExport18File
                    fm.SetExportDataTable = Lc_ExportDataTable
                    fm.ShowDialog()
                ' Plain XML mode writes no control file, encrypts nothing and stamps no claims,
                ' and the archive is written only if the user confirms the dialog.
                Case 2
                    ExportXML(strArr, False)
                    With SaveFileDialog1
                        .Title = "ส่งออกข้อมูล"
                        .InitialDirectory = exportPath & "\Datas\Export\"
                        .OverwritePrompt = True
                        .DefaultExt = "zip"
                        ' trueFileName was still set by the controlDT call inside ExportXML;
                        ' removing the .ecd extension lets DefaultExt supply .zip.
                        .FileName = Path.GetFileNameWithoutExtension(trueFileName)
                        .Filter = "zip files (*.zip)|*.zip"
                    End With
                    ' If the user cancels, the XML files stay in the staging folder and the export
                    ' button stays enabled.
                    If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                        ZipFile()
                        MessageBox.Show("แปลงเป็นแหล่งข้อมูล  เรียบร้อยแล้ว", "ผลการทำงาน", MessageBoxButtons.OK)
                        cmdExport.Enabled = False
                    End If
            End Select

            ' Re-runs the count queries so the grid reflects the database after the export.
            updateReadyData()
        Catch ex As Exception
            MessageBox.Show(ExceptionHelper(ex))
        End Try

    End Sub

    ''' <summary>
    ''' Opens the validation form with person-type values taken from cboType and the current
    ''' insurance right.
    ''' </summary>
    Private Sub cmdValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValidateData.Click
        Try
            Dim Fm As New frmValidateData
            ' Types 1 and 2 pass their codes unchanged as pattype_update, while 3 to 5 pass the
            ' tags ORF, ORF_IN and Z75REF. A value outside 1 to 5 leaves both fields at their
            ' previous values.
            Select Case cboType.SelectedValue
                Case "1"
                    strPERSON_TYPE_UPDATE = "1"
                    pattype_update = "1"
                Case "2"
                    strPERSON_TYPE_UPDATE = "2"
                    pattype_update = "2"
                Case "3"
                    strPERSON_TYPE_UPDATE = "3"
                    pattype_update = "ORF"
                Case "4"
                    strPERSON_TYPE_UPDATE = "4"
                    pattype_update = "ORF_IN"
                Case "5"
                    strPERSON_TYPE_UPDATE = "5"
                    pattype_update = "Z75REF"
            End Select
            ' cboType is disabled in appeal mode, where the type filter does not apply, so the
            ' update scope widens to ALL.
            If cboType.Enabled = False Then
                strPERSON_TYPE_UPDATE = "ALL"
            End If

            '----add 20180820 เรียกหน้า validate มาจากปุ่มตรวจสอบข้อมูลขั้นต้น ส่ง main inscl ไปด้วย-----
            Fm.maininscl = cboMainInscl.Right_id
            ' Appeal mode replaces both values with A, whatever the mapping above produced.
            If cboExportSource.SelectedIndex = 3 Then
                Fm.persontype = "A"
                Fm.persontype_update = "A"
            Else
                Fm.persontype = pattype_update
                Fm.persontype_update = strPERSON_TYPE_UPDATE
            End If

            Fm.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This overload wraps Lc_ExportDataTable in a new DataSet, empties the staging folder itself
    ''' and takes the claim numbers through GetArrayEclaim_No, then writes the same files as the
    ''' other overload. Unlike that overload, errors end the method without a message or rethrow,
    ''' and no attachment check is done.
    ''' </summary>
    Private Sub ExportXML(ByVal genControlXML As Boolean)
        Try
            Dim exportPath As String = Application.StartupPath
            Dim layerDataSet As DataSet = New DataSet
            layerDataSet.Tables.Add(Lc_ExportDataTable)
            Dim tmppersontype = lc_PersonType
            Dim strENCODE As String = ""
            Dim arrtable As String() = strTableList
            Dim strPathSend As String
            Dim arrEclaim As String()

            If Not Directory.Exists(exportPath & "\Datas\Export\") Then
                Directory.CreateDirectory(exportPath & "\Datas\Export\")
            End If

            Dim filesXml As String() = Directory.GetFiles(exportPath & "\Datas\Export")
            For Each _file As String In filesXml
                File.Delete(_file)
            Next

            arrEclaim = GetArrayEclaim_No(layerDataSet, "0")

            If layerDataSet.Tables(0).Rows.Count <> 0 Then
                UpcaseField(layerDataSet.Tables(0))
                strPathSend = exportPath & "\Datas\Export\" & arrtable(0) & ".xml"
                layerDataSet.WriteXml(strPathSend)
            End If

            Dim i As Integer = 0
            ' Each remaining table is fetched by the claim numbers, and its row count goes into
            ' rowCount before controlDT reads it.
            For i = 1 To arrtable.Length - 1
                layerDataSet = ClsBusiness.Lc_Business.ExTable(arrtable(i), arrEclaim)
                rowCount(i) = layerDataSet.Tables(0).Rows.Count
                strPathSend = exportPath & "\Datas\Export\" & arrtable(i) & ".xml"
                UpcaseField(layerDataSet.Tables(0))
                layerDataSet.WriteXml(strPathSend)
            Next
            '-------------------create controlData table here------------

            If genControlXML Then
                layerDataSet = New DataSet
                layerDataSet.Tables.Add(controlDT)
                layerDataSet.WriteXml(exportPath & "\Datas\Export\ControlXml.xml")
            End If

            ExportAttachment(arrEclaim)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a table for writing. Column names are upper-cased, so the XML element names come
    ''' out upper-case, and each non-null value is converted to text, trimmed and passed through
    ''' CleanInvalidUTF8Chars. An error shows a message with an UpcaseField prefix and is not
    ''' rethrown.
    ''' </summary>
    Private Sub UpcaseField(ByRef dt As DataTable)

        Try
            For Each dc As DataColumn In dt.Columns
                dc.ColumnName = dc.ColumnName.ToUpper
            Next


            For Each dr As DataRow In dt.Rows
                For icol As Integer = 0 To dt.Columns.Count - 1
                    ' Null cells stay DBNull rather than becoming empty text.
                    If dr(icol) Is DBNull.Value Then Continue For
                    dr(icol) = CleanInvalidUTF8Chars(dr(icol).ToString.Trim)

                Next
            Next
        Catch ex As Exception
            MessageBox.Show("UpcaseField:" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every export table into Datas\Export as one XML file per table name, adds
    ''' ControlXml.xml when asked, and copies the claims' attachments. It expects cmdExport_Click to
    ''' have emptied the folder and created eclaimChkFalse already.
    ''' </summary>
    Private Sub ExportXML(ByVal arrEclaim As String(), ByVal genControlXML As Boolean)
        Try
            Dim exportPath As String = Application.StartupPath
            ' Writes the whole DataSet that owns Lc_ExportDataTable, with the register table
            ' expected at position 0.
            Dim layerDataSet As DataSet = Lc_ExportDataTable.DataSet
            Dim strPathSend As String
            Dim tmppersontype = lc_PersonType
            Dim strENCODE As String = ""
            Dim arrtable As String() = strTableList

            If layerDataSet.Tables(0).Rows.Count <> 0 Then
                strPathSend = exportPath & "\Datas\Export\" & arrtable(0) & ".xml"
                UpcaseField(layerDataSet.Tables(0))
                layerDataSet.WriteXml(strPathSend)
                '--- เช็ค ไฟล์แนบ ถ้าไม่มีไฟล์แนบ ให้กรองข้อมูลตัวนี้ ออกจากการส่งออกเพื่ออัพเดท
                For iRow As Int32 = 0 To layerDataSet.Tables(0).Rows.Count - 1
                    Dim ifilecount As Int32 = CastInt(layerDataSet.Tables(0).Rows(iRow)("ATTACHFILES").ToString)
                    If CheckAttachment(layerDataSet.Tables(0).Rows(iRow)("ECLAIM_NO").ToString, ifilecount) = False Then
                        eclaimChkFalse.Add(layerDataSet.Tables(0).Rows(iRow)("ECLAIM_NO").ToString)
                    End If
                Next

            End If

            Dim i As Integer = 0
            ' Table 0 is skipped because it was written above; each later table's rowCount(i) must
            ' be filled before controlDT runs at the end.
            For i = 1 To arrtable.Length - 1
                layerDataSet = ClsBusiness.Lc_Business.ExTable(arrtable(i), arrEclaim)
                rowCount(i) = layerDataSet.Tables(0).Rows.Count
                strPathSend = exportPath & "\Datas\Export\" & arrtable(i) & ".xml"
                UpcaseField(layerDataSet.Tables(0))
                layerDataSet.WriteXml(strPathSend)
            Next
            '-------------------create controlData table here------------

            layerDataSet = New DataSet()
            layerDataSet.Tables.Add(controlDT)
            If genControlXML Then
                layerDataSet.WriteXml(exportPath & "\Datas\Export\ControlXml.xml")
            End If

            ' Attachments are copied last into Export\Attach so that ZipFile's recursive pass
            ' includes them.
            ExportAttachment(arrEclaim)

        Catch ex As Exception
            ' Shows the error and rethrows it, so cmdExport_Click stops before zipping and
            ' stamping.
            MessageBox.Show("ExportXML:" & ex.Message)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' For each claim, copies into Datas\Export\Attach every file in Datas\Attach whose name starts
    ''' with the first five characters of Win_HCODE, an underscore and the claim number. With code
    ''' 12345 and claim C1 the pattern is 12345_C1*, which matches any name with that prefix.
    ''' </summary>
    Private Sub ExportAttachment(ByVal arrEclaim() As String)

        Dim exportPath As String = Application.StartupPath
        Dim fileAttachPath As String = exportPath & "\Datas\Export\Attach\"
        If Not Directory.Exists(fileAttachPath) Then
            Directory.CreateDirectory(fileAttachPath)
        End If
        '--Delete Old File
        Dim filesXml As String() = Directory.GetFiles(fileAttachPath)
        For Each _file As String In filesXml
            File.Delete(_file)
        Next

        '-- สร้าง format ชื่อไฟล์  5 ตัวแรก ของ HCODE _ เลขที่เคลม ออกมา แล้วใช้ * ต่อท้าย ปรกติ จะใช้ 6 ตัวแรก แต่สิทธิ ORF จะใช้ 5ตัวแรก 
        For Each _eclaim_no As String In arrEclaim
            ' Substring(0, 5) needs a code of at least five characters; a shorter code throws and
            ' the export stops.
            Dim arrFileCopy As String() = Directory.GetFiles(exportPath & "\Datas\Attach", ClsVariableShare.Win_HCODE.Substring(0, 5) & "_" & _eclaim_no & "*")
            For Each _filePath As String In arrFileCopy
                Dim _fileName As String = Path.GetFileName(_filePath)
                FileCopy(_filePath, fileAttachPath & _fileName)
            Next
        Next


    End Sub
    ''' <summary>
    ''' Counts files with the same name pattern ExportAttachment copies and returns True only when
    ''' that count equals filecount; zero declared and none on disk also passes.
    ''' </summary>
    Private Function CheckAttachment(ByVal eclaim_no As String, ByVal filecount As Int32) As Boolean

        Dim exportPath As String = Application.StartupPath
        Dim fileAttachPath As String = exportPath & "\Datas\Export\Attach\"
        Dim arrFileCopy As String() = Directory.GetFiles(exportPath & "\Datas\Attach", ClsVariableShare.Win_HCODE.Substring(0, 5) & "_" & eclaim_no & "*")
        Return filecount = arrFileCopy.Length


    End Function

    ''' <summary>
    ''' Zips the whole Datas\Export folder, including subfolders and with no name filter, into
    ''' SaveFileDialog1.FileName. Both folders are created first because the .ecd modes put the
    ''' target inside export_ecd.
    ''' </summary>
    Private Sub ZipFile()
        Try
            If Not Directory.Exists(Application.StartupPath & "\Datas\Export\") Then
                Directory.CreateDirectory(Application.StartupPath & "\Datas\Export\")
            End If

            If Not Directory.Exists(Application.StartupPath & "\Datas\export_ecd\") Then
                Directory.CreateDirectory(Application.StartupPath & "\Datas\export_ecd\")
            End If

            Dim fz As FastZip = New FastZip()
            fz.CreateZip(SaveFileDialog1.FileName, Application.StartupPath & "\Datas\Export", True, "")

            ' When ProgrammmerVersion is set, keeps a .zip copy beside the target; it is made
            ' here, before EncryptFile rewrites the original.
            If ProgrammmerVersion Then
                File.Copy(SaveFileDialog1.FileName, Application.StartupPath & "\Datas\export_ecd\" & Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName) & ".zip")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Rethrown after the message so callers do not go on to encrypt or stamp.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the file at SaveFileDialog1.FileName with clsFunction.Encrypt applied to its full
    ''' contents. The whole file is held in memory, and the plain file is deleted before the
    ''' encrypted bytes are written under the same name.
    ''' </summary>
    Private Sub EncryptFile()

        Try
            Dim objFile1 As New System.IO.FileInfo(SaveFileDialog1.FileName)
            Dim objFS1 As System.IO.FileStream = objFile1.OpenRead()
            Dim numBytes1 As Long = objFS1.Length
            Dim btString1(numBytes1) As Byte
            ' The read buffer is exactly the file length; a 1000-byte zip uses indexes 0 to 999.
            Dim btString2(numBytes1 - 1) As Byte
            objFS1.Read(btString2, 0, numBytes1)
            objFS1.Close()

            'Deletes File
            File.Delete(SaveFileDialog1.FileName)

            'Open New Stream To Write Encrypted file
            btString1 = clsFunction.Encrypt(btString2)
            ' FileMode.Create makes a new file at the path that was just deleted.
            Dim objFile2 As New System.IO.FileStream(SaveFileDialog1.FileName, IO.FileMode.Create, IO.FileAccess.Write)
            Dim objBinaryWriter As New System.IO.BinaryWriter(objFile2)
            objBinaryWriter.Write(btString1)
            objBinaryWriter.Close()
            objFile2.Close()
        Catch ex As Exception
            ' Rethrown unchanged so the caller's handler reports it and the stamping loop is
            ' skipped.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds the one-row ControlXML table that summarises the export, and as a side effect assigns
    ''' trueFileName and the OPD and IPD counts.
    ''' </summary>
    Private Function controlDT() As DataTable

        ' The name is eclaim_, the five-character unit code, pattype, the date with the year plus
        ' 543, and the time as HHmmss followed by unpadded milliseconds. At 09:05:03 and 7 ms the
        ' time part is 0905037; at 70 ms it is 09050370. Each call reads the clock again, so names
        ' differ unless two calls fall in the same millisecond.
        trueFileName = "eclaim_" & Mid(ClsVariableShare.WinApp_HCode, 1, 5) & "_" & pattype & "_" & Today.AddYears(543).Year & Today.Month.ToString("0#") & Today.Day.ToString("0#") & "_" & Now.Hour.ToString("0#") & Now.Minute.ToString("0#") & Now.Second.ToString("0#") & Now.Millisecond.ToString & ".ecd"
        ' The counts come from Lc_ExportDataTable, so they report the ticked selection, not the
        ' whole search.
        opdCount = Lc_ExportDataTable.Select("PERSON_TYPE = '1'").Length
        ipdCount = Lc_ExportDataTable.Select("PERSON_TYPE = '2'").Length

        Dim dt As New DataTable("ControlXML")
        dt.Columns.Add("FileName")
        dt.Columns.Add("HCODE")
        dt.Columns.Add("OPDCount")
        dt.Columns.Add("IPDCount")

        ' Adds one count column, named after the table, for every export table after the first.
        For i As Integer = 1 To strTableList.Length - 1
            dt.Columns.Add(strTableList(i))
        Next
        dt.Columns.Add("ProgramVersion")
        dt.Columns.Add("DatabaseVersion")
        dt.Columns.Add("DatabaseType")
        ' The array fills only the first four columns; the rest are set on row 0 below.
        dt.Rows.Add({trueFileName, ClsVariableShare.WinApp_HCode.Substring(0, 5), opdCount, ipdCount})
        For i As Integer = 1 To strTableList.Length - 1
            ' Reads the counts ExportXML stored, so ExportXML's table loop must have run earlier
            ' in the same export.
            dt.Rows(0)(strTableList(i)) = rowCount(i)
        Next
        dt.Rows(0)("ProgramVersion") = Application.ProductVersion
        dt.Rows(0)("DatabaseVersion") = ClsBusiness.Lc_Business.ChkDatabaseVersion.Trim

        ' Database type code 1 is reported as Access; any other code is reported as MySql.
        dt.Rows(0)("DatabaseType") = IIf(ClsVariableShare.WinApp_DBType = "1", "Access", "MySql")

        Return dt

    End Function


    ''' <summary>
    ''' Packs the staging folder into an encrypted file named trueFileName in export_ecd and uploads
    ''' it to InsertDBService with the login panel's credentials. It does not run ExportXML, so an
    ''' earlier export must already have filled the staging folder and set trueFileName.
    ''' </summary>
    Private Sub ExpWS()
        Try
            Dim exportPath As String = Application.StartupPath
            Dim persontypeWS As String = lc_PersonType
            Dim strENCODE As String = ""
            Dim arrtable As String() = strTableList

            If Lc_ExportDataTable Is Nothing Then Exit Sub

            ' Same zip-then-encrypt order as the .ecd modes, with the path set directly instead of
            ' through the dialog.
            SaveFileDialog1.FileName = System.Windows.Forms.Application.StartupPath & "\Datas\export_ecd\" & trueFileName
            ZipFile()
            EncryptFile()
            '--- Get Encrytp Stream
            Dim theFile As New IO.FileInfo(SaveFileDialog1.FileName)
            Dim theFileStream As IO.FileStream = theFile.OpenRead()
            Dim FileSize As Integer = theFile.Length
            Dim theFileBuffer(FileSize - 1) As Byte
            Dim NumBytesOfDatasRead As Integer = theFileStream.Read(theFileBuffer, 0, FileSize)
            theFileStream.Close()
            Dim fileObj As New InsertDBService.fileObj                          'ไฟล์ Object สำหรับเก็บไฟล์เพื่อส่งไป Server 
            Dim WSinsertDBReq As New InsertDBService.insertDBRequest            'Request Login Web Service
            Dim WSinsertDBRes As New InsertDBService.insertDBResponse           'Response Login Web Service
            Dim WSInsertDB As New InsertDBService.InsertDBService
            '--- Set var to Request
            WSinsertDBReq.username = txtUserName.Text
            WSinsertDBReq.password = txtPWD.Text
            '--- Set var to Object
            fileObj.binaryData = theFileBuffer                                          'กำหนดค่าใน Object ในส่วนของ File content ให้เป็นไฟล์ที่ประกาศไว้ข้างบน
            fileObj.fileName = trueFileName
            fileObj.size = theFileBuffer.Length                                          'แนบขนาดไฟล์ไปด้วย
            WSinsertDBReq.data = fileObj                                            'Attach File to request
            ' The timeout is in milliseconds: 1,200,000 ms gives the upload 20 minutes.
            WSInsertDB.Timeout = 1200000
            WSinsertDBRes = WSInsertDB.doService(WSinsertDBReq)                     'เรียกใช้ Web service จาก url

            ' Code 0 means the upload was accepted; only then are all rows of Lc_ExportDataTable
            ' marked status 1 with the sent file name and saved through AdapterUpdate. Any other
            ' code shows the service message and leaves the rows unchanged.
            If WSinsertDBRes.code = "0" Then
                MessageBox.Show("ส่งออกข้อมูลเรียบร้อยแล้ว" & vbNewLine & "ข้อมูลผู้ป่วยนอก " & WSinsertDBRes.opd & " รายการ" & vbNewLine & "ข้อมูลผู้ป่วยใน " & WSinsertDBRes.ipd & " รายการ" & vbNewLine & "รวมทั้งหมด " & WSinsertDBRes.opd + WSinsertDBRes.ipd & " รายการ", "ผลการทำงาน", MessageBoxButtons.OK)
                For Each dr As DataRow In Lc_ExportDataTable.Rows
                    dr("STATUS") = "1"
                    dr("FILENAME_SEND") = trueFileName
                Next
                ClsBusiness.Lc_Business.AdapterUpdate(Lc_ExportDataTable)

            Else
                MessageBox.Show("เกิดข้อผิดพลาดในการส่งข้อมูล" & vbNewLine & WSinsertDBRes.message, "ผลการทำงาน", MessageBoxButtons.OK)
            End If

        Catch ex As Exception
            ' Connection failures are recognised by the English start of the exception message and
            ' shown as one connection error; any other error shows its raw message.
            If ex.Message.StartsWith("The remote name could not be resolved") Or ex.Message.StartsWith("The request failed with HTTP status 404") Or ex.Message.StartsWith("Unable to connect to the remote server") Then
                MessageBox.Show("ไม่สามารถทำการเชื่อมต่อได้", "Exception")
            Else
                MessageBox.Show(ex.Message, "Exception")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs the search for the chosen mode, fills lsvResult and Lc_ExportDataTable, and ticks every
    ''' row. It blocks .ecd and appeal export when any row fails its hash check.
    ''' </summary>
    Private Sub cmdDisplayData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplayData.Click
        lsvResult.Visible = True
        '-----Zone สำหรับประกาศตัวแปร-----
        Dim strClaim_ID As String = ""          'ScaimID
        Dim strHCode As String = ""             'HCODE
        Dim strPID As String = ""               'PersonPID
        Dim strTITLES As String = ""            'TITLES
        Dim strFirstName As String = ""         'first name
        Dim strLastName As String = ""          'last name
        Dim strHN As String = ""                'HN
        Dim strAN As String = ""                'AN
        Dim strDateAdmit As String = ""         'admission date
        Dim strTimeAdmit As String = ""         'admission time
        Dim strDateDSC As String = ""           'discharge Date
        Dim strTimeDSC As String = ""           'discharge Time
        Dim strPersonType As String = ""        'รายการที่จะถูก Search
        Dim strPersonTypeSend As String = ""    'ประกาศตัวแปร เพื่อใช้เป็น Persontype ที่ต้องการส่งแบบ String
        Dim strSVCTYPE As String = ""           'ประเภทผู้ป่วย
        Dim strDischargeType As String = ""     'ประกาศตัวแปรท เก็บเงื่อนไขของ Discharge Status Code ของ สปส.
        Dim strStatus As String = ""            'ประกาศตัวแปรที่เก็บเงื่อนไข Status ของข้อมูล
        Dim strFilename As String = ""          'ประกาศตัวแปรที่จะแสดงผลไฟล์ส่งออก
        Dim strLastUpdate As String = ""        'ประกาศตัวแปรเก็บวันที่อัพเดตข้อมูล (กรณีก่อนส่ง ให้เป็น วันที่เพิ่มข้อมูล[adddate])
        Dim dtResult As DataTable = Nothing
        Dim listviewItem() As String = Nothing
        Dim ischk As Boolean = False
        Dim tmpMainInscl As String = cboMainInscl.Right_id
        Try
            ' Appeal mode ignores the date, type and status filters and lists by insurance right
            ' only.
            If cboExportSource.SelectedIndex = 3 Then
                dtResult = ClsBusiness.Lc_Business.ListEAppealExport(tmpMainInscl)
            Else

                Dim strDateadmit1 As String = DateofStr(dateAdmit1.Text)
                Dim strDateadmit2 As String = DateofStr(dateAdmit2.Text)
                Dim strDateDsc1 As String = DateofStr(dateDsc1.Text)
                Dim strDateDsc2 As String = DateofStr(dateDsc2.Text)
                dtResult = New DataTable
                ' The type code is sent to the query as is, and pattype gets its base tag: 1 OP, 2
                ' IP, 3 ORF, 4 ORF_IN, 5 Z75REF.
                Select Case cboType.SelectedValue
                    Case "1"
                        strPersonTypeSend = "1"
                        pattype = "OP"
                    Case "2"
                        strPersonTypeSend = "2"
                        pattype = "IP"
                    Case "3"
                        strPersonTypeSend = "3"
                        pattype = "ORF"
                    Case "4"
                        strPersonTypeSend = "4"
                        pattype = "ORF_IN"
                    Case "5"
                        strPersonTypeSend = "5"
                        pattype = "Z75REF"

                End Select
                ' Rights other than UCS add a suffix, OFC as CS and any other right as its own id.
                ' So type 1 with OFC gives OPCS and type 2 with SSS gives IPSSS, the tags the
                ' appeal export looks for.
                If cboMainInscl.Right_id <> "UCS" Then
                    If cboMainInscl.Right_id = "OFC" Then
                        pattype = pattype & "CS"
                    Else
                        pattype = pattype & cboMainInscl.Right_id
                    End If
                End If
                lc_PersonType = strPersonTypeSend

                ' The status filter is cboStatus's selected index as text; the all-statuses entry
                ' sends an empty filter instead.
                If cboStatus.SelectedIndex <> -1 Then
                    strStatus = cboStatus.SelectedIndex
                    If cboStatus.SelectedItem = "ทั้งหมด" Then
                        strStatus = ""
                    End If
                End If

                dtResult = ClsBusiness.Lc_Business.ExTableRegisterNoAppeal2(strPersonTypeSend, tmpMainInscl, strStatus, strDateadmit1, strDateadmit2, strDateDsc1, strDateDsc2).Tables(0)
            End If

            If dtResult.Rows.Count <> 0 Then
                lblCount.Text = dtResult.Rows.Count
                Lc_ExportDataTable = dtResult
                lsvResult.Items.Clear()
                cmdExport.Enabled = True
                ' Set to False here and True after the loop so CheckedChanged fires and ticks
                ' every new item, even when the box was already ticked.
                chkAll.Checked = False
                Dim objRegt As New RegisterData
                For i As Int32 = 0 To dtResult.Rows.Count - 1
                    ' A row whose stored hash differs from the one getEclaimHashCode recomputes
                    ' marks the whole result as not validated.
                    If dtResult.Rows(i)("hash").ToString <> objRegt.getEclaimHashCode(dtResult.Rows(i)) Then
                        ischk = True
                    End If
                    strClaim_ID = dtResult.Rows(i)("ECLAIM_NO").ToString
                    strHCode = dtResult.Rows(i)("HCODE").ToString
                    strPID = dtResult.Rows(i)("PID").ToString
                    strTITLES = dtResult.Rows(i)("TITLES").ToString
                    ' Stored titles carry a numeric prefix such as "3 ", which is removed for
                    ' display; unknown values pass through unchanged.
                    Select Case strTITLES
                        Case "1 ด.ช."
                            strTITLES = "ด.ช."
                        Case "2 ด.ญ."
                            strTITLES = "ด.ญ."
                        Case "3 นาย"
                            strTITLES = "นาย"
                        Case "4 น.ส."
                            strTITLES = "น.ส."
                        Case "5 นาง"
                            strTITLES = "นาง"
                    End Select
                    strFirstName = dtResult.Rows(i)("FNAME").ToString
                    strLastName = dtResult.Rows(i)("LNAME").ToString
                    strHN = dtResult.Rows(i)("HN").ToString
                    If strHN = "" Then strHN = "-"
                    strAN = dtResult.Rows(i)("AN").ToString
                    If strAN = "" Then strAN = "-"
                    strDateAdmit = StrofDate(dtResult.Rows(i)("DATEADM").ToString)
                    If strDateAdmit = "" Then strDateAdmit = "-"
                    strTimeAdmit = dtResult.Rows(i)("TIMEADM").ToString
                    If strTimeAdmit = "" Then
                        strTimeAdmit = "-"
                    Else
                        ' A time stored as HHmm is shown as HH:mm, so 0930 becomes 09:30.
                        strTimeAdmit = Mid(strTimeAdmit, 1, 2) & ":" & Mid(strTimeAdmit, 3, 2)
                    End If
                    strDateDSC = StrofDate(dtResult.Rows(i)("DATEDSC").ToString)
                    'เปลี่ยน รูปแบบวันที่ จาก yyyyMMdd เป็น dd/MM/yyyy
                    'กรณีวันที่จำหน่าย เป็นค่าว่าง ให้เป็น -
                    If strDateDSC = "" Then strDateDSC = "-"
                    strTimeDSC = dtResult.Rows(i)("TIMEDSC").ToString
                    If strTimeDSC = "" Then
                        'กรณี เวลาจำหน่าย เป็นค่าว่าง ให้เป็น -
                        strTimeDSC = "-"
                    Else
                        strTimeDSC = Mid(strTimeDSC, 1, 2) & ":" & Mid(strTimeDSC, 3, 2)
                        'เปลี่ยนรูปแบบเวลาจำหน่าย จาก HHmm เป็น HH:mm
                    End If
                    strSVCTYPE = dtResult.Rows(i)("SVCTYPE").ToString
                    strPersonType = dtResult.Rows(i)("PERSON_TYPE").ToString
                    ' Type 1 with SVCTYPE 9 is shown as ORF and other type 1 rows as OPD; every
                    ' other type, including an empty one, is shown as IPD.
                    If strPersonType = "1" Then
                        If strSVCTYPE = "9" Then
                            strPersonType = "ORF"
                        Else
                            strPersonType = "OPD"
                        End If
                    Else
                        strPersonType = "IPD"
                    End If

                    strStatus = dtResult.Rows(i)("STATUS").ToString
                    strStatus = RegisterData.GetStatusDetails(strStatus)
                    strLastUpdate = StrofDate(dtResult.Rows(i)("NOTEDATE").ToString)
                    ' The order must match the columns added in the Load handler.
                    listviewItem = {strClaim_ID, strHCode, strPID, strTITLES, strFirstName, strLastName, strHN, strAN, strDateAdmit, strTimeAdmit, strDateDSC, strTimeDSC, strPersonType, strStatus, strLastUpdate, dtResult.Rows(i)("SVCTYPE").ToString, dtResult.Rows(i)("FILENAME").ToString}

                    Dim nItem As New ListViewItem(listviewItem)
                    lsvResult.Items.Add(nItem)
                Next
                chkAll.Checked = True
            Else
                MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา ", "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Information)
                lblCount.Text = ""
                ' Clearing the table makes cmdExport_Click return early until a search finds rows.
                Lc_ExportDataTable = Nothing
                lsvResult.Items.Clear()
            End If

            ' Only modes 1 and 3 are blocked; the XML and file-set modes stay available.
            If (cboExportSource.SelectedIndex = 1 Or cboExportSource.SelectedIndex = 3) And (ischk = True) Then
                cmdExport.Enabled = False
                MessageBox.Show("ข้อมูลบางรายการยังไม่ผ่านการตรวจสอบข้อมูลขั้นต้น ให้ทำการตรวจสอบข้อมูลขั้นต้นก่อน จากนั้นให้ส่งออกอีกครั้ง")
            End If

            dtResult.Dispose()
            dtResult = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Modes 1 and 3 pin the status filter to its first entry and lock it. Mode 3 also disables
    ''' cboType, which cmdValidateData_Click reads as the ALL scope.
    ''' </summary>
    Private Sub cboExportSource_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboExportSource.SelectedIndexChanged
        Select Case cboExportSource.SelectedIndex
            Case 1
                cboStatus.SelectedIndex = 0
                cboStatus.Enabled = False
                cboType.Enabled = True
            Case 3
                cboStatus.SelectedIndex = 0
                cboStatus.Enabled = False
                cboType.Enabled = False
            Case Else
                cboStatus.Enabled = True
                cboType.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Clearing the list leaves no ticked rows from the old filter to export.
    ''' </summary>
    Private Sub cboStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStatus.SelectedIndexChanged
        lsvResult.Items.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves focus along the filter fields toward the display button.
    ''' </summary>
    Private Sub cboExportSource_KeyDown(sender As Object, e As KeyEventArgs) Handles cboExportSource.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboStatus.Focus()
        End If
    End Sub

    Private Sub dateAdmit1_KeyDown(sender As Object, e As KeyEventArgs) Handles dateAdmit1.KeyDown
        If e.KeyCode = Keys.Enter Then
            dateAdmit2.Focus()
        End If
    End Sub

    Private Sub dateDsc1_KeyDown(sender As Object, e As KeyEventArgs) Handles dateDsc1.KeyDown
        If e.KeyCode = Keys.Enter Then
            dateDsc2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides the login panel and lets the window repaint before the blocking upload; the export
    ''' button is disabled afterwards whatever the result.
    ''' </summary>
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Try
            pnlLoginWS.Hide()
            Application.DoEvents()

            Me.Cursor = Cursors.WaitCursor
            ExpWS()
            Me.Cursor = Cursors.Hand
            cmdExport.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        pnlLoginWS.Visible = False

    End Sub

    Private Sub dateDsc2_KeyDown(sender As Object, e As KeyEventArgs) Handles dateDsc2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdDisplayData.Focus()
        End If
    End Sub

    Private Sub txtPWD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPWD.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter submits only when both the user name and the password are filled.
                If txtUserName.Text <> "" And txtPWD.Text <> "" Then
                    cmdLogin_Click(cmdLogin, New System.EventArgs)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lsvResult_VisibleChanged(sender As Object, e As EventArgs) Handles lsvResult.VisibleChanged
        chkAll.Visible = lsvResult.Visible
    End Sub


    ''' <summary>
    ''' Applies the box's state to every listed item.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        For Each tmpItem As ListViewItem In lsvResult.Items
            tmpItem.Checked = chkAll.Checked
        Next
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnEcdFolder.Click
        Try
            System.Diagnostics.Process.Start("explorer.exe", Application.StartupPath & "\Datas\export_ecd")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Highlights each listed row whose text, in the item or its subitems, starts with one of the
    ''' given claim numbers; FindItemWithText matches by prefix and searches from index 0.
    ''' </summary>
    Private Sub ShowInvalidRowInListView(alEclaimNo As ArrayList)
        For Each eclaimno As String In alEclaimNo
            Dim itemFound As ListViewItem = lsvResult.FindItemWithText(eclaimno, True, 0)
            itemFound.BackColor = Color.HotPink
        Next
    End Sub

    ''' <summary>
    ''' Fills dgv1 with counts of status 0 claims for the current insurance right, one row per
    ''' category.
    ''' </summary>
    Private Sub updateReadyData()
        ' Does nothing before the form has been created, so selection events raised during setup
        ' do not query the database.
        If Not Me.Created Then Return
        Dim dtDataCount As New DataTable
        dtDataCount.Columns.Add("type")
        dtDataCount.Columns.Add("count")
        Dim tmpMainInscl As String = cboMainInscl.Right_id
        ' {0} is the right id, {1} the category condition and {2} the exclusion. For UCS
        ' inpatients this gives maininscl='UCS' and person_type='2', followed by the projcode and
        ' source exclusions.
        Dim tmpsqlStaticAllType As String = "select count(0) from m_registerdata where status='0' and maininscl='{0}' {1} {2}"
        ' Keeps bed-centre and appeal claims out of the inpatient, outpatient and referral counts;
        ' those two categories have their own rows.
        Dim tmpsqlExcept As String = " and (projcode is null or projcode <> 'Z75REF') and (source is null or source <> 'A')"
        Dim valIP As Integer = CInt(ClsBusiness.Lc_Business.ExecuteValue(String.Format(tmpsqlStaticAllType, tmpMainInscl, " and person_type='2' ", tmpsqlExcept)))
        dtDataCount.Rows.Add({"ผู้ป่วยใน", valIP})
        ' The outpatient count excludes SVCTYPE 9; the UCS referral rows below count those claims
        ' by a demand_claim_opd prefix of R or P.
        Dim valOP As Integer = CInt(ClsBusiness.Lc_Business.ExecuteValue(String.Format(tmpsqlStaticAllType, tmpMainInscl, " and PERSON_TYPE='1' and (svctype <> '9' Or svctype is null) ", tmpsqlExcept)))
        dtDataCount.Rows.Add({"ผู้ป่วยนอก", valOP})
        ' The three extra categories are counted only when the right is UCS.
        If cboMainInscl.Right_id = "UCS" Then
            Dim valROF As Integer = CInt(ClsBusiness.Lc_Business.ExecuteValue(String.Format(tmpsqlStaticAllType, tmpMainInscl, " and PERSON_TYPE='1' and svctype='9' and demand_claim_opd like 'R%'", tmpsqlExcept)))
            dtDataCount.Rows.Add({"รับส่งต่อผู้ป่วยนอกข้ามจังหวัด", valROF})
            valROF = CInt(ClsBusiness.Lc_Business.ExecuteValue(String.Format(tmpsqlStaticAllType, tmpMainInscl, " and PERSON_TYPE='1' and svctype='9' and demand_claim_opd like 'P%'", tmpsqlExcept)))
            dtDataCount.Rows.Add({"รับส่งต่อผู้ป่วยนอกในจังหวัด", valROF})
            valROF = CInt(ClsBusiness.Lc_Business.ExecuteValue(String.Format(tmpsqlStaticAllType, tmpMainInscl, " and projcode = 'Z75REF' and (source is null or source <> 'A') ", "")))
            dtDataCount.Rows.Add({"ศูนย์สำรองเตียง", valROF})
        End If

        Dim valAppeal As Integer = CInt(ClsBusiness.Lc_Business.ExecuteValue(String.Format(tmpsqlStaticAllType, tmpMainInscl, " and source = 'A' ", "")))
        dtDataCount.Rows.Add({"ข้อมูล Appeal", valAppeal})
        dgv1.DataSource = dtDataCount
        dgv1.Columns(0).Width = 150
        dgv1.Columns(1).Width = 70
        dgv1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    ''' <summary>
    ''' Rebuilds cboType's choices: codes 1 and 2 always, and 3 to 5 only when the first right in
    ''' the list is selected. It then refreshes the counts.
    ''' </summary>
    Private Sub cboMainInscl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMainInscl.SelectedIndexChanged
        Dim dtInscl As New DataTable
        dtInscl.Columns.Add("value")
        dtInscl.Columns.Add("name")
        dtInscl.Rows.Add({"1", "ผู้ป่วยนอก"})
        dtInscl.Rows.Add({"2", "ผู้ป่วยใน"})
        If cboMainInscl.SelectedIndex = 0 Then
            dtInscl.Rows.Add({"3", "รับส่งต่อผู้ป่วยนอกข้ามจังหวัด"})
            dtInscl.Rows.Add({"4", "รับส่งต่อผู้ป่วยนอกในจังหวัด"})
            dtInscl.Rows.Add({"5", "ศูนย์สำรองเตียง"})
        End If
        ' SelectedValue then returns the string codes 1 to 5 that the search and validation
        ' handlers compare.
        cboType.DataSource = dtInscl
        cboType.ValueMember = "value"
        cboType.DisplayMember = "name"
        updateReadyData()
    End Sub
End Class
