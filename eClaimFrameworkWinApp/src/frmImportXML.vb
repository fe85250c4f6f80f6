' A Windows form that browses folders through a shell tree and imports claim data packages from
' the files the user checks in the list. Selecting a folder fills lv1 with its subfolders and
' files, and a background thread then loads their icons; the shared Event1 keeps a new listing
' from starting until that thread has finished. cmdImport_Click reads plain zip archives,
' renumbers their claim numbers and counts duplicate registrations. cmdImportEcd_Click first
' decrypts each file and then unzips it. In both, each XML entry is named after a database table,
' merged into a DataTable and saved with AdapterUpdate, and file paths are built from the folder
' text that AfterNodeSelect leaves in sbr1.
Imports System.IO
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports ICSharpCode.SharpZipLib.Zip
Imports _eClaim.Framework.Common

Public Class frmImportXML

#Region "Var Common"
    Dim LastSelectedCSI As ExpTreeLib.CShItem
    ''' <summary>
    ''' Left at its default value; AfterNodeSelect compares each item's LastWriteTime with it and
    ''' leaves the date column blank on a match.
    ''' </summary>
    Dim testTime As New DateTime
    Dim Lc_NmStatusResult As Integer = 0
    Dim Lc_NmStatusNotResult As Integer = 0
    Dim Lc_NmReturn As Integer = 0
    Dim Lc_NmDeny As Integer = 0
#End Region

