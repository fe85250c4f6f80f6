' Manages the attachment files of one claim: on load it reads the size limit from the config table
' and, if the shared EclaimModule.attachment list is still Nothing, fills it from files in
' attachPath. The ListView shows the newName of every entry not flagged delete, and it is matched
' back to list entries by that name. Adding a file checks its size, generates a name and appends
' to both the list and the view. Removal only sets the delete flag. Because the list is created
' only when Nothing, reopening the form reuses its pending additions and flags.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common

Public Class frmAttachment
    Private _eclaim_no As String
    Property Eclaim_no() As String
        Get
            Return _eclaim_no
        End Get
        Set(ByVal value As String)
            ' A null or empty claim number becomes eleven zeros, so the file name pattern and
            ' generated names always contain a claim part.
            If String.IsNullOrEmpty(value) Then value = "00000000000"
            _eclaim_no = value
        End Set
    End Property
    Private limitSize As Integer
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The limit is in kilobytes and feeds both the label and the size check in
            ' btnAttach_Click.
            limitSize = clsFunction.CastInt(ClsBusiness.Lc_Business.ExecuteValue("select configval from l_config where configkey='ATTACHSIZE' "))
            lblLimitSize.Text = limitSize & "KB"

            If (EclaimModule.attachment Is Nothing) Then
                EclaimModule.attachment = New List(Of EclaimAttachment)
                ' Matches files starting with the first five characters of the hospital code, an
                ' underscore and the claim number, e.g. "12345_00000000001*".
                Dim fileEntries As String() = System.IO.Directory.GetFiles(EclaimModule.attachPath, _
                    ClsVariableShare.Win_HCODE.Substring(0, 5) & "_" & Eclaim_no & "*")

                For Each fileName As String In fileEntries
                    Dim att As New EclaimAttachment(fileName)
                    EclaimModule.attachment.Add(att)
                Next

            End If

            For Each att As EclaimAttachment In EclaimModule.attachment
                ' Entries flagged delete stay in the shared list but are hidden here.
                If Not att.delete Then ListView1.Items.Add(att.newName)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Starts signalled; LoadLV1Images resets it before starting the worker thread and DoLoadLv
    ''' sets it again after assigning every item's icon.
    ''' </summary>
    Private Shared Event1 As New Threading.ManualResetEvent(True)

    Private Sub LoadLV1Images()
        Dim subt As Threading.Thread = New Threading.Thread(AddressOf DoLoadLv)
        subt.SetApartmentState(Threading.ApartmentState.STA)
        Event1.Reset()
        subt.Start()
    End Sub

    Private Sub DoLoadLv()
        'this will be executed in the new thread
        For Each item As ListViewItem In ListView1.Items
            'Assign an icon to each item
            With item
                Dim cShitem As ExpTreeLib.CShItem = CType(.Tag, ExpTreeLib.CShItem)
                Dim iIconIndex As Integer = ExpTreeLib.SystemImageListManager.GetIconIndex(cShitem, False, False)
                .Tag = cShitem
                item.ImageIndex = iIconIndex
            End With

            'Continue with other items
        Next
        Event1.Set()
    End Sub


    Private Sub ListView1_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ItemActivate
        ' A name that exists in attachPath is opened directly; otherwise the attachment whose
        ' newName matches is found and its source file is opened.
        If (System.IO.File.Exists(EclaimModule.attachPath & ListView1.SelectedItems(0).Text)) Then
            Process.Start(EclaimModule.attachPath & ListView1.SelectedItems(0).Text)
        Else
            For Each att As EclaimAttachment In EclaimModule.attachment
                If att.newName = ListView1.SelectedItems(0).Text Then
                    Process.Start(att.file.FullName)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub btnAttach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAttach.Click
        Dim strFilePath As String
        Dim strFileName As String
        Dim fDialog As New OpenFileDialog
        fDialog.Filter = "Images/pdf|*.png;*.jpg;*.pdf"
        If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK And fDialog.FileName <> "" Then
            ' The limit is converted to bytes, e.g. 500 KB allows up to 512000 bytes. A larger
            ' file is refused with a message showing the limit.
            If New IO.FileInfo(fDialog.FileName).Length > 1024 * limitSize Then
                MessageBox.Show("ขนาดไฟล์เกินที่กำหนด (" & limitSize & "KB)")
                Exit Sub
            End If
            strFilePath = System.IO.Path.GetDirectoryName(fDialog.FileName)
            ' Ticks keep names unique per attachment, e.g. "12345_00000000001_<ticks>.pdf", and
            ' the prefix matches the load-time search pattern.
            strFileName = ClsVariableShare.Win_HCODE.Substring(0, 5) & "_" & Eclaim_no & "_" & Now.Ticks.ToString & System.IO.Path.GetExtension(fDialog.FileName)
            Dim att As New EclaimAttachment(fDialog.FileName)
            att.newName = strFileName
            EclaimModule.attachment.Add(att)
            ListView1.Items.Add(strFileName)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        removeselect()
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete Then removeselect()
    End Sub

    Private Sub removeselect()
        ' Only the first selected item is handled; every list entry with that name is flagged,
        ' then the item leaves the view.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub
        For Each att As EclaimAttachment In EclaimModule.attachment
            If att.newName = ListView1.SelectedItems(0).Text Then
                att.delete = True
            End If
        Next
        ListView1.SelectedItems(0).Remove()
    End Sub

End Class
