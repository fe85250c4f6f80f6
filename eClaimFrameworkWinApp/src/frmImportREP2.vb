Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Components
Imports System.IO.Compression
Imports System.data.oledb
Imports System.Runtime.InteropServices
Imports System.Math
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.IO
Imports ExpTreeLib
Imports System.Threading


''' <summary>
''' Lets the user browse folders in a shell tree, tick encrypted .ecd reply packages in a list, and
''' import them into the local database. Selecting a tree node fills lv1 with subfolders and .ecd
''' files and stores the folder path in sbr1. It then starts a background thread that fetches icons,
''' and a shared ManualResetEvent makes the next node selection wait until that thread is done. Each
''' import button builds file paths from sbr1 plus the ticked row's text, decrypts the file with
''' clsFunction.Decrypt, opens the bytes as a SharpZipLib archive and reads XML entries into
''' DataTables. Rows are checked against the unit code in ClsVariableShare.Win_HCODE, stored rows
''' are deleted, updated or inserted through ClsBusiness and clsBusinessEntity, and the result grid
''' is reloaded for the file name found in the data.
''' </summary>
Public Class frmImportREP2
    ''' <summary>
    ''' Holds the shell item of the node most recently chosen in ExpTree1; it is set on each
    ''' selection.
    ''' </summary>
    Dim LastSelectedCSI As CShItem
    ''' <summary>
    ''' Starts signaled so the first node selection does not block; LoadLV1Images resets it,
    ''' DoLoadLv sets it again when the icon thread ends, and AfterNodeSelect waits on it before
    ''' touching lv1.
    ''' </summary>
    Private Shared Event1 As New ManualResetEvent(True)
    ''' <summary>
    ''' Equals DateTime.MinValue; AfterNodeSelect shows a blank date for any item whose
    ''' LastWriteTime has this value.
    ''' </summary>
    Private testTime As New DateTime(1, 1, 1, 0, 0, 0)
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        SystemImageListManager.SetListViewImageList(lv1, False, False)
        ' The two calls differ only in the first flag; the icon indexes that DoLoadLv assigns
        ' later refer to the image lists set up here.
        SystemImageListManager.SetListViewImageList(lv1, True, False)
        ' Turns off the cross-thread check so DoLoadLv can set ImageIndex on lv1 rows from its own
        ' thread.
        CheckForIllegalCrossThreadCalls = False
    End Sub
    ''' <summary>
    ''' Lists the chosen node's subfolders and then its files, each group sorted, with size, type
    ''' and date columns, and keeps the CShItem in each row's Tag. Errors are swallowed, both per
    ''' row and for the whole method, so an item that fails to load is simply left out.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As CShItem) Handles ExpTree1.ExpTreeNodeSelected

        Dim Dirs As New ArrayList, Items As New ArrayList

        Dim n As Integer

        Try
            LastSelectedCSI = CSI
            ' My Computer shows only its drives and folders; any other node also lists files.
            If CSI.DisplayName.Equals(CShItem.strMyComputer) Then
                Dirs = CSI.GetDirectories(True)
            Else
                Dirs = CSI.GetDirectories(True)
                Try
                    ' Only .ecd files are requested; if that call throws, the catch lists all
                    ' files of the node instead.
                    Items = CSI.GetFiles("*.ecd")
                Catch ex As Exception
                    Items = CSI.GetFiles 'Desktop
                End Try

            End If
            ' Blocks until the icon thread from the previous selection has finished walking
            ' lv1.Items, because the list is cleared below.
            Event1.WaitOne()
            n = Dirs.Count + Items.Count

            ' With nothing to show, the list is cleared and the status bar reports the empty path.
            If n > 0 Then
                Dirs.Sort()
                Items.Sort()

                Me.Text = pathName
                Me.sbr1.Text = pathName
                ' The import buttons join sbr1.Text with row names to build full paths, so the
                ' Desktop display name is replaced by its real folder path.
                If (sbr1.Text = "Desktop") Then sbr1.Text = CShItem.DesktopDirectoryPath


                ' Folders are added before files, so after the separate sorts the folders stay on
                ' top.
                Dim hyds As New ArrayList(n)
                hyds.AddRange(Dirs)
                hyds.AddRange(Items)

                lv1.BeginUpdate()
                lv1.Items.Clear()
                lv1.Refresh()

                For Each hyd As CShItem In hyds
                    Try
                        Dim lvi As New ListViewItem(hyd.GetFileName)
                        With lvi
                            ' Only plain file-system files get a size; disks, folders and network
                            ' drives get an empty cell.
                            If Not hyd.IsDisk And hyd.IsFileSystem And Not hyd.IsFolder And Not hyd.IsNetworkDrive Then
                                'file
                                If hyd.Length > 1024 Then
                                    ' Sizes above 1024 bytes are shown in whole KB, so 1536 bytes
                                    ' gives 1.5 and shows as "2 KB"; 1024 bytes or less is shown
                                    ' raw, for example "500 Bytes".
                                    .SubItems.Add(Format(hyd.Length / 1024, "#,### KB"))
                                Else
                                    .SubItems.Add(Format(hyd.Length, "##0 Bytes"))
                                End If
                            Else
                                ' not a file
                                .SubItems.Add("")
                            End If
                            .SubItems.Add(hyd.TypeName)

                            If hyd.IsDisk Then
                                .SubItems.Add("")
                            Else
                                ' An item with no real timestamp (MinValue) gets an empty date
                                ' cell.
                                If hyd.LastWriteTime = testTime Then
                                    .SubItems.Add("")
                                Else
                                    .SubItems.Add(hyd.LastWriteTime)
                                End If

                            End If

                            ' The Tag carries the CShItem that lv1_DoubleClick, lv1_ItemDrag and
                            ' DoLoadLv read back.
                            .Tag = hyd
                        End With

                        lv1.Items.Add(lvi)
                    Catch ex As Exception

                    End Try
                Next
                lv1.EndUpdate()
                ' Icons load on a background thread after EndUpdate, so the list appears first and
                ' the icons fill in afterwards.
                LoadLV1Images()
            Else
                lv1.Items.Clear()
                sbr1.Text = pathName & " Has No Items"

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking a folder row expands the matching node in ExpTree1; file rows do nothing.
    ''' </summary>
    Private Sub lv1_DoubleClick(ByVal sender As Object, ByVal e As _
      System.EventArgs) Handles lv1.DoubleClick
        Dim CSI As CShItem

        CSI = CType(lv1.SelectedItems(0).Tag, CShItem)


        If CSI.IsFolder Then
            ExpTree1.ExpandANode(CSI)

        End If
    End Sub

    ''' <summary>
    ''' Event1 is reset before the thread starts, so AfterNodeSelect cannot clear lv1 while the
    ''' thread still walks it. SetApartmentState has to be called before Start.
    ''' </summary>
    Private Sub LoadLV1Images()

        Dim ts As ThreadStart = AddressOf DoLoadLv
        Dim t As New Thread(ts)
        t.SetApartmentState(ApartmentState.STA)
        Event1.Reset()
        t.Start()

    End Sub
    ''' <summary>
    ''' Runs on the worker thread and asks SystemImageListManager for each row's icon index from its
    ''' Tag. Event1 is set in Finally, so a waiting AfterNodeSelect is released even if a lookup
    ''' throws.
    ''' </summary>
    Private Sub DoLoadLv()

        Try
            For Each lvi As ListViewItem In lv1.Items
                With lvi
                    lvi.ImageIndex = SystemImageListManager.GetIconIndex(.Tag, False, False)
                End With
            Next
        Catch ex As Exception

        Finally
            Event1.Set()
        End Try


    End Sub
    ''' <summary>
    ''' Starts a drag of the selected rows that offers three formats: a shell ID list, plain file
    ''' paths, and the ArrayList of CShItem objects itself.
    ''' </summary>
    Private Sub lv1_ItemDrag(ByVal sender As Object, ByVal e As _
      System.Windows.Forms.ItemDragEventArgs) Handles lv1.ItemDrag
        Dim lvi As ListViewItem
        With lv1
            If .SelectedItems.Count > 0 Then
                ' at least one row is selected

                ' arraylist will contain pidl array
                Dim inp As New ArrayList
                ' Holds one path per selected row, filled in selection order with n as the index.
                Dim dirs(.SelectedItems.Count - 1) As String

                Dim n As Integer

                ' get pidl for each selected file

                For Each lvi In .SelectedItems

                    inp.Add(lvi.Tag)
                    dirs(n) = CType(lvi.Tag, CShItem).Path
                    n = n + 1
                Next

                ' create a data object for the pidl array and filenames (pathnames)
                Dim d As New DataObject()

                ' The ID-list format is added only when this call returns a stream.
                Dim ids As System.IO.MemoryStream = CProcDataObject.MakeShellIDArray(inp)

                With d
                    If ids IsNot Nothing Then
                        .SetData("Shell IDList Array", True, ids)
                    End If

                    .SetData("FileDrop", True, dirs)
                    .SetData(inp)

                End With


                ' Copy and Move are always allowed; a right-button drag also allows Link.
                Dim drAllowedEffects = DragDropEffects.Copy Or _
                                       DragDropEffects.Move

                ' context menu drag
                If e.Button = MouseButtons.Right Then
                    drAllowedEffects = drAllowedEffects Or _
                                       DragDropEffects.Link
                End If

                Dim drEffect As DragDropEffects = .DoDragDrop( _
                 d, _
                 drAllowedEffects)

            End If
        End With
    End Sub
    ''' <summary>
    ''' Points the data access layer at the database type and path held in ClsVariableShare and sets
    ''' the status to StandAlone before any import runs.
    ''' </summary>
    Private Sub frmImportREP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath
            CheckForIllegalCrossThreadCalls = False
        Catch ex As Exception
        End Try

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnImport43file_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport43file.Click

    End Sub
    ''' <summary>
    ''' Imports ticked REP reply files. For each file it decrypts and unzips the package, reads
    ''' entry 0 as the claim table and checks the unit code. It then updates the matching stored
    ''' rows and rebuilds sum fund data from entry 0 and subfund data from entry 1.
    ''' </summary>
    Private Sub btnImportREP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportREP.Click


        Dim ms As New System.IO.MemoryStream

        Dim ds As New DataSet
        Dim dtm As DataTable, dt1 As DataTable
        Try
            Dim txtFilename As String
            Dim zipfile As ICSharpCode.SharpZipLib.Zip.ZipFile
            Dim s As IO.Stream

            Dim file As IO.FileInfo
            '------------รับเข้าข้อมูล  ผลตรวจสอบข้อมูลผู้ป่วยใน-------------------------

            For Each lvi As ListViewItem In lv1.CheckedItems
                ds = New DataSet
                ' The full path is the folder text in sbr1 plus the row text; a missing file falls
                ' into the empty branch and is skipped.
                txtFilename = sbr1.Text & "\" & lvi.Text
                file = New System.IO.FileInfo(txtFilename)
                If (file.Exists = False) Then
                ElseIf Not file.Extension.EndsWith("ecd", StringComparison.InvariantCultureIgnoreCase) Then
                    Continue For
                Else

                    Dim stream As System.IO.FileStream
                    stream = file.OpenRead


                    Dim fileLength As Long = stream.Length
                    Dim b As Byte() = New Byte(fileLength - 1) {}
                    ' The whole file is read into memory and decrypted, and the decrypted bytes
                    ' are opened as the zip archive.
                    stream.Read(b, 0, CInt(fileLength))
                    stream.Close()

                    Dim c As Byte() = clsFunction.Decrypt(b)
                    ms = New System.IO.MemoryStream
                    ms.Write(c, 0, c.Length)

                    zipfile = New ICSharpCode.SharpZipLib.Zip.ZipFile(ms)
                    s = zipfile.GetInputStream(0)


                    ' A package with more than three entries is treated as an appeal package only
                    ' when its first entry is APPEAL_LORNETRO.xml; otherwise a wrong-file message
                    ' is shown, and in both cases the loop moves to the next file.
                    If zipfile.Count > 3 Then

                        If zipfile.EntryByIndex(0).Name = "APPEAL_LORNETRO.xml" Then
                            importAppealLornetro(zipfile)
                        Else
                            MessageBox.Show("ไฟล์ที่นำเข้าผิดประเภท กรุณานำไฟล์ตอบกลับ(REP)นำเข้าใหม่อีกครั้ง")
                        End If
                        Continue For
                    End If

                    Dim FNameSend As String = ""
                    ' Entry 0 is read as XML, and its first table holds one row per claim in the
                    ' reply.
                    ds.ReadXml(s)
                    dtm = ds.Tables(0)
                    Dim arr As New ArrayList
                    Dim HCODE_send As String
                    ' The sender code is HCODE_SEND when that column exists and is filled,
                    ' otherwise clsFunction.getCode of HCODE; only row 0 is checked.
                    If dtm.Columns.Contains("HCODE_SEND") AndAlso dtm.Rows(0).Item("HCODE_SEND").ToString() <> "" Then
                        HCODE_send = dtm.Rows(0)("HCODE_SEND").ToString
                    Else
                        HCODE_send = clsFunction.getCode(dtm.Rows(0)("HCODE").ToString)

                    End If
                    ' Win_HCODE must start with the sender code; otherwise a message is shown and
                    ' Exit Sub ends the whole import, including files still ticked.
                    If ClsVariableShare.Win_HCODE.StartsWith(HCODE_send) Then
                        For Each dr As DataRow In dtm.Rows
                            Console.WriteLine(dr.Item("TRAN_ID").ToString)

                            arr.Add(dr.Item("ECLAIM_NO").ToString)
                        Next
                        FNameSend = dtm.Rows(0)("filename_send")
                        ' HCODE is dropped from the reply before the merges below, so Merge leaves
                        ' the stored HCODE values unchanged.
                        dtm.Columns.Remove("HCODE")
                    Else
                        MessageBox.Show("ไม่ใช่ข้อมูลของหน่วยบริการ " & ClsVariableShare.Win_HCODE)
                        Exit Sub
                    End If

                    txtSumReccord.Text = dtm.Rows.Count 'SumReccord
                    ' Status counts for the summary boxes: '4' goes to txtResult, '3', 'Y' and 'V'
                    ' to txtNotResult, and 'Z' to txtDelayEpac.
                    txtResult.Text = dtm.Select("STATUS = '4'").Length
                    txtNotResult.Text = dtm.Select("STATUS in ('3','Y','V')").Length
                    txtDelayEpac.Text = dtm.Select("STATUS = 'Z'").Length

                    ' For each row with status Z, U or V, the log entry is looked up by eclaim_no
                    ' and passed to RollBackEA.
                    For Each dr As DataRow In dtm.Select("STATUS in ('Z','U','V')")
                        clsBusinessEntity.Lc_BusinessEntity.RollBackEA(ClsBusiness.Lc_Business.GetLogEA(dr("eclaim_no").ToString))
                    Next

                    Dim strWhr As String

                    ' Single quotes in the file name are doubled before it goes into the where
                    ' text, so O'K becomes O''K.
                    strWhr = String.Format("m_registerdata where STATUS in ('1','3','4','W','P','X') and FILENAME_SEND= '{0}'  ", FNameSend.Replace("'", "''"))

                    dt1 = ClsBusiness.Lc_Business.SelectForUpdateRep(strWhr)
                    ' If the database holds no row for this file in the listed statuses, a message
                    ' is shown and the whole import stops.
                    If dt1.Rows.Count = 0 AndAlso dtm.Rows.Count > 0 Then

                        MessageBox.Show("ไม่พบข้อมูลไฟล์ " & FNameSend & " ในฐานข้อมูล")
                        Exit Sub

                    End If

                    ' The key of ECLAIM_NO, PID and DATEADM lets Merge find the stored row for
                    ' each reply row and overwrite its columns with the reply values.
                    dt1.PrimaryKey = New DataColumn() {dt1.Columns("ECLAIM_NO"), dt1.Columns("PID"), dt1.Columns("DATEADM")}
                    dt1.Merge(dtm, False, MissingSchemaAction.Ignore)

                    ' Merge adds reply rows that have no stored match; deleting an Added row drops
                    ' it outright, so AdapterUpdate writes only updates. For example, 3 reply rows
                    ' with 2 key matches give 2 updates and no insert.
                    For Each dr As DataRow In dt1.Select("", "", DataViewRowState.Added)
                        dr.Delete()
                    Next
                    Dim n As Integer = ClsBusiness.Lc_Business.AdapterUpdate(dt1)


                    clsBusinessEntity.Lc_BusinessEntity.deleteSumfundByFile(FNameSend)


                    ' A new stream on entry 0 is needed because ReadXml used up the earlier one;
                    ' the file's sum fund rows were deleted just before, so they are not added
                    ' twice.
                    clsBusinessEntity.Lc_BusinessEntity.importXmlSumfund(zipfile.GetInputStream(0))
                    ' Stored rows with status Y are merged again, this time keyed on ECLAIM_NO and
                    ' FILENAME_SEND, and unmatched reply rows are dropped the same way.
                    dt1 = ClsBusiness.Lc_Business.SelectAll("m_registerdata where status = 'Y'").Tables(0)
                    If dt1.Rows.Count > 0 Then

                        dt1.PrimaryKey = New DataColumn() {dt1.Columns("ECLAIM_NO"), dt1.Columns("FILENAME_SEND")}
                        dt1.Merge(dtm, False, MissingSchemaAction.Ignore)
                        For Each dr As DataRow In dt1.Select("", "", DataViewRowState.Added)
                            dr.Delete()
                        Next
                        ClsBusiness.Lc_Business.AdapterUpdate(dt1)
                    End If

                    ' Lets the form repaint between the long database steps.
                    Application.DoEvents()

                    s = zipfile.GetInputStream(1)


                    '---------------------------------------------------
                    clsBusinessEntity.Lc_BusinessEntity.deleteSubfundByFile(FNameSend)
                    ' Subfund rows are cleared both by file name and by each reply TRAN_ID before
                    ' entry 1 is imported.
                    For Each dr As DataRow In dtm.Rows
                        clsBusinessEntity.Lc_BusinessEntity.deleteSubfundByTranid(dr("TRAN_ID"))
                    Next

                    clsBusinessEntity.Lc_BusinessEntity.importXmlSumSubfund(zipfile.GetInputStream(1))

                    '---------------------------------------------------

                    displayResult(FNameSend)
                    MessageBox.Show("นำเข้าผลการตรวจสอบข้อมูลแล้ว", "ผลการทำงาน")

                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "ข้อผิดพลาด")
        Finally
            ' Closes only the memory stream of the last file processed.
            ms.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Picks the grid columns by the first marker found in the file name, in the order ORF, CS_,
    ''' LGO_, _SS, then a default. Names holding APPEAL or AUDIT (case-insensitive) but not CD
    ''' (case-sensitive) load the appeal summary and colour its rows; all other names load
    ''' SelectRep. For example, APPEAL_CD_01 holds CD, so it loads SelectRep.
    ''' </summary>
    Private Sub displayR(ByVal filename_send As String)
        If filename_send.Contains("ORF") Then
            Helper.setRepColumnsOrf(DataGridView1, False)
        ElseIf filename_send.Contains("CS_") Then
            Helper.setRepColumnsCS(DataGridView1, "CS")
        ElseIf filename_send.Contains("LGO_") Then
            Helper.setRepColumnsCS(DataGridView1, "LG")
        ElseIf filename_send.Contains("_SS") Then
            Helper.setRepColumnsSSS(DataGridView1)
        Else
            Helper.setRepColumns2(DataGridView1)
        End If
        If (filename_send.ToUpper.Contains("APPEAL") Or filename_send.ToUpper.Contains("AUDIT")) And Not filename_send.Contains("CD") Then

            Dim dt As DataTable = ClsBusiness.Lc_Business.selectSummaryAppealUnionLog(filename_send)

            DataGridView1.DataSource = dt
            paintDgv(filename_send)
            DataGridView1.Visible = True
        Else
            Dim dt As DataTable = ClsBusiness.Lc_Business.SelectRep(filename_send)
            DataGridView1.DataSource = dt
            DataGridView1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Handles appeal packages: entry 0 replaces the stored claim rows and fills sum fund, then
    ''' each later entry whose name is a valid table name is inserted into the table of that name.
    ''' </summary>
    Private Sub importAppealLornetro(ByVal zipfile As ICSharpCode.SharpZipLib.Zip.ZipFile)
        Dim ms As New System.IO.MemoryStream
        Dim ds As New DataSet
        Dim dt, dtm As DataTable
        Dim s As IO.Stream
        Dim hcode_send As String, filename_send As String
        Dim entryname As String
        Try
            Dim dr1 As DataRow
            'if row ok then send lornetro edit data column status = '7'
            'log status = '7'
            Dim i As Integer
            s = zipfile.GetInputStream(0)
            ' Any first entry other than APPEAL_LORNETRO.xml stops here with a wrong-type message.
            If zipfile.EntryByIndex(0).Name <> "APPEAL_LORNETRO.xml" Then
                MessageBox.Show("ไฟล์ที่นำเข้าผิดประเภท")
                Return
            End If
            filename_send = ""


            ds.ReadXml(s)
            dtm = ds.Tables(0)


            If dtm.Columns.Contains("HCODE_SEND") AndAlso dtm.Rows(0).Item("HCODE_SEND").ToString() <> "" Then
                hcode_send = dtm.Rows(0).Item("HCODE_SEND").ToString()
            Else
                hcode_send = clsFunction.getCode(dtm.Rows(0).Item("HCODE").ToString)
            End If

            ' Uses the same unit-code check as the REP import; a mismatch shows a message and
            ' leaves this package unchanged.
            If ClsVariableShare.Win_HCODE.StartsWith(hcode_send) Then

                filename_send = dtm.Rows(0).Item("filename_send")
                Console.WriteLine(hcode_send & " " & filename_send)

            Else
                Console.WriteLine(hcode_send & " " & dtm.Rows(0).Item("filename_send"))
                MessageBox.Show("ไม่ใช่ข้อมูลของหน่วยบริการ " & ClsVariableShare.Win_HCODE)
                Exit Sub
            End If

            Console.WriteLine(hcode_send & " " & filename_send)

            txtSumReccord.Text = dtm.Rows.Count 'SumReccord
            txtResult.Text = dtm.Select("STATUS = '4'").Length
            txtNotResult.Text = dtm.Select("STATUS in ('3','Y')").Length

            ' Existing data for each claim, and the subfund rows for each TRAN_ID, are deleted
            ' first, so the inserts below do not meet old rows.
            For Each dr As DataRow In dtm.Rows
                ClsBusinessEntity.Lc_BusinessEntity.DeleteMData(dr.Item("eclaim_no").ToString)

                clsBusinessEntity.Lc_BusinessEntity.deleteSubfundByTranid(dr("TRAN_ID"))

            Next

            ' Merging into an empty table marks every reply row as Added, so AdapterUpdate inserts
            ' them all; reply rows that share all five key values collapse into one row.
            dt = ClsBusiness.Lc_Business.SelectEmptyTable("M_REGISTERDATA").Tables(0)
            dt.PrimaryKey = New DataColumn() {dt.Columns("ECLAIM_NO"), dt.Columns("HCODE"), dt.Columns("HN"), dt.Columns("PID"), dt.Columns("DATEADM")}
            dt.Merge(dtm, False, MissingSchemaAction.Ignore)
            i = ClsBusiness.Lc_Business.AdapterUpdate(dt)

            clsBusinessEntity.Lc_BusinessEntity.deleteSumfundByFile(filename_send)
            dt = ClsBusiness.Lc_Business.SelectEmptyTable("M_SUMFUND").Tables(0)
            ' The same reply rows also fill M_SUMFUND, and Merge ignores columns that table lacks.
            dt.Merge(dtm, False, MissingSchemaAction.Ignore)
            i = ClsBusiness.Lc_Business.AdapterUpdate(dt)

            ' Files named APPEAL_CD are updated through Update_Appeal_CD by parent_tran_id; for
            ' other files, parent_tran_id, status "7" and epac_id are passed to eAppeal.
            If filename_send.Contains("APPEAL_CD") Then

                For Each dr1 In dtm.Rows
                    ClsBusinessEntity.Lc_BusinessEntity.Update_Appeal_CD(dr1.Item("parent_tran_id").ToString)

                Next
            Else
                For Each dr1 In dtm.Rows
                    clsBusinessEntity.Lc_BusinessEntity.eAppeal(dr1.Item("parent_tran_id").ToString, "7", dr1.Item("epac_id").ToString)
                Next
            End If

            ' Entries from index 1 onward map to tables by name without extension, so
            ' M_SUBFUND.xml goes to M_SUBFUND. Names that fail IsTableName, and XML with no table,
            ' are skipped.
            For nc As Integer = 1 To zipfile.Count - 1
                entryname = IO.Path.GetFileNameWithoutExtension(zipfile.EntryByIndex(nc).Name)
                If Not IsTableName(entryname) Then
                    Continue For
                End If
                s = zipfile.GetInputStream(nc)
                dt = ClsBusiness.Lc_Business.SelectEmptyTable(entryname).Tables(0)

                ds = New DataSet
                ds.ReadXml(s)
                If ds.Tables.Count = 0 Then
                    Continue For
                End If
                dtm = ds.Tables(0)

                dt.Merge(dtm, False, MissingSchemaAction.Ignore)
                i = ClsBusiness.Lc_Business.AdapterUpdate(dt)
            Next

            displayResult(filename_send)

            Application.DoEvents()

            MessageBox.Show("นำเข้าข้อมูลอุทธรณ์โดยสปสช.แล้ว", "ผลการทำงาน")


        Catch ex As Exception
            MessageBox.Show(ex.ToString, "ข้อผิดพลาด")
        Finally
            ms.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same layout and data rules as displayR; both import paths call it with the file
    ''' name read from the reply.
    ''' </summary>
    Private Sub displayResult(ByVal filename_send As String)
        If filename_send.Contains("ORF") Then
            Helper.setRepColumnsOrf(DataGridView1, False)
        ElseIf filename_send.Contains("CS_") Then
            Helper.setRepColumnsCS(DataGridView1, "CS")
        ElseIf filename_send.Contains("LGO_") Then
            Helper.setRepColumnsCS(DataGridView1, "LG")
        ElseIf filename_send.Contains("_SS") Then
            Helper.setRepColumnsSSS(DataGridView1)
        Else
            Helper.setRepColumns2(DataGridView1)
        End If
        If (filename_send.ToUpper.Contains("APPEAL") Or filename_send.ToUpper.Contains("AUDIT")) And Not filename_send.Contains("CD") Then

            Dim dt As DataTable = ClsBusiness.Lc_Business.selectSummaryAppealUnionLog(filename_send)

            DataGridView1.DataSource = dt
            paintDgv(filename_send)
            DataGridView1.Visible = True
        Else
            Dim dt As DataTable = ClsBusiness.Lc_Business.SelectRep(filename_send)
            DataGridView1.DataSource = dt
            DataGridView1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' OP43 results always use the ORF column layout, and the rows of this file are coloured.
    ''' </summary>
    Private Sub displayop43(ByVal filename_send As String)
        Helper.setRepColumnsOrf(DataGridView1, False)

        Dim dt As DataTable = ClsBusiness.Lc_Business.SelectRepOP43(filename_send)
        DataGridView1.DataSource = dt
        paintDgv(filename_send)
        DataGridView1.Visible = True
    End Sub
    ''' <summary>
    ''' Rows whose FILENAME_SEND equals the given name are coloured pale green and all others gray,
    ''' so the imported file stands out in a summary that also holds other files.
    ''' </summary>
    Private Sub paintDgv(ByVal filename_send As String)
        For Each r As DataGridViewRow In DataGridView1.Rows
            If r.Cells("FILENAME_SEND").Value = filename_send Then
                r.DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                r.DefaultCellStyle.BackColor = Color.Gainsboro
            End If
        Next
    End Sub


    ''' <summary>
    ''' Accepts only non-empty names made of letters, digits and underscores, so M_REGISTER passes
    ''' while "a-b" and "" fail; entry names are used as table names, so any other name is skipped.
    ''' </summary>
    Private Shared Function IsTableName(ByVal name As String) As Boolean
        If String.IsNullOrEmpty(name) Then Return False
        For Each ch As Char In name
            If Not (Char.IsLetterOrDigit(ch) OrElse ch = "_"c) Then Return False
        Next
        Return True
    End Function

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

    End Sub

    ''' <summary>
    ''' Imports OP43 packages: the M_REGISTER entry supplies the claims and the unit check, old data
    ''' for those claims is deleted, and then each table entry in the archive is loaded into the
    ''' table of the same name.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ms As New System.IO.MemoryStream

        Dim ds As New DataSet
        Dim dtm As DataTable, dt1 As DataTable, dt As DataTable
        Try
            Dim txtFilename As String
            Dim zipfile As ICSharpCode.SharpZipLib.Zip.ZipFile
            Dim s As IO.Stream

            Dim file As IO.FileInfo
            '------------รับเข้าข้อมูล  ผลตรวจสอบข้อมูลผู้ป่วยใน-------------------------
            Dim entryname As String = ""
            Dim entryname2 As String = ""
            Dim i As Integer
            For Each lvi As ListViewItem In lv1.CheckedItems
                ds = New DataSet
                txtFilename = sbr1.Text & "\" & lvi.Text
                file = New System.IO.FileInfo(txtFilename)
                If lvi.Text.Length >= 21 Then
                    ' Parts of the file name are written to the console only when the name has at
                    ' least 21 characters, enough for both substrings.
                    Console.WriteLine(lvi.Text.Substring(17, 4))
                    Console.WriteLine(lvi.Text.Substring(11, 5))
                End If

                If (file.Exists = False) Then
                ElseIf Not file.Extension.EndsWith("ecd", StringComparison.InvariantCultureIgnoreCase) Then
                    Continue For
                Else

                    Dim stream As System.IO.FileStream
                    stream = file.OpenRead

                    ' A file whose name lacks OP43 is reported, its stream is closed and it is
                    ' skipped.
                    If Not lvi.Text.Contains("OP43") Then

                        MessageBox.Show("ไฟล์ที่นำเข้าไม่ใช่ข้อมูล OP43 แฟ้ม ")
                        stream.Close()
                        Continue For
                    End If
                    Dim fileLength As Long = stream.Length
                    Dim b As Byte() = New Byte(fileLength - 1) {}
                    stream.Read(b, 0, CInt(fileLength))
                    stream.Close()

                    Dim c As Byte() = clsFunction.Decrypt(b)
                    ms = New System.IO.MemoryStream
                    ms.Write(c, 0, c.Length)
                    zipfile = New ICSharpCode.SharpZipLib.Zip.ZipFile(ms)
                    Dim index As Integer

                    ' Finds the entry named M_REGISTER; if several match, the last one wins, and
                    ' if none match, index stays 0 and entry 0 is read.
                    For nc As Integer = 0 To zipfile.Count - 1
                        ds = New DataSet
                        dt1 = New DataTable
                        entryname = IO.Path.GetFileNameWithoutExtension(zipfile.EntryByIndex(nc).Name)


                        '------------------------------------------------------------
                        If entryname = "M_REGISTER" Then
                            index = nc
                        End If

                    Next
                    Console.WriteLine(index)

                    s = zipfile.GetInputStream(index) 'M_REGISTERDATA >tran68

                    Dim FNameSend As String = ""
                    Dim FNameSend2 As String = ""
                    ds.ReadXml(s)
                    dtm = ds.Tables(0)
                    Dim arr As New ArrayList
                    Dim HCODE_send As String
                    If dtm.Columns.Contains("HCODE_SEND") AndAlso dtm.Rows(0).Item("HCODE_SEND").ToString() <> "" Then
                        HCODE_send = dtm.Rows(0)("HCODE_SEND").ToString
                    Else
                        HCODE_send = clsFunction.getCode(dtm.Rows(0)("HCODE").ToString)
                    End If

                    ' Uses the same unit check; a mismatch stops the whole run.
                    If ClsVariableShare.Win_HCODE.StartsWith(HCODE_send) Then
                        FNameSend = dtm.Rows(0)("filename_send")
                        Console.WriteLine(FNameSend)
                    Else
                        Console.WriteLine(HCODE_send & " test hcode" & dtm.Rows(0)("filename_send"))
                        MessageBox.Show("ไม่ใช่ข้อมูลของหน่วยบริการ " & ClsVariableShare.Win_HCODE)
                        Exit Sub
                    End If

                    ' Claim data and subfund rows are deleted per claim, then the file's sum fund,
                    ' before anything is inserted.
                    For Each dr As DataRow In dtm.Rows
                        clsBusinessEntity.Lc_BusinessEntity.DeleteMData(dr.Item("eclaim_no").ToString)

                        clsBusinessEntity.Lc_BusinessEntity.deleteSubfundByTranid(dr("TRAN_ID"))

                    Next

                    clsBusinessEntity.Lc_BusinessEntity.deleteSumfundByFile(FNameSend)

                    txtSumReccord.Text = dtm.Rows.Count 'SumReccord


                    For nc As Integer = 0 To zipfile.Count - 1
                        ds = New DataSet
                        dt1 = New DataTable
                        entryname = IO.Path.GetFileNameWithoutExtension(zipfile.EntryByIndex(nc).Name)
                        If Not IsTableName(entryname) Then
                            Continue For
                        End If

                        'read mregister.xml to fix +cmi field
                        '------------ความเสี่ยงสูง -------------
                        '------------------------------------------------------------
                        If entryname = "M_REGISTER" Then
                            ' The M_REGISTER entry maps to the table M_REGISTERDATA: dtm is
                            ' inserted there through an empty-table merge, and sum fund is
                            ' imported from the same entry.
                            entryname = "M_REGISTERDATA"
                            dt = ClsBusiness.Lc_Business.SelectEmptyTable("M_REGISTERDATA").Tables(0)
                            dt.Merge(dtm, False, MissingSchemaAction.Ignore)

                            Dim n As Integer = ClsBusiness.Lc_Business.AdapterUpdate(dt)
                            clsBusinessEntity.Lc_BusinessEntity.importXmlSumfund(zipfile.GetInputStream(nc))

                        End If

                        Console.WriteLine(zipfile.GetEntry(entryname & ".x"))

                        ' The table is read under its database name, then the name is set back to
                        ' M_REGISTER so that the zip entry can be found.
                        dt1 = ClsBusiness.Lc_Business.SelectAll(entryname).Tables(0)
                        If entryname = "M_REGISTERDATA" Then
                            entryname = "M_REGISTER"
                        End If

                        ' The entry is looked up as the name plus .xml, so every table entry is
                        ' expected to carry that extension.
                        s = zipfile.GetInputStream(zipfile.GetEntry(entryname & ".xml")) 'M_REGISTERDATA >tran68

                        ' ReadXml matches element names by case: the file's are upper case, as the export writes them.
                        For Each col As DataColumn In dt1.Columns : col.ColumnName = col.ColumnName.ToUpper : Next
                        Using s1 = New System.IO.BufferedStream(s)
                            ' ReadXml loads the entry's rows into dt1 on top of the rows that
                            ' SelectAll returned, and AdapterUpdate then writes dt1's changes.
                            dt1.ReadXml(s1)
                            s1.Dispose()
                        End Using
                        s.Dispose()
                        Console.WriteLine(zipfile.GetEntry(entryname & ".xml"))
                        i = ClsBusiness.Lc_Business.AdapterUpdate(dt1)
                        '------------แฟ้ม MAIN---------------
                        'm_Register
                        '----------------------------------

                        dt1.Dispose()
                        ds.Dispose()

                    Next nc

                    ' The grid shows the OP43 results for the file name taken from M_REGISTER.
                    displayop43(FNameSend)
                    MessageBox.Show("นำเข้าผลการตรวจสอบข้อมูลแล้ว", "ผลการทำงาน")

                End If
            Next lvi
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "ข้อผิดพลาด")
        Finally
            ms.Close()
        End Try
    End Sub


End Class
