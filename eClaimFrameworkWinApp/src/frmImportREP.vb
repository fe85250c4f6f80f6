Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.BusinessEntity
Imports System.IO
Imports ExpTreeLib
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Browses folders through a shell tree and list, then imports the checked reply files into the
''' local database. Selecting a tree node fills lv1 with subfolders and files, preferring *.ecd
''' files, and a background STA thread then fills in their icons. A shared reset event stops the
''' next listing from starting until that thread has finished. Importing reads each checked file
''' from the folder shown in the status bar, decrypts it and opens it as a zip. Based on the entry
''' count and the first entry's name, it either updates existing registration rows and replaces
''' subfund totals, or passes the zip to the appeal import. Both paths end by showing the affected
''' rows through displayResult.
''' </summary>
Public Class frmImportREP
    Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SystemImageListManager.SetListViewImageList(Me.lv1, False, False)
        ' The list view gets system image lists for both values of the second flag, so the icon
        ' indexes that DoLoadLv sets later point at images it can draw.
        SystemImageListManager.SetListViewImageList(Me.lv1, True, False)
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub
    Private LastSelectedCSI As CShItem
    ''' <summary>
    ''' Starts signalled, so the first listing does not wait. Because it is Shared, one icon load in
    ''' any instance of this form holds back listings in every instance until that load ends.
    ''' </summary>
    Private Shared Event1 As New System.Threading.ManualResetEvent(True)
    ''' <summary>
    ''' Equals DateTime.MinValue; shell items that report this write time get a blank date cell
    ''' instead of a year-one date.
    ''' </summary>
    Private testTime As New DateTime(1, 1, 1, 0, 0, 0)

    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As CShItem) Handles ExpTree1.ExpTreeNodeSelected
        Dim htDirs As New ArrayList
        Dim htFiles As New ArrayList

        Try
            Me.LastSelectedCSI = CSI
            ' My Computer holds drives and special folders, so no files are requested for it.
            If CSI.DisplayName.Equals(CShItem.strMyComputer) Then
                htDirs = CSI.GetDirectories(True)
            Else
                htDirs = CSI.GetDirectories(True)
                Try
                    ' Only *.ecd files are listed; if the filtered call throws, every file in the
                    ' folder is listed instead.
                    htFiles = CSI.GetFiles("*.ecd")
                Catch ex As Exception
                    htFiles = CSI.GetFiles
                End Try
            End If
            ' Blocks until the previous DoLoadLv run calls Set, so lv1 is not cleared and refilled
            ' while that thread is still posting icon updates for the old items.
            Event1.WaitOne()
            Dim numItems As Integer = htDirs.Count + htFiles.Count
            If numItems > 0 Then
                htDirs.Sort()
                htFiles.Sort()
                Me.Text = pathName
                sbr1.Text = pathName
                ' The import later uses the status bar text as the folder path, so the Desktop
                ' display name is replaced with its real directory path.
                If sbr1.Text = "Desktop" Then sbr1.Text = CShItem.DesktopDirectoryPath

                Dim Items As New ArrayList(numItems)
                Items.AddRange(htDirs)
                Items.AddRange(htFiles)
                Me.lv1.BeginUpdate()
                Me.lv1.Items.Clear()
                Me.lv1.Refresh()

                For Each item As CShItem In Items
                    ' An item whose properties throw while being described is left out, and the
                    ' loop continues with the rest.
                    Try
                        Dim lvi As New ListViewItem(item.GetFileName)
                        With lvi
                            ' Only plain file-system files show a size; disks, folders and network
                            ' drives get an empty cell so the columns stay aligned.
                            If (Not item.IsDisk) And _
                                item.IsFileSystem And _
                                Not (item.IsFolder) And _
                                (Not item.IsNetworkDrive) Then
                                ' Example: 2048 bytes shows as 2 KB and 1536 rounds to 2 KB, while
                                ' 1024 or less shows the raw count, such as 500 Bytes.
                                If item.Length > 1024 Then
                                    .SubItems.Add(Format(item.Length / 1024, "#,### KB"))
                                Else
                                    .SubItems.Add(Format(item.Length, "##0 Bytes"))
                                End If
                            Else
                                .SubItems.Add("")
                            End If
                            .SubItems.Add(item.TypeName)
                            If item.IsDisk Then
                                .SubItems.Add("")
                            Else
                                If item.LastWriteTime = Me.testTime Then
                                    .SubItems.Add("")
                                Else
                                    .SubItems.Add(item.LastWriteTime)
                                End If
                            End If
                            ' The shell item is kept in Tag; double-click, drag and the icon
                            ' thread all read it back from there.
                            .Tag = item
                        End With

                        Me.lv1.Items.Add(lvi)

                    Catch ex As Exception
                    End Try
                Next
                Me.lv1.EndUpdate()

                ' Runs after EndUpdate so the list appears at once with blank icons, which fill in
                ' as the worker posts their indexes.
                LoadLV1Images()
            Else
                Me.lv1.Items.Clear()
                Me.sbr1.Text = pathName & " Has No Items"
            End If
        Catch ex As Exception
            Me.lv1.Items.Clear()
            MessageBox.Show(ex.Message, "ข้อผิดพลาด")
        End Try

    End Sub

    Private Sub lv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick
        Dim CSI As CShItem = DirectCast(Me.lv1.SelectedItems(0).Tag, CShItem)
        ' Only folders respond to a double-click, by expanding the matching tree node; a file does
        ' nothing.
        If CSI.IsFolder Then Me.ExpTree1.ExpandANode(CSI)
    End Sub

    Private Sub LoadLV1Images()
        Dim myThreadStart As New System.Threading.ThreadStart(AddressOf Me.DoLoadLv)
        Dim mythread As New System.Threading.Thread(myThreadStart)

        ' The worker calls into the shell to look up icons, so it is given a single-threaded
        ' apartment.
        mythread.SetApartmentState(System.Threading.ApartmentState.STA)
        ' Copies the items into a separate list so the worker walks its own snapshot rather than
        ' lv1.Items, which the UI thread may change.
        lvItems = New ArrayList(Me.lv1.Items)
        ' Reset before Start, so AfterNodeSelect waits from this point until the Finally block in
        ' DoLoadLv sets the event again.
        Event1.Reset()
        mythread.Start()

    End Sub

    Private lvItems As ArrayList
    ''' <summary>
    ''' Used to marshal each image index from the worker thread onto the UI thread.
    ''' </summary>
    Private Delegate Sub SetImageIndexDelegate(ByVal lvi As ListViewItem, ByVal imgIndex As Integer)

    Private Sub SetItemImage(ByVal lvi As ListViewItem, ByVal imgIndex As Integer)
        lvi.ImageIndex = imgIndex
    End Sub

    Private Sub DoLoadLv()
        ' An InvalidOperationException, for example from BeginInvoke when the form has no window
        ' handle, ends the loop quietly.
        Try
            For Each lvi As ListViewItem In lvItems
                With CType(lvi, ListViewItem)
                    Dim shci As CShItem = CType(.Tag, CShItem)
                    Dim imgIndex As Integer = SystemImageListManager.GetIconIndex(shci, False, False)
                    .Tag = shci
                    ' BeginInvoke queues SetItemImage on the UI thread without waiting, so the
                    ' loop moves on while the icons are applied in order.
                    Me.BeginInvoke(New SetImageIndexDelegate(AddressOf SetItemImage), lvi, imgIndex)
                End With
            Next
        Catch ex As InvalidOperationException
        Finally
            ' Runs even when the loop fails, so a waiting AfterNodeSelect is always released.
            Event1.Set()
        End Try
    End Sub

    Private Sub lv1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lv1.ItemDrag
        With lv1
            ' A drag with no selected items does nothing.
            If (.SelectedItems.Count > 0) Then
                Dim CSIList As New ArrayList
                Dim shellItemPaths(.SelectedItems.Count - 1) As String
                Dim itCount As Integer
                For Each it As ListViewItem In .SelectedItems
                    CSIList.Add(it.Tag)
                    shellItemPaths(itCount) = CType(it.Tag, CShItem).Path
                    itCount += 1
                Next
                ' The data object carries three formats so a drop target can take a shell ID list,
                ' plain file paths or the CShItem list itself.
                Dim dao As New DataObject
                Dim pidla As System.IO.MemoryStream = _
                     CProcDataObject.MakeShellIDArray(CSIList)
                With dao
                    ' The shell ID list format is added only when MakeShellIDArray returned a
                    ' stream.
                    If (Not pidla Is Nothing) Then _
                     .SetData("Shell IDList Array", True, pidla)

                    .SetData(DataFormats.FileDrop, True, shellItemPaths)

                    .SetData(CSIList)

                End With
                Dim dde As DragDropEffects
                ' A right-button drag also offers Link; a left drag offers only Copy and Move.
                If e.Button = MouseButtons.Right Then
                    dde = DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link
                Else
                    dde = DragDropEffects.Copy Or DragDropEffects.Move
                End If
                Dim de As DragDropEffects = _
                    .DoDragDrop(dao, dde)
            End If

        End With
    End Sub

    Private Sub frmImportREP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Points the data layer at the configured database type and path before any grid setup
            ' or import uses it.
            clsDataAccess.Lc_DataAcc.TypeDB = WinApp_DBType
            WinApp_StatusType = "StandAlone"

            clsDataAccess.G_DBPathName = WinApp_DBPath

            ' All three grids get the same column layout; an error here is swallowed and the form
            ' still opens.
            setRepColumns(Me.DataGridView1)
            setRepColumns(Me.dgvCompare1)
            setRepColumns(Me.dgvCompare2)

            Control.CheckForIllegalCrossThreadCalls = False

        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Every ReadXml in this form goes through this reader. It ignores DTDs and has no resolver, so
    ''' external entities and references in the imported XML are not fetched.
    ''' </summary>
    Private Shared Function CreateSafeXmlReader(ByVal input As Stream) As System.Xml.XmlReader
        Dim settings As New System.Xml.XmlReaderSettings()
        settings.DtdProcessing = System.Xml.DtdProcessing.Ignore
        settings.XmlResolver = Nothing
        Return System.Xml.XmlReader.Create(input, settings)
    End Function

    Private Sub btnImportREP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportREP.Click
        Dim mStream As New MemoryStream()

        Dim ds As New DataSet
        Try
            Dim tb, tb1 As DataTable
            Dim fileZip As ZipFile
            Dim myStream As System.IO.Stream
            For Each Str As ListViewItem In lv1.CheckedItems
                ' The path is built from the status bar text, which AfterNodeSelect keeps set to
                ' the folder shown in lv1.
                Dim objectFile As New FileInfo(Me.sbr1.Text & "\" & Str.Text)
                Dim fIn As FileStream = objectFile.OpenRead()
                Dim fSize As Long = fIn.Length
                Dim buffer((fSize) - 1) As Byte
                fIn.Read(buffer, 0, fSize)
                fIn.Close()

                ' The whole file is decrypted in memory, and the result must be a zip archive for
                ' the steps that follow.
                Dim decData() As Byte = clsFunction.Decrypt(buffer)

                mStream = New MemoryStream()

                mStream.Write(decData, 0, decData.Length)

                fileZip = New ZipFile(mStream)

                ' Entry 0 holds the register rows of a normal reply file.
                myStream = fileZip.GetInputStream(0)

                ' More than three entries marks an appeal package, recognised by the name of its
                ' first entry. It is imported separately, and the loop moves on to the next
                ' checked file.
                If fileZip.Count > 3 Then
                    If fileZip.EntryByIndex(0).Name = "APPEAL_LORNETRO.xml" Then
                        importAppealLornetro(fileZip)
                    Else
                        MessageBox.Show("ไฟล์ที่นำเข้าผิดประเภท กรุณานำไฟล์ตอบกลับ(REP)นำเข้าใหม่อีกครั้ง")
                    End If
                    Continue For
                Else
                    Dim tmp As String = ""

                    ds = New DataSet
                    ds.ReadXml(CreateSafeXmlReader(myStream))


                    tb = ds.Tables(0)


                    ' The first row's HCODE must be a prefix of the local Win_HCODE. For example,
                    ' a file with 123 passes against a local 12345, and every row is rewritten to
                    ' 12345. A mismatch stops the whole import, so later checked files are not
                    ' processed.
                    If ClsVariableShare.Win_HCODE.StartsWith(tb.Rows(0)("HCODE").ToString()) Then
                        For Each Row1 As DataRow In tb.Rows
                            Row1.Item("HCODE") = Win_HCODE
                            ' tmp ends as the last row's filename_send, which later picks the
                            ' subfund rows to delete and the rows to display.
                            tmp = CStr(Row1.Item("filename_send"))
                        Next
                    Else
                        MessageBox.Show("ไม่ใช่ข้อมูลของหน่วยบริการ " & Win_HCODE)
                        Exit Sub
                    End If

                    Me.txtSumReccord.Text = tb.Rows.Count
                    ' The text boxes show the counts for STATUS 4, for STATUS 3 or Y, and for
                    ' STATUS Z.
                    Me.txtResult.Text = tb.Select("STATUS = '4'").Length
                    Me.txtNotResult.Text = tb.Select("STATUS in ('3','Y')").Length
                    Me.txtDelayEpac.Text = tb.Select("STATUS = 'Z'").Length
                    ' Rows with STATUS Z, U or V have their EA log rolled back before the register
                    ' update.
                    For Each Row As DataRow In tb.Select("STATUS in ('Z','U','V')")
                        clsBusinessEntity.Lc_BusinessEntity.RollBackEA(Lc_Business.GetLogEA(Row("eclaim_no").ToString))
                    Next

                    Dim strSql As String = "m_registerdata where STATUS in ('1','3','4','W','P','X') "
                    tb = Lc_Business.SelectAll(strSql).Tables(0)
                    ' The primary key lets Merge match imported rows to existing records; without
                    ' it, every imported row would be appended instead of updating a record.
                    tb.PrimaryKey = New DataColumn() {tb.Columns("ECLAIM_NO"), tb.Columns("HCODE"), tb.Columns("HN"), tb.Columns("PID"), tb.Columns("DATEADM")}
                    ' Matched rows take the imported values and become Modified, unmatched
                    ' imported rows are added as new rows, and extra columns are ignored.
                    tb.Merge(ds.Tables(0), False, MissingSchemaAction.Ignore)

                    ' Deleting an Added row removes it outright. As a result, only records already
                    ' in the database with one of the listed statuses are updated, and nothing is
                    ' inserted.
                    For Each dtr As DataRow In tb.Select("", "", DataViewRowState.Added)
                        dtr.Delete()
                    Next

                    Dim tmpCount As Integer = Lc_Business.AdapterUpdate(tb)

                    'CASE Y

                    tb = Lc_Business.SelectAll("m_registerdata where status = 'Y'").Tables(0)
                    ' Status Y rows are matched on a shorter key that includes FILENAME_SEND, so
                    ' imported rows update only records sent in that same file.
                    tb.PrimaryKey = New DataColumn() {tb.Columns("ECLAIM_NO"), tb.Columns("HCODE"), tb.Columns("FILENAME_SEND")}
                    ' With no Y rows, the merge would only add rows that are then deleted again,
                    ' so this step is skipped.
                    If tb.Rows.Count > 0 Then
                        tb.Merge(ds.Tables(0), False, MissingSchemaAction.Ignore)
                        For Each dtr As DataRow In tb.Select("", "", DataViewRowState.Added)
                            dtr.Delete()
                        Next
                        Lc_Business.AdapterUpdate(tb)

                    End If


                    ' Lets the form repaint between the register step and the subfund step.
                    Application.DoEvents()

                    ' Entry 1 holds the subfund totals.
                    myStream = fileZip.GetInputStream(1)


                    ''===== FOR DELete ====
                    clsBusinessEntity.Lc_BusinessEntity.deleteSubfundByFile(tmp)
                    ' Earlier subfund rows for this file are deleted first. The imported rows are
                    ' then merged into an empty table with the M_SUM_SUBFUND schema, so every one
                    ' of them is inserted.
                    tb1 = Lc_Business.SelectEmptyTable("M_SUM_SUBFUND").Tables(0)
                    ds = New DataSet
                    ds.ReadXml(CreateSafeXmlReader(myStream))
                    tb = ds.Tables(0)
                    tb1.Merge(tb, False, MissingSchemaAction.Ignore)
                    tmpCount = Lc_Business.AdapterUpdate(tb1)


                    displayResult(tmp)

                    MessageBox.Show("นำเข้าผลการตรวจสอบข้อมูลแล้ว", "ผลการทำงาน")
                End If

            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "ข้อผิดพลาด")
        Finally
            mStream.Close()
        End Try
    End Sub

    Private Sub importAppealLornetro(ByVal zipfile As ZipFile)
        Dim mStream As New MemoryStream
        Dim ds As New DataSet
        Dim tb, tb1 As DataTable
        Dim entryName As String
        Dim myStream As System.IO.Stream
        Try
            myStream = zipfile.GetInputStream(0)


            'Case Appeal_Lornetro
            If zipfile.EntryByIndex(0).Name = "APPEAL_LORNETRO.xml" Then

                Dim filename_send As String = ""
                ds.ReadXml(CreateSafeXmlReader(myStream))
                tb = ds.Tables(0)

                ' Uses the same prefix check as the normal import. Exiting here skips only the
                ' rest of this package, and btnImportREP moves on to its next checked file.
                If ClsVariableShare.Win_HCODE.StartsWith(tb.Rows(0)("HCODE").ToString()) Then
                    For Each Row1 As DataRow In tb.Rows
                        Row1.Item("HCODE") = Win_HCODE
                        filename_send = CStr(Row1.Item("filename_send"))
                    Next
                Else
                    MessageBox.Show("ไม่ใช่ข้อมูลของหน่วยบริการ " & Win_HCODE)
                    Exit Sub
                End If

                Me.txtSumReccord.Text = tb.Rows.Count
                For Each Row1 As DataRow In tb.Rows
                    ' Each claim number in the package is passed to DeleteMData before its rows
                    ' are inserted below.
                    clsBusinessEntity.Lc_BusinessEntity.DeleteMData(Row1.Item("eclaim_no").ToString)
                Next
                ' Merging into an empty schema table adds every imported row as new, so
                ' AdapterUpdate inserts all of them.
                tb = Lc_Business.SelectEmptyTable("M_REGISTERDATA").Tables(0)
                tb.PrimaryKey = New DataColumn() {tb.Columns("ECLAIM_NO"), tb.Columns("HCODE"), tb.Columns("HN"), tb.Columns("PID"), tb.Columns("DATEADM")}

                tb.Merge(ds.Tables(0), False, MissingSchemaAction.Ignore)

                Dim tmp1 As Integer = Lc_Business.AdapterUpdate(tb)


                ' Each remaining entry names its target table; for example, M_SUM_SUBFUND.xml
                ' loads into M_SUM_SUBFUND.
                For f As Integer = 1 To CInt(zipfile.Count - 1)

                    entryName = Path.GetFileNameWithoutExtension(zipfile.EntryByIndex(f).Name)

                    myStream = zipfile.GetInputStream(f)
                    tb1 = Lc_Business.SelectEmptyTable(entryName).Tables(0)

                    ds = New DataSet
                    ds.ReadXml(CreateSafeXmlReader(myStream))
                    ' An entry whose XML produces no table is skipped.
                    If ds.Tables.Count = 0 Then Continue For
                    tb = ds.Tables(0)

                    ' Subfund rows keep their own HCODE; rows for every other table are rewritten
                    ' to the local Win_HCODE.
                    If Not entryName = "M_SUM_SUBFUND" Then

                        For Each Row1 As DataRow In tb.Rows
                            Row1.Item("HCODE") = Win_HCODE

                        Next
                    End If


                    tb1.Merge(tb, False, MissingSchemaAction.Ignore)
                    tmp1 = Lc_Business.AdapterUpdate(tb1)

                Next


                displayResult(filename_send)
                Application.DoEvents()
                MessageBox.Show("นำเข้าข้อมูลอุทธรณ์โดยสปสช.แล้ว", "ผลการทำงาน")
                ' Returns after the success message, and the Finally block still closes the
                ' stream.
                Exit Sub
            Else
                MessageBox.Show("ไฟล์ที่นำเข้าผิดประเภท")
            End If


        Catch ex As Exception
            MessageBox.Show(ex.ToString, "ข้อผิดพลาด")
        Finally
            mStream.Close()

        End Try
    End Sub

    Private Sub displayResult(ByVal filename_send As String)
        ' The match is case-sensitive on the two spellings shown, so a lowercase appeal name falls
        ' to SelectRep. Appeal files show the union log with this file's rows highlighted.
        If filename_send.Contains("Appeal") Or filename_send.Contains("APPEAL") Then
            Dim tb2 As DataTable
            tb2 = Lc_Business.selectAppealUnionLog(filename_send)

            Me.DataGridView1.DataSource = tb2
            paintDgv(filename_send)
            Me.pnlDgvCompare.Visible = False
            Me.DataGridView1.Visible = True
        Else
            Dim tb As DataTable
            tb = Lc_Business.SelectRep(filename_send)
            Me.DataGridView1.DataSource = tb

            Me.pnlDgvCompare.Visible = False
            Me.DataGridView1.Visible = True
        End If

    End Sub

    Private Sub paintDgv(ByVal filename_send As String)

        For Each row1 As DataGridViewRow In DataGridView1.Rows
            ' Needs a FILENAME_SEND column in the bound table. Rows from this file turn pale green
            ' and all other rows turn gray.
            If row1.Cells("FILENAME_SEND").Value = filename_send Then
                row1.DefaultCellStyle.BackColor = Color.PaleGreen
            Else
                row1.DefaultCellStyle.BackColor = Color.Gainsboro
            End If
        Next

    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

    End Sub

End Class
