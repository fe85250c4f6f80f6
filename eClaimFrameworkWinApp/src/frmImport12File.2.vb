' Lets the user browse folders in a shell tree and list view, then import a set of
' three-letter-prefixed DBF tables, or text files first converted to DBF by txtToDbf, into the
' claim database. The flow runs from a button click through checkFiles, which builds chkFileList,
' fileListUC and missingFile, into Import, which opens a Visual FoxPro OLE DB connection, checks
' the INS table layout in ValidateFormat and then calls the per-table import routines in a fixed
' order. Inpatient and outpatient header tables are imported before their child tables, which run
' only if rows stamped with the current importkey were saved. Form-level fields carry the checkbox
' choices, counters, the connection and the result tables between these calls, so checkFiles must
' run before Import.
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Text
Imports System.Data.OleDb

Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common.Constant
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Imports System.Globalization

Partial Public Class frmImport12File
    Inherits System.Windows.Forms.Form

    Dim testTime As New DateTime(1, 1, 1, 0, 0, 0) '1/1/0001 12:00:00 AM! DO NOT USE!
    ''' <summary>
    ''' The sixteen table prefixes expected in a DBF folder; checkFiles lists every prefix with no
    ''' matching file into missingFile, and Import skips each table found there.
    ''' </summary>
    Dim tableList() As String = {"INS", "PAT", "OPD", "ORF", _
                                  "ODX", "OOP", "IPD", "IRF", _
                                  "IDX", "IOP", "CHT", "CHA", _
                                  "AER", "ADP", "LVD", "DRU"}
    Dim idtypelist() As Char = {"1"c, "2"c, "3"c, "4"c, "5"c}
    ''' <summary>
    ''' Declared as String but assigned Boolean values, so the field holds the text form of True.
    ''' </summary>
    Dim haveIPD As String = True
    Dim haveOPD As String = True
    ''' <summary>
    ''' Reset to zero at the start of every Import run together with the other counters.
    ''' </summary>
    Dim resultIPD As Integer = 0
    Dim resultOPD As Integer = 0
    Dim resultORF As Integer = 0
    ''' <summary>
    ''' Cleared at the start of every Import run.
    ''' </summary>
    Dim haveSEQ As Boolean = False
    Dim imIPD As Boolean = False
    Dim imOPD As Boolean = False
    Dim imORF As Boolean = False
    ''' <summary>
    ''' Set by ValidateFormat when the INS table has an AN column.
    ''' </summary>
    Dim anIns As Boolean = False
    ''' <summary>
    ''' Set by ValidateFormat when the INS table has a SEQ column.
    ''' </summary>
    Dim seqIns As Boolean = False
    Dim dbfEmptyDate As New DateTime(1899, 12, 30)
    Dim sqlMainincl As String = " WHERE S.INSCL in ('UCS','OFC','LGO','SSS','SSI','NHS') "
    Dim maininsclArr() As String = {"UCS", "OFC", "SSS", "LGO", "SSI", "NHS"}
    ''' <summary>
    ''' Culture-neutral format provider, so parsing and formatting do not change with the machine's
    ''' regional settings.
    ''' </summary>
    Dim provider As CultureInfo = CultureInfo.InvariantCulture

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, False, False)
        ' Registers the system image lists with lv1, so the icon indices that DoLoadLv gets from
        ' GetIconIndex resolve to shell icons.
        ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, True, False)

        ' Attaches an explanatory tooltip to the import-duplicate checkbox.
        Me.tipImportDuplicate.SetToolTip(Me.chkImportDuplicate, "กรณีพบข้อมูลซ้ำกับที่เคยนำเข้าแล้ว ให้ลบข้อมูลเก่าและนำเข้าใหม่")


        ' DoLoadLv sets ImageIndex on lv1 items from a worker thread; turning off the cross-thread
        ' check lets it do that without raising an exception.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Remembers the folder selected in the tree, so the Load handler can reopen it next time.
        My.Settings.last16FilePath = ExpTree1.SelectedItem.Path
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub frmImport12File_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Points the shared data access layer at the configured database type and path before
            ' any import touches the database.
            clsDataAccess.Lc_DataAcc.TypeDB = WinApp_DBType
            _eClaim.Framework.DataAccess.clsDataAccess.G_DBPathName = WinApp_DBPath


            cboInscl.Enable_Selectall = True
            cboInscl.SelectedIndex = 0

            If Not String.IsNullOrEmpty(My.Settings.last16FilePath) Then
                ' Reopens the folder saved by cmdExit_Click, which in turn raises AfterNodeSelect
                ' and fills the list view.
                Me.ExpTree1.ExpandANode(My.Settings.last16FilePath)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Fills lv1 with the subfolders of the selected shell item, then with files whose extension
    ''' matches the chosen file-type radio button (.txt or .dbf), and sets sbr1 to the path that
    ''' checkFiles and GetDbfConnection later read as the import folder.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        'Get the directory information
        Dim list, filelist As ArrayList
        Dim dirCount As Integer
        Dim CSIt As ExpTreeLib.CShItem

        Try
            list = New ArrayList
            filelist = New ArrayList
            LastSelectedCSI = CSI
            If CSI.DisplayName.Equals(ExpTreeLib.CShItem.strMyComputer) Then
                ' My Computer has only drives and folders, so no file listing is requested.
                list = CSI.GetDirectories(True)
            Else
                list = CSI.GetDirectories(True)
                Try
                    If rbFileTypeText.Checked Then
                        filelist = CSI.GetFiles("*.txt")
                    ElseIf rbFileTypeDbf.Checked Then
                        filelist = CSI.GetFiles("*.dbf")
                    End If
                Catch ex As Exception
                    ' If the filtered listing fails, every file in the folder is listed instead.
                    filelist = CSI.GetFiles()
                End Try
            End If

            ' Blocks until the icon thread from the previous selection has called Event1.Set,
            ' because DoLoadLv loops over lv1.Items and must not see the list cleared under it.
            Call Event1.WaitOne()
            dirCount = list.Count + filelist.Count


            If dirCount > 0 Then
                list.Sort()
                filelist.Sort()
                Me.Text = pathName
                sbr1.Text = pathName
                ' The status bar is used as the import folder, so the shell name Desktop is
                ' swapped for its real directory path.
                If sbr1.Text = "Desktop" Then sbr1.Text = ExpTreeLib.CShItem.DesktopDirectoryPath
                Dim bigList As New ArrayList(dirCount)
                bigList.AddRange(list)
                bigList.AddRange(filelist)

                lv1.BeginUpdate()
                lv1.Items.Clear()
                lv1.Refresh()
                For Each CSIt In bigList
                    Try
                        Dim item As New ListViewItem(CSIt.GetFileName())
                        With item
                            If Not CSIt.IsDisk And CSIt.IsFileSystem And Not CSIt.IsFolder Then
                                ' Sizes over 1024 bytes are shown in kilobytes, e.g. 2048 gives "2
                                ' KB"; smaller ones show bytes, e.g. 500 gives "500 Bytes". Disks
                                ' and folders get an empty size column.
                                If CSIt.Length > 1024 Then
                                    .SubItems.Add(Format(CSIt.Length / 1024, "#,### KB"))
                                Else
                                    .SubItems.Add(Format(CSIt.Length, "##0 Bytes"))
                                End If
                            Else
                                .SubItems.Add("")
                            End If

                            .SubItems.Add(CSIt.TypeName)
                            If CSIt.IsDisk Then
                                .SubItems.Add("")
                            Else
                                ' An item whose LastWriteTime equals testTime has no usable
                                ' timestamp, so the column is left empty.
                                If CSIt.LastWriteTime = testTime Then
                                    .SubItems.Add("")
                                Else
                                    .SubItems.Add(CStr(CSIt.LastWriteTime))
                                End If
                            End If
                            ' The shell item is kept in Tag for double-click, drag and icon
                            ' loading.
                            .Tag = CSIt
                        End With
                        lv1.Items.Add(item)
                    Catch ex As Exception
                    End Try
                Next
                lv1.EndUpdate()
                ' Icons are loaded after EndUpdate on a background thread, so the list appears
                ' before every icon is resolved.
                LoadLV1Images()
            Else
                lv1.Items.Clear()
                sbr1.Text = pathName
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub lv1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick
        Dim CSI As ExpTreeLib.CShItem
        ' Requires a selected item; a folder is opened in the tree, which calls AfterNodeSelect
        ' again, and a file is opened by the shell.
        CSI = lv1.SelectedItems(0).Tag
        If CSI.IsFolder Then
            ExpTree1.ExpandANode(CSI)
        Else
            Try
                Process.Start(CSI.Path)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error in starting application")
            End Try
        End If
    End Sub

    Private Sub LoadLV1Images()
        Dim threadd As New ThreadStart(AddressOf DoLoadLv)
        Dim thread As New Thread(threadd)
        ' Shell icon lookup runs on a single-threaded apartment thread; Event1 is reset first so
        ' the next AfterNodeSelect waits for this pass to finish.
        thread.SetApartmentState(ApartmentState.STA)
        Event1.Reset()
        thread.Start()
    End Sub

    Private Sub DoLoadLv()
        Dim tlvi As ListViewItem
        Dim CSI As ExpTreeLib.CShItem
        Dim imgIdx As Integer
        For Each tlvi In lv1.Items
            CSI = tlvi.Tag
            imgIdx = ExpTreeLib.SystemImageListManager.GetIconIndex(CSI, False, False)
            tlvi.Tag = CSI
            tlvi.ImageIndex = imgIdx
        Next
        ' Signals AfterNodeSelect that lv1 may be cleared and refilled.
        Event1.Set()
    End Sub

    ''' <summary>
    ''' Starts a shell drag of the selected items and offers three data formats: a shell ID list
    ''' (when one can be built), a FileDrop array of paths, and the ArrayList of shell items itself.
    ''' </summary>
    Private Sub lv1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lv1.ItemDrag
        Dim lv As ListView = lv1
        Dim item_array As ArrayList
        Dim Item As ListViewItem
        Dim ctr As Integer
        Dim path_array() As String
        Dim data As DataObject
        Dim strm As System.IO.MemoryStream
        Dim effect_allowed As DragDropEffects
        Dim effect_performed As DragDropEffects
        If lv.SelectedItems.Count > 0 Then
            item_array = New ArrayList()
            ReDim path_array(0 To lv.SelectedItems.Count - 1)
            For Each Item In lv.SelectedItems
                item_array.Add(Item.Tag)
                path_array(ctr) = CType(Item.Tag, ExpTreeLib.CShItem).Path()
                ctr = ctr + 1
            Next Item
            data = New DataObject()
            strm = ExpTreeLib.CProcDataObject.MakeShellIDArray(item_array)
            With data
                If Not strm Is Nothing Then
                    .SetData("Shell IDList Array", True, strm)
                End If
                .SetData("FileDrop", True, path_array)
                .SetData(item_array)
            End With
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' A right-button drag also offers Link, so the drop target can offer to create
                ' shortcuts.
                effect_allowed = DragDropEffects.Copy Or DragDropEffects.Move Or DragDropEffects.Link
            Else
                effect_allowed = DragDropEffects.Copy Or DragDropEffects.Move
            End If
            effect_performed = lv.DoDragDrop(data, effect_allowed)
        End If
        lv = Nothing
    End Sub

    Private Sub btnPrevalidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevalidate.Click
        ' preValidateFlag makes Import run prevalidate after ValidateFormat and stop if it fails.
        preValidateFlag = True
        checkFiles()
    End Sub

    Private Sub btnImport12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport12.Click
        Try
            ' The button stays disabled for the whole synchronous import, and Finally re-enables
            ' it even after an error.
            btnImport12.Enabled = False
            preValidateFlag = False
            checkFiles()
        Finally
            btnImport12.Enabled = True
        End Try
    End Sub

    Private Sub checkFiles()
        Try
            ' Copies the checkbox and insurance choices into form fields that Import and the table
            ' routines read.
            imOPD = chkOP.Checked
            imIPD = chkIP.Checked
            imORF = chkORF.Checked
            imDup = chkImportDuplicate.Checked
            SelectedRight = cboInscl.Right_id


            If rbFileTypeDbf.Checked Then
                ' DBF mode reads straight from the folder shown in sbr1.
                chkFileList = System.IO.Directory.GetFiles(sbr1.Text, "*.dbf")

                fileListUC = chkFileList.Clone

                For i As Integer = 0 To fileListUC.Length - 1
                    ' Each file is reduced to the upper-cased first three letters of its name,
                    ' e.g. "ins_a.dbf" becomes "INS", so fileListUC lines up index by index with
                    ' chkFileList.
                    fileListUC(i) = Microsoft.VisualBasic.Strings.Left(System.IO.Path.GetFileNameWithoutExtension(chkFileList(i)), 3).ToUpper
                Next

                Dim result As New Text.StringBuilder

                For i As Integer = 0 To tableList.Length - 1
                    If Array.IndexOf(fileListUC, tableList(i)) < 0 Then
                        result.Append(tableList(i) + " ")
                    End If
                Next
                ' Splitting on spaces leaves a trailing empty entry, e.g. "IPD LVD " gives
                ' {"IPD","LVD",""}, and with nothing missing gives {""}. An empty entry never
                ' equals a table prefix, so Array.IndexOf checks are unaffected.
                missingFile = result.ToString.Split(" "c)

            ElseIf rbFileTypeText.Checked Then
                If txtToDbf() Then
                    ' Text files converted by txtToDbf are read from the tempdbf folder under the
                    ' application directory.
                    chkFileList = System.IO.Directory.GetFiles(Application.StartupPath & "\Datas\tempdbf", "*.dbf")

                    fileListUC = chkFileList.Clone

                    For i As Integer = 0 To fileListUC.Length - 1
                        fileListUC(i) = System.IO.Path.GetFileNameWithoutExtension(chkFileList(i)).Substring(0, 3).ToUpper
                    Next

                    ' An empty missingFile treats every table as present in text mode.
                    ReDim missingFile(-1)
                    Me.Import(Application.StartupPath & "\Datas\tempdbf")
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If

            Me.Import()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Exit Sub
        End Try
    End Sub

    'get connection from specific path
    Private Function GetDbfConnection(Optional ByVal path As String = "") As OleDbConnection
        Dim conn As OleDbConnection

        Try
            If path = "" Then path = sbr1.Text

            ' The VFP OLE DB provider takes a folder as Data Source, so each DBF file in it is
            ' addressed as a table by file name. The connection is opened exclusive and is not
            ' opened here; ValidateFormat opens it.
            conn = New OleDbConnection("Provider=VFPOLEDB;Data Source=" & path & ";" & "Exclusive=YES;mode=share exclusive")

            Return conn
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            ' After showing the error, Nothing is returned, which Import stores in CNdbf.
            Return Nothing
        End Try
    End Function


    'main import
    Private Sub Import(Optional ByVal path As String = "")
        Try
            Try
                'SET IMPORT CONNECTION
                If path = "" Then path = sbr1.Text

                'RESET COUNTERS
                ipdCount = 0
                opdcount = 0
                orfcount = 0
                resultIPD = 0
                resultOPD = 0
                resultORF = 0
                haveSEQ = False
                importIPDT = Nothing
                importOPDT = Nothing


                CNdbf = GetDbfConnection(path)

                Me.Cursor = Cursors.WaitCursor
                'CHECK REQUIRED FILES EXIST
                If Array.IndexOf(missingFile, "INS") = -1 And Array.IndexOf(missingFile, "PAT") = -1 Then

                    ' A 14-digit timestamp stamped on this run's rows; SearchM12WithImportKey
                    ' reads them back to decide whether child tables should be imported.
                    importkey = Now.ToString("yyyyMMddHHmmss")


                    If Not ValidateFormat() Then
                        Exit Sub
                    End If

                    If preValidateFlag Then
                        If Not CBool(prevalidate()) Then
                            Exit Sub
                        End If
                    End If


                    If imIPD Then 'IPD
                        If Array.IndexOf(missingFile, "IPD") = -1 Then
                            ImportIPD()
                            ' Child tables IDX, IOP, IRF and LVD are imported only if this run
                            ' saved rows returned for key "2".
                            importIPDT = ClsBusiness.Lc_Business.SearchM12WithImportKey(importkey, "2")
                            If importIPDT.Rows.Count > 0 Then
                                If Array.IndexOf(missingFile, "IDX") = -1 Then
                                    ImportIDX()
                                End If

                                If Array.IndexOf(missingFile, "IOP") = -1 Then
                                    ImportIOP()
                                End If

                                If Array.IndexOf(missingFile, "IRF") = -1 Then
                                    ImportIRF()
                                End If

                                If Array.IndexOf(missingFile, "LVD") = -1 Then
                                    ImportLVD()
                                End If
                            End If
                        End If
                    End If

                    If imOPD Then
                        ' person_type tells ImportOPD and its child routines which kind of
                        ' outpatient record they are writing.
                        person_type = "1"
                        If Array.IndexOf(missingFile, "OPD") = -1 Then
                            ImportOPD()

                            importOPDT = ClsBusiness.Lc_Business.SearchM12WithImportKey(importkey, "1")
                            If importOPDT.Rows.Count > 0 Then
                                If Array.IndexOf(missingFile, "ODX") = -1 Then
                                    ImportODX()
                                End If

                                If Array.IndexOf(missingFile, "OOP") = -1 Then
                                    ImportOOP()
                                End If

                                If Array.IndexOf(missingFile, "ORF") = -1 Then
                                    ImportORF()
                                End If
                            End If
                        End If
                    End If

                    If imORF Then
                        ' The OPD tables are read a second time with person_type "3", and
                        ' importOPDT is replaced with the rows for key "3".
                        person_type = "3"
                        If Array.IndexOf(missingFile, "OPD") = -1 Then
                            ImportOPD()

                            importOPDT = ClsBusiness.Lc_Business.SearchM12WithImportKey(importkey, "3")
                            If importOPDT.Rows.Count > 0 Then
                                If Array.IndexOf(missingFile, "ODX") = -1 Then
                                    ImportODX()
                                End If

                                If Array.IndexOf(missingFile, "OOP") = -1 Then
                                    ImportOOP()
                                End If

                                If Array.IndexOf(missingFile, "ORF") = -1 Then
                                    ImportORF()
                                End If
                            End If
                        End If

                    End If

                    ' Either result table can still be Nothing if its branch was skipped; loading
                    ' it here keeps the count check and the final message from failing.
                    If importIPDT Is Nothing Then importIPDT = ClsBusiness.Lc_Business.SearchM12WithImportKey(importkey, "2")
                    If importOPDT Is Nothing Then importOPDT = ClsBusiness.Lc_Business.SearchM12WithImportKey(importkey, "1")

                    If importIPDT.Rows.Count + importOPDT.Rows.Count > 0 Then

                        If Array.IndexOf(missingFile, "AER") = -1 Then
                            ImportAER()
                        End If

                        If Array.IndexOf(missingFile, "ADP") = -1 Then
                            ImportADP()
                        End If

                        If Array.IndexOf(missingFile, "DRU") = -1 Then
                            ImportDRU()
                        End If

                        ' CHA and CHT are imported together, and only if both files are present.
                        If Array.IndexOf(missingFile, "CHA") = -1 And Array.IndexOf(missingFile, "CHT") = -1 Then
                            ImportCHA()
                            ImportCHT()
                        End If
                    End If


                Else 'NO REQUIRED FILES
                    MessageBox.Show("ไม่พบไฟล์")
                    Exit Sub
                End If
                Me.Cursor = Cursors.Hand
                ' Reports file counts against rows found in the database for this importkey; when
                ' ORF was imported, the outpatient figure comes from the key "3" query.
                MessageBox.Show("นำเข้าข้อมูลเสร็จเรียบร้อย" & vbNewLine & _
                                "ข้อมูลผู้ป่วยในจากไฟล์จำนวน " & ipdCount & vbNewLine & _
                                "นำเข้าได้ " & importIPDT.Rows.Count & vbNewLine & _
                                "ข้อมูลผู้ป่วยนอกจากไฟล์จำนวน " & opdcount & vbNewLine & _
                                "นำเข้าได้ " & importOPDT.Rows.Count _
                               )

                Call endProgress()
            Catch ex As Exception
                MessageBox.Show("เกิดข้อผิดพลาดในการนำเข้าข้อมูล" & vbNewLine & ex.ToString())
                ' Exit Sub still runs the outer Finally, so the connection is closed and the
                ' cursor reset on every path.
                Exit Sub
            End Try

        Finally
            If Not CNdbf Is Nothing Then
                CNdbf.Close()
            End If
            Me.Cursor = Cursors.Hand
        End Try
    End Sub

    ''' <summary>
    ''' Reads the schema of the INS table and rejects the import when its INSCL column holds fewer
    ''' than 3 characters. Needs CNdbf, chkFileList and fileListUC set beforehand. Any exception is
    ''' shown and the function then returns the Boolean default, False.
    ''' </summary>
    Private Function ValidateFormat() As Boolean
        'CHECK STRUCTURE OF DBFs
        Dim comm As New OleDbCommand
        Dim fileName As String
        Dim search() As DataRow

        anIns = False
        seqIns = False

        Try
            Try

                ' Finds the real INS file name through the shared index of the two arrays; if no
                ' INS file exists, the index -1 throws and the function returns False.
                fileName = System.IO.Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "INS")))

                'CHECK INS LENGTH
                DTdbf = New DataTable

                CNdbf.Open()
                comm.Connection = CNdbf
                comm.CommandText = "SELECT * FROM " & fileName
                ' KeyInfo makes GetSchemaTable fill ColumnSize, which the INSCL check reads.
                Using reader As OleDbDataReader = comm.ExecuteReader(CommandBehavior.KeyInfo)
                    DTdbf = reader.GetSchemaTable

                    search = DTdbf.Select("ColumnName = 'INSCL'")
                    If search.Length > 0 Then
                        If clsFunction.CastInt(search(0).Item("ColumnSize").ToString) < 3 Then
                            MsgBox(String.Format("ไม่สามารถนำเข้าข้อมูลได้เนื่องจากโครงสร้างข้อมูลไม่ถูกต้อง ฟิลด์ INSCL ในแฟ้ม {0} มีขนาดน้อยกว่า 3", fileName))
                            Return False
                        End If
                    End If

                    ' SEQ and AN are optional, and their presence is only recorded in seqIns and
                    ' anIns.
                    search = DTdbf.Select("ColumnName = 'SEQ'")
                    If search.Length > 0 Then
                        seqIns = True
                    End If

                    search = DTdbf.Select("ColumnName = 'AN'")
                    If search.Length > 0 Then
                        anIns = True
                    End If
                End Using

                Return True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "ValidateFormat")
            End Try
        Finally

        End Try
    End Function

End Class
