' Lets the user browse folders in a shell tree and list view, then imports four pipe-delimited
' text files from the folder shown in the status bar into database tables. These are the files
' whose names start with PER, SER, DIA and PRO. Selecting a tree node fills lv1 with the folder's
' entries and starts a background thread that fetches icon indices and hands them back with
' BeginInvoke; Event1 makes the next fill wait until that thread has finished. The import button
' checks that all four prefixes are present, then Import wraps ImportText, which upserts each file
' into a keyed DataTable and saves it in the order person, service, diagnosis, procedure.
' ImportText depends on chkFileList and fileListUC having been filled by the button handler first.
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.Components
Imports System.IO
Imports System.ComponentModel
Imports System.Threading
Imports System.Data.OleDb
Imports ExpTreeLib

Public Class frmImport18FileNew

    ''' <summary>
    ''' Date(1,1,1) is the smallest Date; AfterNodeSelect treats a LastWriteTime equal to it as
    ''' having no date and leaves the column blank.
    ''' </summary>
    Private testTime As New Date(1, 1, 1, 0, 0, 0)
    Private LastSelectedCSI As CShItem
    ''' <summary>
    ''' Starts signaled so the first listing does not block; it is reset before the icon thread
    ''' starts and set when that thread ends. Being Shared, it is one event for every instance of
    ''' the form.
    ''' </summary>
    Private Shared Event1 As New System.Threading.ManualResetEvent(True)
    Private CNtxt As OleDbConnection
    Private DAtxt As OleDbDataAdapter
    'แฟ้มทั่วไป
    Private DTtxt1 As DataTable
    Private DTtxt2 As DataTable
    Private DTtxt3 As DataTable
    Private DTtxt4 As DataTable
    Private DTmdb As DataTable
    Private DRtxt() As DataRow
    Private tableList As String() = {"PER", "SER", "DIA", "PRO"}
    Private Paths As String = Application.StartupPath & "\Datas\eclaim2008.mdb" ' Path ฐานข้อมูล Access
    Private accessConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Paths & "" ' Access Connection เพื่อ Connect
    ''' <summary>
    ''' New String(17) makes 18 empty slots, but btnImport18_Click replaces the array with the
    ''' folder's actual .txt paths, whose positions line up with fileListUC.
    ''' </summary>
    Private chkFileList As String() = New String(17) {} ' อ่านไฟล์ที่เลือก Import 18 แฟ้ม
    ''' <summary>
    ''' Parallel to chkFileList: the uppercased first three letters of each file name, so
    ''' Array.IndexOf on a prefix gives the index of the matching full path.
    ''' </summary>
    Private fileListUC As String()
    Private fileList As String()
    Private haveIPD As String = CType(False, String) ' ตัวแปรตรวจสอบว่ามี IPD หรือไม่
    Private haveOPD As String = CType(False, String) ' ตัวแปรตรวจสอบว่ามี OPD หรือไม่
    Private resultOPD As Integer = 0 'ตัวแปรใช้เก็บ จำนวน OPD
    Private fileName, fileText1, fileText2, fileText3, fileText4 As String
    ''' <summary>
    ''' Snapshot of lv1's items handed to the icon thread, so that thread never walks lv1.Items
    ''' while the UI thread may change it.
    ''' </summary>
    Private lvLoadItems As ListViewItem()
    Private Delegate Sub SetLvImageDelegate(ByVal lvi As ListViewItem, ByVal idx As Integer)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Binds lv1 to the shell's system image lists, so the indices DoLoadLv gets from
        ' GetIconIndex point into the lists lv1 displays.
        SystemImageListManager.SetListViewImageList(lv1, False, False)
        SystemImageListManager.SetListViewImageList(lv1, True, False)
        ' DoLoadLv hands its lv1 item writes back to the UI thread; this check is left off here.
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmImport18Filenew_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Try

            ' Copies the database type and path from the shared settings into the data access
            ' globals; any exception is swallowed so the form still opens.
            Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            G_DBPathName = ClsVariableShare.WinApp_DBPath
            Control.CheckForIllegalCrossThreadCalls = False

        Catch ex As Exception

        End Try

    End Sub

    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As CShItem) Handles ExpTree1.ExpTreeNodeSelected

        Dim Dirs As New ArrayList()
        Dim Fils As New ArrayList()

        LastSelectedCSI = CSI

        ' For the My Computer node only directories (the drives) are listed; every other node also
        ' lists its files.
        If CSI.DisplayName.Equals(CShItem.strMyComputer) Then
            Dirs = CSI.GetDirectories(True)
        Else
            Dirs = CSI.GetDirectories(True)
            Fils = CSI.GetFiles
        End If

        ' Blocks until the previous icon thread has set Event1, so it cannot still be writing
        ' ImageIndex onto items that are about to be cleared.
        Event1.WaitOne()

        Dim Count As Integer = Dirs.Count + Fils.Count
        If Count > 0 Then
            Dirs.Sort()
            Fils.Sort()
            Me.Text = pathName
            sbr1.Text = pathName
            ' Folders come first, then files, each group sorted on its own.
            Dim SubAr As New ArrayList(Count)
            SubAr.AddRange(Dirs)
            SubAr.AddRange(Fils)

            lv1.BeginUpdate()
            lv1.Items.Clear()
            lv1.Refresh()

            For Each csiSub As CShItem In SubAr

                ' An entry that throws while its columns are being read is left out, and the rest
                ' of the folder is still listed.
                Try
                    Dim lvi As New ListViewItem(csiSub.GetFileName())
                    With lvi
                        'Set the item attributes
                        If Not (csiSub.IsDisk) And csiSub.IsFileSystem And Not (csiSub.IsLink) Then
                            ' Example: a file that is read-only and archived gets "RA", because
                            ' the letters are appended in the order S, H, R, A.
                            Dim Attr As FileAttributes = GetAttr(csiSub.Path)
                            Dim AttrString As New Text.StringBuilder()
                            If (Attr And FileAttributes.System) = FileAttributes.System Then AttrString.Append("S")
                            If (Attr And FileAttributes.Hidden) = FileAttributes.Hidden Then AttrString.Append("H")
                            If (Attr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then AttrString.Append("R")
                            If (Attr And FileAttributes.Archive) = FileAttributes.Archive Then AttrString.Append("A")
                            .SubItems.Add(AttrString.ToString)
                        Else
                            .SubItems.Add("")
                        End If
                        'Set the file size
                        If Not (csiSub.IsDisk) And csiSub.IsFileSystem And Not (csiSub.IsFolder) Then
                            ' Example: 2048 bytes gives 2048/1024 = 2, shown as "2 KB"; a 500-byte
                            ' file stays at or below 1024 and is shown as "500 Bytes".
                            If csiSub.Length > 1024 Then
                                .SubItems.Add(Format(csiSub.Length / 1024, "#,### KB"))
                            Else
                                .SubItems.Add(Format(csiSub.Length, "##0 Bytes"))
                            End If
                        Else
                            .SubItems.Add("")
                        End If
                        'Set the item type
                        .SubItems.Add(csiSub.TypeName)
                        'Set the modified date
                        If csiSub.IsDisk Then
                            .SubItems.Add("")
                        Else
                            If csiSub.LastWriteTime = testTime Then
                                .SubItems.Add("")
                            Else
                                .SubItems.Add(csiSub.LastWriteTime)
                            End If
                        End If
                        'Set the Ctrl_ExpTree shell item
                        .Tag = csiSub
                    End With
                    lv1.Items.Add(lvi)
                Catch
                End Try
            Next
            lv1.EndUpdate()
            ' Runs after EndUpdate, so the snapshot taken in LoadLV1Images holds the complete
            ' list.
            LoadLV1Images()
        Else
            lv1.Items.Clear()
            ' An empty folder puts this suffix into sbr1.Text, which btnImport18_Click then reads
            ' as the folder path.
            sbr1.Text = pathName & " Has No Items"
        End If
    End Sub

    ''' <summary>
    ''' If no entries were added, the array is sized Count - 1 = -1, which yields an empty array,
    ''' and the thread simply sets Event1 again.
    ''' </summary>
    Private Sub LoadLV1Images()
        'Do Image retrieval on a separate thread
        Dim tsLoadLv As New ThreadStart(AddressOf DoLoadLv)
        Dim tLoadLv As New Thread(tsLoadLv)
        tLoadLv.SetApartmentState(ApartmentState.STA)
        Dim arr(lv1.Items.Count - 1) As ListViewItem
        lv1.Items.CopyTo(arr, 0)
        lvLoadItems = arr
        ' Reset happens before Start, so an AfterNodeSelect that fires immediately afterwards
        ' already waits on this thread.
        Event1.Reset()
        tLoadLv.Start()
    End Sub

    Private Sub DoLoadLv()
        'Retrieve ImageList indices and place back into LV Tag
        Dim lvi As ListViewItem
        ' GetIconIndex runs on the worker thread; only the ImageIndex assignment is queued onto
        ' lv1's UI thread through SetLvImage.
        For Each lvi In lvLoadItems
            Dim csi As CShItem = CType(lvi.Tag, CShItem)
            Dim idx As Integer = SystemImageListManager.GetIconIndex(csi, False, False)
            Try
                lv1.BeginInvoke(New SetLvImageDelegate(AddressOf SetLvImage), lvi, idx)
            Catch ex As InvalidOperationException
            End Try
        Next lvi
        ' Releases the wait in AfterNodeSelect once every icon request has been queued.
        Event1.Set()
    End Sub

    Private Sub SetLvImage(ByVal lvi As ListViewItem, ByVal idx As Integer)
        lvi.ImageIndex = idx
    End Sub

    ''' <summary>
    ''' Puts three formats on the drag data: the shell ID list (only when MakeShellIDArray returns a
    ''' stream), a FileDrop array of paths, and the ArrayList of CShItem objects itself.
    ''' </summary>
    Private Sub lv1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lv1.ItemDrag
        'The ItemDrag event is only fired when dragging with the LEFT mouse button
        With lv1
            If .SelectedItems.Count > 0 Then
                Dim tArr As New ArrayList()
                Dim sArr(.SelectedItems.Count - 1) As String
                Dim itm As ListViewItem
                Dim idx As Integer
                For Each itm In .SelectedItems
                    tArr.Add(itm.Tag)
                    sArr(idx) = CType(itm.Tag, CShItem).Path
                    idx += 1
                Next
                Dim iddo As New DataObject()
                Dim pidl As MemoryStream = CProcDataObject.MakeShellIDArray(tArr)
                With iddo
                    If Not pidl Is Nothing Then .SetData("Shell IDList Array", True, pidl)
                    .SetData("FileDrop", True, sArr)
                    .SetData(tArr)
                End With
                Dim okEffect As DragDropEffects
                ' Only a right-button drag also offers Link; a left drag offers copy or move.
                If e.Button = MouseButtons.Right Then
                    okEffect = (DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link)
                Else
                    okEffect = (DragDropEffects.Copy Or DragDropEffects.Move)
                End If
                Dim dde As DragDropEffects = .DoDragDrop(iddo, okEffect)
            End If
        End With
    End Sub

    Private Sub lv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick
        ' Folders are expanded in the tree; any other item is handed to the shell through
        ' Process.Start, and a failure is shown in a message box.
        Dim csi As CShItem = CType(lv1.SelectedItems(0).Tag, CShItem)
        If csi.IsFolder Then
            ExpTree1.ExpandANode(csi)
        Else
            Try
                Process.Start(csi.Path)
            Catch ex As Exception
                MsgBox(ex.Message, , "Error in starting application")
            End Try
        End If
    End Sub


    ''' <summary>
    ''' The folder comes from sbr1.Text, which AfterNodeSelect sets to the selected path; when it
    ''' holds the "Has No Items" text, GetFiles throws and the catch shows the message.
    ''' </summary>
    Private Sub btnImport18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport18.Click
        Try
            ' ตรวจสอบว่ามีไฟล์ครบทุกไฟล์หรือไม่
            ' เก็บ Path Name + File Name ไว้ใน chkFileList
            chkFileList = Directory.GetFiles(sbr1.Text, "*.txt")

            ' เก็บชื่อไฟล์ 3 ตัวอักษรแรก (ตัวพิมพ์ใหญ่) ไว้ตรวจสอบ
            fileListUC = DirectCast(chkFileList.Clone(), String())
            ' Example: "C:\data\person2.txt" becomes "PERSON2" and then "PER". A name of three
            ' letters or fewer is kept whole.
            For i As Integer = 0 To fileListUC.Length - 1
                If chkFileList(i).Length >= 3 Then
                    fileListUC(i) = Path.GetFileNameWithoutExtension(chkFileList(i)).ToUpper()
                    If fileListUC(i).Length > 3 Then
                        fileListUC(i) = fileListUC(i).Substring(0, 3)
                    End If
                End If
            Next

            ' The checks run in a fixed order and stop at the first missing prefix. If two files
            ' share a prefix, IndexOf picks the first one in the array.
            If Array.IndexOf(fileListUC, "PER") = -1 Then
                MsgBox("ไฟล์ไม่ครบ ขาดไฟล์ PER")
                Exit Sub
            End If
            If Array.IndexOf(fileListUC, "SER") = -1 Then
                MsgBox("ไฟล์ไม่ครบ ขาดไฟล์ SER")
                Exit Sub
            End If
            If Array.IndexOf(fileListUC, "DIA") = -1 Then
                MsgBox("ไฟล์ไม่ครบ ขาดไฟล์ DIA")
                Exit Sub
            End If
            If Array.IndexOf(fileListUC, "PRO") = -1 Then
                MsgBox("ไฟล์ไม่ครบ ขาดไฟล์ PRO")
                Exit Sub
            End If

            ' หมดการตรวจสอบแล้ว เรียก Import ข้อมูล
            Import()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' ImportText shows its own message and rethrows, so on failure the user sees two messages and
    ''' the progress bar is not reset.
    ''' </summary>
    Public Sub Import()
        Try
            Cursor = Cursors.WaitCursor
            ImportText()
            Cursor = Cursors.Hand
            MessageBox.Show("นำเข้าข้อมูลเสร็จเรียบร้อย")
            pgbImport.Value = 0
        Catch ex As Exception
            MessageBox.Show("เกิดข้อผิดพลาดในการนำเข้าข้อมูล" & vbCrLf & ex.Message)
        Finally
            Cursor = Cursors.Hand
        End Try
    End Sub

    ''' <summary>
    ''' Each of the four blocks gets a table from Lc_Business, sets its primary key, upserts parsed
    ''' lines with LoadDataRow and saves through AdapterUpdate. A row whose key already exists is
    ''' updated, so the same file can be imported again without adding duplicate rows.
    ''' </summary>
    Public Sub ImportText()
        Try
            Dim readStr_person As String = chkFileList(Array.IndexOf(fileListUC, "PER")) ' อ่านไฟล์ person.txt 

            Dim readStr_service As String = chkFileList(Array.IndexOf(fileListUC, "SER")) '  อ่านไฟล์ service.txt

            Dim readStr_diag As String = chkFileList(Array.IndexOf(fileListUC, "DIA")) ' อ่านไฟล์ diag.txt

            Dim readStr_procedure As String = chkFileList(Array.IndexOf(fileListUC, "PRO")) ' อ่านไฟล์ procedure.txt


            ' Load File Text
            fileText1 = My.Computer.FileSystem.ReadAllText(readStr_person, System.Text.Encoding.Default)
            fileText2 = My.Computer.FileSystem.ReadAllText(readStr_service, System.Text.Encoding.Default)
            fileText3 = My.Computer.FileSystem.ReadAllText(readStr_diag, System.Text.Encoding.Default)
            fileText4 = My.Computer.FileSystem.ReadAllText(readStr_procedure, System.Text.Encoding.Default)


            ' ใส่ข้อมูล "person.txt" ลง Database ก่อน
            DTtxt1 = Lc_Business.ImportDataTable_M_18_Person("", "").Tables(0)
            DTtxt1.PrimaryKey = New DataColumn() {DTtxt1.Columns("18FPID")}

            ' Splitting on LF only means a CRLF line keeps its CR in its last field; blank lines
            ' and lines with no "|" are skipped below.
            Dim arText_person As String() = fileText1.Split(vbLf)
            lbCurrentProgress.Text = "PER"
            ' Maximum is the line count, but PerformStep runs only for loaded rows, so the bar can
            ' stop short of full.
            pgbImport.Maximum = arText_person.Length

            For i As Integer = 0 To arText_person.Length - 1
                If arText_person(i).IndexOf("|") = -1 Then
                    Continue For
                End If

                ' Field positions are fixed. A person line needs at least 19 fields because
                ' spc(18) is read; a shorter line throws, and tables saved earlier stay saved.
                Dim spc() As String = arText_person(i).Split("|"c)
                Dim c1 As String = spc(2) 'PERSON_ID
                Dim c2 As String = spc(7) 'hid
                Dim c3 As String = spc(1) 'fname
                Dim c5 As String = spc(5) 'hn
                Dim c6 As String = spc(6) 'dob
                Dim c7 As String = spc(9) 'sex
                Dim c8 As String = spc(8) 'HCODE
                Dim c9 As String = spc(15) 'MARRIAGE
                Dim c10 As String = spc(18) 'MSTATUS
                Dim c11 As String = spc(16) 'EDUCATION

                If c1 = "" Then
                    Continue For
                End If

                ' The array is matched to the table's columns by position, so its order must
                ' follow the column order returned by ImportDataTable_M_18_Person.
                DTtxt1.LoadDataRow(New Object() {c1, c2, c3, c5, c6, c7, c8, c9, c10, c11}, LoadOption.Upsert)

                pgbImport.PerformStep()


            Next
            Lc_Business.AdapterUpdate(DTtxt1)




            ' ใส่ข้อมูล "service.txt" ลง Database เป็นลำดับที่ 2
            DTtxt2 = Lc_Business.ImportDataTable_M_18_Service().Tables(0)
            ' A visit is keyed by person, SEQ and admission date; lines with an empty SEQ or
            ' DATEADM are skipped.
            DTtxt2.PrimaryKey = New DataColumn() {DTtxt2.Columns("18FPID"), DTtxt2.Columns("SEQ"), DTtxt2.Columns("DATEADM")}

            Dim arText_service As String() = fileText2.Split(vbLf)
            ' The bar is reset for each file so each stage shows its own progress.
            pgbImport.Value = 0
            lbCurrentProgress.Text = "SER"
            pgbImport.Maximum = arText_service.Length

            For i As Integer = 0 To arText_service.Length - 1
                If arText_service(i).IndexOf("|") = -1 Then
                    Continue For
                End If

                Dim spc() As String = arText_service(i).Split("|"c)
                Dim c1 As String = spc(1) 'PERSON_ID
                Dim c2 As String = spc(2) 'SEQ
                Dim c3 As String = spc(3) 'DATEADM
                Dim c4 As String = spc(14) 'LOCATION
                Dim c5 As String = spc(13) 'INTIME
                Dim c6 As String = spc(15) 'OUTTIME

                If c2 = "" Or c3 = "" Then
                    Continue For
                End If

                DTtxt2.LoadDataRow(New Object() {c1, c2, c3, c4, c5, c6}, LoadOption.Upsert)

                pgbImport.PerformStep()
            Next
            Lc_Business.AdapterUpdate(DTtxt2)


            ' ใส่ข้อมูล "diag.txt" ลง Database เป็นลำดับที่ 3
            DTtxt3 = Lc_Business.ImportDataTable_M_18_DIAG().Tables(0)
            ' DIAG is part of the key, so one visit with several diagnoses keeps one row per
            ' diagnosis; lines with an empty TYPE are skipped.
            DTtxt3.PrimaryKey = New DataColumn() {DTtxt3.Columns("18FPID"), DTtxt3.Columns("SEQ"), DTtxt3.Columns("DATEADM"), DTtxt3.Columns("DIAG")}

            Dim arText_diag As String() = fileText3.Split(vbLf)
            pgbImport.Value = 0
            lbCurrentProgress.Text = "DIA"
            pgbImport.Maximum = arText_diag.Length

            For i As Integer = 0 To arText_diag.Length - 1
                If arText_diag(i).IndexOf("|") = -1 Then
                    Continue For
                End If

                Dim spc() As String = arText_diag(i).Split("|"c)
                Dim c1 As String = spc(1) 'PERSON_ID
                Dim c2 As String = spc(2) 'SEQ
                Dim c3 As String = spc(3) 'DATEADM
                Dim c4 As String = spc(4) 'DIAG
                Dim c5 As String = spc(5) 'TYPE

                If c2 = "" Or c3 = "" Or c5 = "" Then
                    Continue For
                End If

                DTtxt3.LoadDataRow(New Object() {c1, c2, c3, c4, c5}, LoadOption.Upsert)

                pgbImport.PerformStep()
            Next
            Lc_Business.AdapterUpdate(DTtxt3)


            ' ใส่ข้อมูล "procedure.txt" ลง Database เป็นลำดับที่ 4 หรือลำดับสุดท้าย
            DTtxt4 = Lc_Business.ImportDataTable_M_18_PROC().Tables(0)
            ' PROC1 is part of the key, so each procedure of a visit becomes its own row.
            DTtxt4.PrimaryKey = New DataColumn() {DTtxt4.Columns("18FPID"), DTtxt4.Columns("SEQ"), DTtxt4.Columns("DATEADM"), DTtxt4.Columns("PROC1")}

            Dim arText_procedure As String() = fileText4.Split(vbLf)
            pgbImport.Value = 0
            lbCurrentProgress.Text = "PRO"
            pgbImport.Maximum = arText_procedure.Length

            For i As Integer = 0 To arText_procedure.Length - 1
                If arText_procedure(i).IndexOf("|") = -1 Then
                    Continue For
                End If

                Dim spc() As String = arText_procedure(i).Split("|"c)
                Dim c1 As String = spc(1) 'PERSON_ID
                Dim c2 As String = spc(2) 'SEQ
                Dim c3 As String = spc(3) 'DATEADM
                Dim c4 As String = spc(4) 'PROCEDURE

                If c2 = "" Or c3 = "" Or c4 = "" Then
                    Continue For
                End If

                DTtxt4.LoadDataRow(New Object() {c1, c2, c3, c4}, LoadOption.Upsert)

                pgbImport.PerformStep()
            Next
            Lc_Business.AdapterUpdate(DTtxt4)

        Catch ex As FileNotFoundException

        Catch ex As Exception
            ' The message is shown here and the exception is rethrown so that Import shows its
            ' error text and skips the success message.
            MessageBox.Show("(" & ex.Message & ")")
            Throw ex
        End Try
    End Sub
End Class