#Region "Class Common"
    ''' <summary>
    ''' Path of the last selected folder other than My Computer.
    ''' </summary>
    Dim Lc_Path As String
#End Region


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ExpTreeLib.SystemImageListManager.SetListViewImageList(Me.lv1, False, False)
        ExpTreeLib.SystemImageListManager.SetListViewImageList(Me.lv1, True, False)
        ' Turns off the cross-thread call check for the controls on this form.
        System.Windows.Forms.Form.CheckForIllegalCrossThreadCalls = False
    End Sub
    Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        Try
            Dim al As New ArrayList()
            Dim als As New ArrayList()
            LastSelectedCSI = CSI
            ' For My Computer only the drives are listed, and Lc_Path keeps its previous folder.
            If CSI.DisplayName.Equals(ExpTreeLib.CShItem.strMyComputer) Then
                'for My Computer, display top-level drives
                al = CSI.GetDirectories(True)
            Else
                al = CSI.GetDirectories(True)
                ' If the first GetFiles call throws, it is tried once more; a second failure goes
                ' to the outer handler and its message box.
                Try
                    als = CSI.GetFiles()
                Catch ex As Exception
                    als = CSI.GetFiles()
                End Try
                Lc_Path = CSI.Path
            End If
            ' Blocks until any icon thread started by an earlier selection has finished, because
            ' that thread still writes to the old items. Event1 starts signalled, so the first
            ' selection does not wait.
            Event1.WaitOne()
            Dim i As Integer = al.Count + als.Count

            If i > 0 Then
                al.Sort()
                als.Sort()
                Me.Text = pathName
                sbr1.Text = pathName
                ' The import handlers build file paths as sbr1.Text & "\" & item name, so the
                ' Desktop label is replaced with the real desktop folder path.
                If sbr1.Text = "Desktop" Then
                    sbr1.Text = ExpTreeLib.CShItem.DesktopDirectoryPath
                End If
                Dim his As New ArrayList(i)
                his.AddRange(al)
                his.AddRange(als)
                lv1.BeginUpdate()
                lv1.Items.Clear()
                lv1.Refresh()
                For Each aCSI As ExpTreeLib.CShItem In his
                    Dim lvi As New ListViewItem(aCSI.GetFileName())
                    With lvi
                        ' Attribute letters are shown only for file-system items that are not
                        ' disks or links, and they are appended in S, H, R, A order. For example,
                        ' a hidden read-only file shows "HR".
                        If Not aCSI.IsDisk And aCSI.IsFileSystem And Not aCSI.IsLink Then
                            Dim attr As FileAttributes = FileSystem.GetAttr(aCSI.Path)
                            Dim s As New System.Text.StringBuilder()
                            If (attr And FileAttributes.System) = FileAttributes.System Then
                                s.Append("S")
                            End If
                            If (attr And FileAttributes.Hidden) = FileAttributes.Hidden Then
                                s.Append("H")
                            End If
                            If (attr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                                s.Append("R")
                            End If
                            If (attr And FileAttributes.Archive) = FileAttributes.Archive Then
                                s.Append("A")
                            End If
                            .SubItems.Add(s.ToString())
                        Else
                            .SubItems.Add("")
                        End If
                        If Not aCSI.IsDisk And aCSI.IsFileSystem And Not aCSI.IsFolder Then

                            ' Sizes over 1024 bytes are shown in KB. For example, 2048 bytes gives
                            ' 2048 / 1024 = 2, shown as "2 KB", while exactly 1024 takes the Bytes
                            ' branch.
                            If aCSI.Length > 1024 Then
                                .SubItems.Add(Format(aCSI.Length / 1024, "#,### KB"))
                            Else
                                .SubItems.Add(Format(aCSI.Length, "##0 Bytes"))
                            End If
                        Else
                            .SubItems.Add("")
                        End If

                        ' Type
                        .SubItems.Add(aCSI.TypeName)
                        ' Modified Date
                        If aCSI.IsDisk Then
                            ' Empty for a Disk (or icons.)
                            .SubItems.Add("")
                        Else
                            If aCSI.LastWriteTime = testTime Then
                                .SubItems.Add("")
                            Else
                                .SubItems.Add(aCSI.LastWriteTime)

                            End If
                        End If
                        ' The shell item is kept in Tag because drag, icon loading and the import
                        ' all read it back from there.
                        .Tag = aCSI
                    End With

                    lv1.Items.Add(lvi)
                Next
                lv1.EndUpdate()
                LoadLV1Images()
            Else
                lv1.Items.Clear()
                sbr1.Text = pathName & " Has No Items"
            End If
        Catch ex As Exception
            ' Ends the update started above so the list is not left frozen when filling fails
            ' partway through.
            lv1.EndUpdate()
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub LoadLV1Images()
        ' The icon lookups run on a separate thread so the list is shown at once; each image index
        ' is applied later through BeginInvoke.
        Dim ts As New Threading.ThreadStart(AddressOf DoLoadLv)
        Dim th As New Threading.Thread(ts)
        ' Sets the apartment state before Start, so the shell icon lookups in DoLoadLv run on an
        ' STA thread.
        th.SetApartmentState(Threading.ApartmentState.STA)
        ' Cleared here and set again at the end of DoLoadLv, which makes the next AfterNodeSelect
        ' wait at WaitOne.
        Event1.Reset()
        ' Takes a snapshot of the current items so the worker thread iterates its own array rather
        ' than the live collection. This method is only reached when the list has at least one
        ' item.
        lv1LoadItems = New ListViewItem(lv1.Items.Count - 1) {}
        lv1.Items.CopyTo(lv1LoadItems, 0)
        th.Start()
    End Sub
    ''' <summary>
    ''' Shared, so all instances of this form use the same event; it is created signalled.
    ''' </summary>
    Private Shared Event1 As New Threading.ManualResetEvent(True)
    Private lv1LoadItems() As ListViewItem
    Private Delegate Sub SetLvImageIndex(ByVal lvi As ListViewItem, ByVal index As Integer)
    Private Sub SetLv1ImageIndex(ByVal lvi As ListViewItem, ByVal index As Integer)
        lvi.ImageIndex = index
    End Sub
    Private Sub DoLoadLv()
        For Each lvi As ListViewItem In lv1LoadItems
            Dim di As ExpTreeLib.CShItem = CType(lvi.Tag, ExpTreeLib.CShItem)
            Dim lvIconIndex As Integer = ExpTreeLib.SystemImageListManager.GetIconIndex(di, False, False)
            lvi.Tag = di
            Try
                ' Hands the index to the UI thread. An InvalidOperationException from BeginInvoke
                ' ends the loop, and Event1.Set below still runs.
                lv1.BeginInvoke(New SetLvImageIndex(AddressOf SetLv1ImageIndex), lvi, lvIconIndex)
            Catch ex As InvalidOperationException
                Exit For
            End Try

        Next
        Event1.Set()
    End Sub


    ''' <summary>
    ''' Starts a shell drag of the selected items, so they can be dropped onto Explorer or other
    ''' applications.
    ''' </summary>
    Private Sub lv1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lv1.ItemDrag
        Dim lv As ListView = lv1

        If lv.SelectedItems.Count > 0 Then

            Dim als As New ArrayList()
            Dim CSIs(lv.SelectedItems.Count - 1) As String
            Dim i As Integer
            For Each lvi As ListViewItem In lv.SelectedItems
                als.Add(lvi.Tag)
                CSIs(i) = (CType(lvi.Tag, ExpTreeLib.CShItem)).Path
                i += 1
            Next

            ' Create a DataObject and add an Shell IDList Array
            Dim obj As New DataObject()
            ' The Shell IDList Array format is added only when MakeShellIDArray returns a stream.
            ' The FileDrop path list and the ArrayList of shell items are added in every case.
            Dim ms As MemoryStream = ExpTreeLib.CProcDataObject.MakeShellIDArray(als)
            With obj
                If Not (ms Is Nothing) Then
                    .SetData("Shell IDList Array", True, ms)
                End If
                .SetData("FileDrop", True, CSIs)
                .SetData(als)
            End With
            Dim dde As DragDropEffects
            ' Dragging with the right mouse button also offers Link.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                dde = DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link
            Else
                dde = DragDropEffects.Copy Or DragDropEffects.Move
            End If
            Dim res As DragDropEffects = lv.DoDragDrop(obj, dde)

        End If
        lv = Nothing
    End Sub


    ''' <summary>
    ''' Points the shared data-access settings at the configured database type and path and marks
    ''' the app as StandAlone before any import runs. Any error here is ignored.
    ''' </summary>
    Private Sub frmImportOPD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"

            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            System.Windows.Forms.Form.CheckForIllegalCrossThreadCalls = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Imports each checked zip in turn, and the duplicate counters add up across all of the files.
    ''' AdapterUpdate saves each table as soon as it is read, so a later failure leaves the earlier
    ''' tables stored.
    ''' </summary>
    Private Sub cmdImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim Generator As String = ""
        Dim zFile As ICSharpCode.SharpZipLib.Zip.ZipFile = Nothing
        Try

            Dim dtTemp As DataTable
            Dim dt As DataTable
            Dim DataSet As DataSet = New DataSet
            Dim DuRow_HN, DuRow, DuRow_No As Integer
            Dim Lc_ReturnAfterClaim As Integer
            For Each itm2 As ListViewItem In lv1.CheckedItems

                DataSet = New DataSet()

                Dim nMP As Object

                nMP = sbr1.Text & "\" & itm2.Text

                zFile = New ICSharpCode.SharpZipLib.Zip.ZipFile(System.IO.File.OpenRead(nMP))

                ' Renumbers the package onto new claim numbers: the offset is the new number minus
                ' the smallest ECLAIM_NO in M_REGISTERDATA. For example, a new number of 1000 and
                ' a minimum of 10 give an offset of 990, so a row with 12 becomes "00000001002".
                Dim Code As String = ClsBusiness.Lc_Business.GetNewClaimNo()
                Dim NewClaim As Long = CLng(Code)
                Dim strmReader As System.IO.Stream = zFile.GetInputStream(zFile.GetEntry("M_REGISTERDATA.xml"))
                DataSet.ReadXml(strmReader)
                NewClaim = NewClaim - CLng(DataSet.Tables(0).Compute("MIN(ECLAIM_NO)", ""))

                pgbImport.Value = 0
                pgbImport.Maximum = zFile.Count
                ' Every branch calls PerformStep once, so the bar steps once for each entry in the
                ' archive.
                For iRow As Integer = 0 To zFile.Count - 1


                    DataSet = New DataSet()
                    dtTemp = New DataTable()
                    Generator = Path.GetFileNameWithoutExtension(zFile.EntryByIndex(iRow).Name)
                    ' The CONTROLXML entry is skipped. Every other entry name is used as the table
                    ' name for both SelectAll and the XML entry lookup.
                    If Generator.ToUpper = "CONTROLXML" Then
                        pgbImport.PerformStep()
                    Else
                        dtTemp = ClsBusiness.Lc_Business.SelectAll(Generator).Tables(0)
                        ' With this seven-column key, incoming registrations whose key already
                        ' exists are merged onto the stored row instead of being added. Only rows
                        ' left in the Added state count as new below.
                        If Generator = "M_REGISTERDATA" Then dtTemp.PrimaryKey = New DataColumn() {dtTemp.Columns("HN"), dtTemp.Columns("DATEADM"), dtTemp.Columns("TIMEADM"), dtTemp.Columns("PID"), dtTemp.Columns("PERSON_TYPE"), dtTemp.Columns("HCODE"), dtTemp.Columns("STATUS")}
                        dt = New DataTable
                        strmReader = zFile.GetInputStream(zFile.GetEntry(Generator & ".xml"))
                        DataSet.ReadXml(strmReader)

                        If DataSet.Tables.Count = 0 Then
                            pgbImport.PerformStep()
                        Else
                            dt = DataSet.Tables(0)
                            For Each Row As DataRow In dt.Rows
                                Row.Item("ECLAIM_NO") = (CLng(Row.Item("ECLAIM_NO").ToString) + NewClaim).ToString("00000000000")
                            Next
                            ' With preserveChanges True and MissingSchemaAction.Add, columns that
                            ' are only in the XML are added to dtTemp.
                            dtTemp.Merge(dt, True, Data.MissingSchemaAction.Add)
                            If Generator = "M_REGISTERDATA" Then

                                ' Counts new rows as Added rows, and duplicates as incoming rows
                                ' minus new rows. For example, 10 incoming rows with 7 added give
                                ' 3 duplicates.
                                DuRow_No = DuRow_No + dtTemp.Select("", "", DataViewRowState.Added).Length

                                DuRow = DuRow + dt.Rows.Count
                                DuRow_HN = DuRow - DuRow_No
                            End If
                            Lc_ReturnAfterClaim = ClsBusiness.Lc_Business.AdapterUpdate(dtTemp)

                            DataSet = Nothing

                            pgbImport.PerformStep()

                        End If
                    End If


                Next
                zFile.Close()
                zFile = Nothing
            Next

            ' Runs on success and in the error handler alike.
            clsBusinessEntity.Lc_BusinessEntity.CleanFragmentData("")

            Dim Msg As String = "นำเข้าสำเร็จ ข้อมูล " & DuRow_No & " รายการ"
            ' DuRow_HN is used as a Boolean, so the duplicate line is added only when the count is
            ' nonzero. The message reports the imported count and the skipped duplicates.
            If DuRow_HN Then Msg = Msg & vbNewLine & "ไม่นำเข้าข้อมูลซ้ำ " & DuRow_HN & " รายการ"
            MsgBox(Msg)
            pgbImport.Value = 0

        Catch ex As Exception
            ' zFile is declared outside the Try so the archive can be closed here. The entry name
            ' in Generator becomes the message box title, showing which table failed.
            If zFile IsNot Nothing Then zFile.Close()
            MsgBox(ex.Message, , Generator)
            clsBusinessEntity.Lc_BusinessEntity.CleanFragmentData("")
        End Try
    End Sub

    ''' <summary>
    ''' Imports encrypted packages. Each file is read whole, decrypted with clsFunction.Decrypt, and
    ''' opened as a zip from memory; no claim renumbering is done.
    ''' </summary>
    Private Sub cmdImportEcd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImportecd.Click
        Dim Generator As String = ""
        Try

            Dim dtTemp As DataTable
            Dim dt As DataTable
            Dim DataSet As DataSet = New DataSet
            Dim DuRow_HN, DuRow, DuRow_No As Integer
            Dim Lc_ReturnAfterClaim As Integer

            For Each itm2 As ListViewItem In lv1.CheckedItems
                DataSet = New DataSet()

                '------------------------ Read File-----------------
                Dim filePath As Object
                filePath = sbr1.Text & "\" & itm2.Text
                Dim Reader As New FileInfo(filePath)

                Dim fs As System.IO.FileStream = Reader.OpenRead
                Dim flLn As Long = fs.Length
                Dim flRead() As Byte = New Byte((flLn) - 1) {}
                fs.Read(flRead, 0, CInt(flLn))
                fs.Close()

                Dim dDecrypt() As Byte = clsFunction.Decrypt(flRead)
                Dim mStream As New System.IO.MemoryStream
                mStream.Write(dDecrypt, 0, dDecrypt.Length)

                Dim zFile As New ICSharpCode.SharpZipLib.Zip.ZipFile(mStream)
                Dim strmReader As System.IO.Stream = zFile.GetInputStream(zFile.GetEntry("M_REGISTERDATA.xml"))

                DataSet.ReadXml(strmReader)

                pgbImport.Value = 0
                pgbImport.Maximum = zFile.Count
                For iRow As Integer = 0 To zFile.Count - 1

                    DataSet = New DataSet()
                    dtTemp = New DataTable()
                    Generator = Path.GetFileNameWithoutExtension(zFile.EntryByIndex(iRow).Name)
                    ' Skips CONTROLXML and also any entry whose extension is not .xml.
                    If Generator.ToUpper = "CONTROLXML" Or Path.GetExtension(zFile.EntryByIndex(iRow).Name).ToUpper <> ".XML" Then
                        pgbImport.PerformStep()
                    Else
                        ' The merge target comes from SelectEmptyTable instead of the stored rows,
                        ' and no primary key is set here.
                        dtTemp = ClsBusiness.Lc_Business.SelectEmptyTable(Generator).Tables(0)
                        dt = New DataTable
                        strmReader = zFile.GetInputStream(zFile.GetEntry(Generator & ".xml"))
                        DataSet.ReadXml(strmReader)

                        If DataSet.Tables.Count = 0 Then
                            pgbImport.PerformStep()
                        Else
                            dt = DataSet.Tables(0)

                            ' MissingSchemaAction.Ignore drops any XML columns that the target
                            ' table does not have.
                            dtTemp.Merge(dt, True, MissingSchemaAction.Ignore)
                            ' Converts empty-string fields to DBNull before saving, so blank
                            ' values are stored as nulls.
                            For Each row As DataRow In dtTemp.Rows
                                For Iitm As Int16 = 0 To row.ItemArray.Length - 1
                                    If row(Iitm).ToString = "" Then row(Iitm) = DBNull.Value

                                Next

                            Next
                            If Generator = "M_REGISTERDATA" Then
                                ' Counted the same way as in cmdImport_Click: new rows are Added
                                ' rows, and duplicates are incoming rows minus new rows.
                                DuRow_No = DuRow_No + dtTemp.Select("", "", DataViewRowState.Added).Length
                                DuRow = DuRow + dt.Rows.Count
                                DuRow_HN = DuRow - DuRow_No
                            End If
                            Lc_ReturnAfterClaim = ClsBusiness.Lc_Business.AdapterUpdate(dtTemp)

                            DataSet = Nothing
                            pgbImport.PerformStep()

                        End If
                    End If
                Next
            Next
            clsBusinessEntity.Lc_BusinessEntity.CleanFragmentData("")
            Dim Msg As String = "นำเข้าสำเร็จ ข้อมูล " & DuRow_No & " รายการ"
            If DuRow_HN Then Msg = Msg & vbNewLine & "ไม่นำเข้าข้อมูลซ้ำ " & DuRow_HN & " รายการ"
            MsgBox(Msg)
            pgbImport.Value = 0

        Catch ex As Exception
            ' The entry name in Generator is the title of the error box, and fragment cleanup runs
            ' here as it does on success.
            MsgBox(ex.Message, , Generator)
            clsBusinessEntity.Lc_BusinessEntity.CleanFragmentData("")
        End Try
    End Sub

End Class
