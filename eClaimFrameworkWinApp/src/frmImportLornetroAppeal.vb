Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports System.IO
Imports _eClaim.Framework.BusinessEntity
Imports ICSharpCode.SharpZipLib.Zip
Imports ExpTreeLib

Public Class frmImportLornetroAppeal

    ''' <summary>
    ''' Hands lv1 to SystemImageListManager twice, with the second argument False and then True, so
    ''' the list view draws shell icons.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        SystemImageListManager.SetListViewImageList(lv1, False, False)
        SystemImageListManager.SetListViewImageList(lv1, True, False)

        ' Add any initialization after the InitializeComponent() call.
        Control.CheckForIllegalCrossThreadCalls = False

    End Sub
    ''' <summary>
    ''' Holds the shell item of the most recent tree selection. Only AfterNodeSelect sets it.
    ''' </summary>
    Private LastSelectedCSI As CShItem
    ''' <summary>
    ''' A sentinel for the earliest DateTime (1 January of year 1). An item whose LastWriteTime
    ''' equals it gets a blank date column.
    ''' </summary>
    Private testTime As DateTime = New DateTime(1, 1, 1, 0, 0, 0)
    ''' <summary>
    ''' Handles a folder being chosen in ExpTree1: it gathers the child folders and the child files,
    ''' sorts each group, and lists folders first and then files in lv1. Each row has five columns:
    ''' name, attribute letters, size, type and last write time. It then starts a background load of
    ''' the icons. Any error is swallowed, so the list may be left as it was.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As CShItem) Handles ExpTree1.ExpTreeNodeSelected
        ' Set CShItem for Add to History Function
        Dim arDirectories As New ArrayList
        Dim arFiles As New ArrayList
        Try
            LastSelectedCSI = CSI
            ' we have to ask the CShItem for its children
            ' Limit GetDirectories Call for GetAttr Error on CDRom
            If CSI.DisplayName.Equals(CShItem.strMyComputer) Then
                arDirectories = CSI.GetDirectories(True)
            Else
                arDirectories = CSI.GetDirectories(True)
                Try
                    ' Only .ecd files are listed when the filter works. If the filtered call
                    ' throws, every file in the folder is listed instead.
                    arFiles = CSI.GetFiles("*.ecd")  'Files Filter 
                Catch ex As Exception
                    arFiles = CSI.GetFiles
                End Try
            End If
            ' Blocks until the previous DoLoadLv thread has signalled. This stops the list from
            ' being cleared while that thread is still assigning icons. The event starts
            ' signalled, so the first selection passes straight through.
            ListView_Select_States.WaitOne()    ' Do we have access to the ListView
            Dim Count As Integer = arDirectories.Count + arFiles.Count
            If Count > 0 Then
                arDirectories.Sort()
                arFiles.Sort()
                Me.Text = pathName
                '  add another useful information on the statusbar
                sbr1.Text = pathName
                ' The status bar text doubles as the import folder path in btnImportREP_Click. So
                ' the Desktop display name is replaced with the real directory path.
                If sbr1.Text = "Desktop" Then sbr1.Text = CShItem.DesktopDirectoryPath
                Dim arData As New ArrayList(Count)

                '  concatenate the two ArrayLists
                arData.AddRange(arDirectories)
                arData.AddRange(arFiles)

                '  now fill the listview with the child items
                lv1.BeginUpdate()
                lv1.Items.Clear()
                lv1.Refresh()

                ' The CSI parameter is reused as the loop variable. The selected node must already
                ' be saved in LastSelectedCSI before this point.
                For Each CSI In arData
                    ' A child that throws while its row is built is skipped silently, and the
                    ' remaining children are still listed.
                    Try
                        Dim lvi As New ListViewItem(CSI.GetFileName)
                        With lvi
                            ' process attributes
                            If Not CSI.IsDisk And CSI.IsFileSystem And Not CSI.IsLink Then
                                ' Attribute letters are written in the fixed order S, H, R, A. For
                                ' example, a hidden read-only file shows "HR".
                                Dim attr As System.IO.FileAttributes = GetAttr(CSI.Path)
                                Dim sbAttr As New System.Text.StringBuilder
                                If (attr And FileAttributes.System) = FileAttributes.System Then sbAttr.Append("S")
                                If (attr And FileAttributes.Hidden) = FileAttributes.Hidden Then sbAttr.Append("H")
                                If (attr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then sbAttr.Append("R")
                                If (attr And FileAttributes.Archive) = FileAttributes.Archive Then sbAttr.Append("A")
                                .SubItems.Add(sbAttr.ToString)
                            Else
                                .SubItems.Add("")
                            End If

                            ' process file length 
                            If Not CSI.IsDisk And CSI.IsFileSystem And Not CSI.IsFolder And Not CSI.IsNetworkDrive Then
                                ' The test is strictly greater than 1024. A file of exactly 1024
                                ' bytes shows "1024 Bytes", while 3072 bytes shows "3 KB".
                                If CSI.Length > 1024 Then
                                    .SubItems.Add(Format((CSI.Length / 1024.0), "#,### KB"))
                                Else
                                    .SubItems.Add(Format(CSI.Length, "##0 Bytes"))
                                End If
                            Else
                                .SubItems.Add("")
                            End If
                            ' add type
                            .SubItems.Add(CSI.TypeName)

                            ' process last LastWriteTime
                            If CSI.IsDisk Then
                                .SubItems.Add("")
                            ElseIf CSI.LastWriteTime = testTime Then
                                .SubItems.Add("")
                            Else
                                .SubItems.Add(CSI.LastWriteTime)
                            End If

                            ' The Tag carries the CShItem. DoLoadLv reads it to find the icon, and
                            ' lv1_ItemDrag reads it to get the path.
                            .Tag = CSI
                        End With
                        lv1.Items.Add(lvi)

                    Catch ex As Exception
                    End Try
                Next
                lv1.EndUpdate()

                ' Called only after EndUpdate, so the snapshot taken in LoadLV1Images holds every
                ' row just added.
                LoadLV1Images()
            Else
                lv1.Items.Clear()
                sbr1.Text = pathName & " Has No Items"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts one worker thread per call to fill in icons. The items are copied into an array
    ''' first, so the worker reads a fixed snapshot rather than the live Items collection. The event
    ''' is reset before the thread starts, so the next AfterNodeSelect waits until DoLoadLv sets it
    ''' again.
    ''' </summary>
    Private Sub LoadLV1Images()
        'Do an Async load with another thread
        Dim ths As New Threading.ThreadStart(AddressOf DoLoadLv)
        Dim thrLV As New Threading.Thread(ths)
        thrLV.SetApartmentState(Threading.ApartmentState.STA)   ' Needed for Shell Calls
        ListView_Select_States.Reset()  ' Signal the other thread we are working
        Dim items(lv1.Items.Count - 1) As ListViewItem
        lv1.Items.CopyTo(items, 0)
        lvItemsToLoad = items
        thrLV.Start()
    End Sub

    ''' <summary>
    ''' Shared, so every instance of this form uses one gate between list filling and icon loading.
    ''' It is created signalled.
    ''' </summary>
    Private Shared ListView_Select_States As New System.Threading.ManualResetEvent(True)

    ''' <summary>
    ''' Written on the UI thread in LoadLV1Images just before the worker starts, and read only by
    ''' DoLoadLv.
    ''' </summary>
    Private lvItemsToLoad As ListViewItem()

    ''' <summary>
    ''' Lets the worker thread post an ImageIndex change to the UI thread through BeginInvoke.
    ''' </summary>
    Private Delegate Sub SetImageIndexDelegate(ByVal lvi As ListViewItem, ByVal idx As Integer)

    Private Sub SetItemImageIndex(ByVal lvi As ListViewItem, ByVal idx As Integer)
        lvi.ImageIndex = idx
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. For each snapshot item it looks up the shell icon index off the
    ''' UI thread, then queues the assignment on lv1's thread. If BeginInvoke throws
    ''' InvalidOperationException, the loop stops early. The event is set on both paths, which
    ''' releases any AfterNodeSelect waiting at WaitOne.
    ''' </summary>
    Private Sub DoLoadLv()
        ' Retrieve the Images      
        ' There is a nasty bug here too, whereby
        ' you keep clicking on different items
        ' the threads do not get aborted before
        ' they iterate through the new list.

        For Each LVI As ListViewItem In lvItemsToLoad
            Dim CSI As CShItem = LVI.Tag
            Dim idx As Integer = SystemImageListManager.GetIconIndex(CSI, False, False)
            LVI.Tag = CSI
            Try
                lv1.BeginInvoke(New SetImageIndexDelegate(AddressOf SetItemImageIndex), LVI, idx)
            Catch ex As InvalidOperationException
                Exit For
            End Try
        Next
        'Tell other thread we are finished
        ListView_Select_States.Set()

    End Sub

    ''' <summary>
    ''' Starts a drag of the selected rows. Three formats go on one DataObject: a shell ID list
    ''' array, a FileDrop array of full paths, and the ArrayList of CShItems. Dragging with the
    ''' right button also allows Link.
    ''' </summary>
    Private Sub lv1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lv1.ItemDrag
        '  retrieve the ListView control
        Dim lv As ListView = lv1

        '  ensure there is something to drag...
        If lv.SelectedItems.Count = 0 Then Exit Sub

        '  collect the CShItems
        Dim CSIa As New ArrayList
        '  need also filenames as strings here
        Dim fna(lv.SelectedItems.Count - 1) As String
        ' Starts at zero and stays aligned with fna, one slot per selected item, because both are
        ' filled in the same loop.
        Dim i As Integer
        For Each lvi As ListViewItem In lv.SelectedItems
            CSIa.Add(lvi.Tag)
            fna(i) = CType(lvi.Tag, CShItem).Path
            i += 1
        Next

        '  create the dataobject
        Dim dob As New DataObject

        '  get the pidl-array   
        Dim shellidlist As MemoryStream = CProcDataObject.MakeShellIDArray(CSIa)

        '  attach the pidl-arry to the dataobject
        If Not shellidlist Is Nothing Then
            ' Attached only when MakeShellIDArray returns a stream; FileDrop and the item list are
            ' attached either way.
            dob.SetData("Shell IDList Array", True, shellidlist)
        End If

        '  attach the FileDrop-array to the dataobject
        dob.SetData("FileDrop", True, fna)

        '  attach the CShItem ArrayList to the data object
        dob.SetData(CSIa)

        '  start the DragDrop...
        Dim de As DragDropEffects
        If e.Button = MouseButtons.Right Then
            de = DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link
        Else
            de = DragDropEffects.Copy Or DragDropEffects.Move
        End If
        Dim Effect As DragDropEffects = lv.DoDragDrop(dob, de)
    End Sub

    ''' <summary>
    ''' Points the data access layer at the database type and path from ClsVariableShare and marks
    ''' the status type "StandAlone". This runs before any import can use the database.
    ''' </summary>
    Private Sub frmImportREP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath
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
    ''' Imports each checked file in order. The file is read whole, decrypted with
    ''' clsFunction.Decrypt and opened as a zip. Its first entry must be APPEAL_LORNETRO.xml, which
    ''' feeds M_REGISTERDATA. Every later entry feeds the table named after the entry. A wrong file
    ''' type, a wrong HCODE or any exception ends the whole loop, so checked files after it are not
    ''' imported.
    ''' </summary>
    Private Sub btnImportREP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportREP.Click
        Dim MS As MemoryStream = New MemoryStream
        Dim dsMy As DataSet = New DataSet
        Dim list As ZipFile = Nothing
        Try

            Dim dtMData As DataTable
            Dim dtTmp As DataTable

            For Each lvi As ListViewItem In lv1.CheckedItems
                ' Relies on sbr1.Text still holding the folder path set in AfterNodeSelect.
                Dim fileName As String = sbr1.Text & "\" & lvi.Text
                Dim file = New FileInfo(fileName)
                Dim InStream As System.IO.FileStream = file.OpenRead()
                Dim byteCount As Int64 = InStream.Length
                Dim byteBuff As Byte()
                Dim byteData As Byte()
                ReDim byteData(byteCount - 1)
                InStream.Read(byteData, 0, byteCount)
                InStream.Close()
                byteBuff = clsFunction.Decrypt(byteData)
                MS = New MemoryStream
                MS.Write(byteBuff, 0, byteBuff.Length)

                ' Closes the zip from the previous checked file before the next one replaces it.
                ' The Finally block closes the last one.
                If list IsNot Nothing Then list.Close()
                list = New ZipFile(MS)
                Dim stream = list.GetInputStream(0)
                ' The first entry decides the file type. A mismatch shows a message and stops all
                ' remaining files.
                If list.EntryByIndex(0).Name <> "APPEAL_LORNETRO.xml" Then
                    MessageBox.Show("ไฟล์ที่นำเข้าผิดประเภท")
                    stream.Close()
                    Exit Sub


                End If
                Dim dataString As String = ""
                dsMy = New DataSet
                dsMy.ReadXml(stream)
                stream.Close()
                dtTmp = dsMy.Tables(0)

                ' HCODE is checked on the first row only, as a prefix of Win_HCODE. For example, a
                ' file value of "123" passes when Win_HCODE is "12345". A table with no rows
                ' throws here, and the error is reported by the Catch.
                If ClsVariableShare.Win_HCODE.StartsWith(dtTmp.Rows(0).Item("HCODE").ToString) Then
                    For Each row As DataRow In dtTmp.Rows
                        row("HCODE") = ClsVariableShare.Win_HCODE
                        dataString = row.Item("filename_send")
                    Next
                Else
                    MessageBox.Show("ไม่ใช่ข้อมูลของหน่วยบริการ " & ClsVariableShare.Win_HCODE)
                    Exit Sub
                End If

                ' Shows only the row count of the main registration table, not of the later
                ' tables.
                txtSumReccord.Text = dtTmp.Rows.Count

                For Each row As DataRow In dtTmp.Rows
                    ' Existing data for each incoming eclaim_no is deleted first, so importing the
                    ' same file again replaces those records rather than adding them twice.
                    clsBusinessEntity.Lc_BusinessEntity.DeleteMData(row("eclaim_no").ToString)
                Next

                dtMData = ClsBusiness.Lc_Business.SelectEmptyTable("M_REGISTERDATA").Tables(0)
                ' The five-column key makes Merge match incoming rows with the same ECLAIM_NO,
                ' HCODE, HN, PID and DATEADM instead of adding each one separately.
                dtMData.PrimaryKey = New DataColumn() {dtMData.Columns("ECLAIM_NO"), dtMData.Columns("HCODE"), dtMData.Columns("HN"), dtMData.Columns("PID"), dtMData.Columns("DATEADM")}


                ' MissingSchemaAction.Ignore drops any XML column that the empty database table
                ' lacks, so extra columns in the file do not break the update.
                dtMData.Merge(dtTmp, False, MissingSchemaAction.Ignore)
                Dim updateCount = ClsBusiness.Lc_Business.AdapterUpdate(dtMData)
                ' Entries from index 1 onward each name their target table. For example,
                ' "M_SUM_SUBFUND.xml" loads into M_SUM_SUBFUND, and an entry whose XML yields no
                ' table is skipped.
                For At As Int32 = 1 To list.Count - 1

                    Dim TableName = Path.GetFileNameWithoutExtension(list.EntryByIndex(At).Name)
                    stream = list.GetInputStream(At)

                    dtMData = ClsBusiness.Lc_Business.SelectEmptyTable(TableName).Tables(0)

                    dsMy = New DataSet
                    dsMy.ReadXml(stream)
                    stream.Close()
                    If dsMy.Tables.Count = 0 Then Continue For

                    dtTmp = dsMy.Tables(0)

                    ' M_SUM_SUBFUND rows keep the HCODE from the file, while every other table is
                    ' stamped with the local Win_HCODE.
                    If TableName <> "M_SUM_SUBFUND" Then
                        For Each row As DataRow In dtTmp.Rows
                            row("HCODE") = ClsVariableShare.Win_HCODE
                        Next
                    End If

                    dtMData.Merge(dtTmp, False, MissingSchemaAction.Ignore)
                    updateCount = ClsBusiness.Lc_Business.AdapterUpdate(dtMData)

                Next

                ' Lets the form repaint before the modal success message for this file appears.
                Application.DoEvents()

                MessageBox.Show("นำเข้าข้อมูลอุทธรณ์โดยสปสช.แล้ว", "ผลการทำงาน")
            Next

        Catch ex As Exception
            ' Shows the full exception text. No rollback happens here, so tables already updated
            ' for the current file stay updated.
            MessageBox.Show(ex.ToString, "ข้อผิดพลาด")
        Finally
            If list IsNot Nothing Then list.Close()
            MS.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Formats the STATUS column only; row index -1 (the header) is excluded. A value of "4" is
    ''' replaced with one label and the row is coloured green. Any other non-null value gets a
    ''' second label and a red row, while a null value is left unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' set color DataGridView1.
        If e.RowIndex >= 0 And e.ColumnIndex = DataGridView1.Columns.Item("STATUS").Index Then

            If (e.Value IsNot Nothing) Then
                If e.Value = "4" Then
                    e.Value = "ผ่าน"
                    DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.PaleGreen
                Else
                    e.Value = "ไม่ผ่าน"
                    DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.Tomato
                End If
            End If
        End If
    End Sub

End Class
