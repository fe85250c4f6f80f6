' Searches stored records by ID card number, HN, AN, date range and status, shows the matches in a
' paged list view, and lets the user open one record or delete records. Load points data access at
' the configured database and builds the columns. The search button fills Lc_SearchData, fills the
' page combo and draws page 1 through DisplayData. Paging, opening and deleting all index into
' that same table using pageSize, so table rows and list rows must stay aligned. SetPERSON_TYPE
' must be set before the form loads, because Load reads it only once to choose the layout.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity

Public Class frmSearchData12Files

#Region " Variable Public "
    ''' <summary>
    ''' ให้ค่าไว้สำหรับค้นหาข้อมูลว่าเป็น ชนิดไหนผป. OPD = 1  IPD=2, OPPRE=9
    ''' ถ้าไม่ให้ค่า จะทำการค้นหาทั้งหมด
    ''' </summary>
    Dim Lc_PERSON_TYPE As String = ""
    ''' <summary>
    ''' The value is also passed to both searches as the person type filter, and "2" switches Load
    ''' to the layout with AN enabled.
    ''' </summary>
    Friend WriteOnly Property SetPERSON_TYPE() As String
        Set(ByVal value As String)
            Lc_PERSON_TYPE = value
        End Set
    End Property

    ''' <summary>
    ''' ให้ค่าไว้สำหรับค้นหาข้อมูลว่าเป็น ชนิดไหนเกี่ยวกับ เภสัช =9, บริการ
    ''' </summary>
    Dim Lc_SVC_TYPE As String = ""
    ''' <summary>
    ''' Read at each search: "9" sends the search to the OPREFER query, and any other value uses the
    ''' general query with an empty last argument.
    ''' </summary>
    Friend WriteOnly Property SetSVC_TYPE() As String
        Set(ByVal value As String)
            Lc_SVC_TYPE = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the full result of the last search. DisplayData shows slices of it, the double-click
    ''' handler hands it on, and single deletes remove rows from it at absolute positions.
    ''' </summary>
    Dim Lc_SearchData As DataTable
#End Region

    Private Sub frmSearchData12Files_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet = Nothing

        Dim Str() As String = Nothing
        Try

            ' Sets the database type and path before any query on this form runs.
            clsDataAccess.Lc_DataAcc.TypeDB = WinApp_DBType
            WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = WinApp_DBPath

            ' Used as a width multiplier. A value of 0 gives zero-width AN and discharge columns,
            ' so they are hidden but still exist, and subitem positions stay the same for every
            ' person type.
            Dim intForIPD As Integer

            If Lc_PERSON_TYPE = "2" Then
                'ผุ้ป่วยใน ให้ค้นหาโดย AN
                txtAN.Enabled = True
                lblDateType.Text = "วันที่จำหน่าย :"
                intForIPD = 1
            Else
                txtAN.Enabled = False
                lblDateType.Text = "วันที่รับรักษา :"
                intForIPD = 0
            End If

            With lsvResult
                .Columns.Add("ID", 50, HorizontalAlignment.Left)
                .Columns.Add("เลขที่บัตรประชาชน", 120, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ HN", 70, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ AN", 70 * intForIPD, HorizontalAlignment.Left)
                .Columns.Add("ชื่อผู้ป่วย", 150, HorizontalAlignment.Left)
                .Columns.Add("วันที่รับรักษา", 100, HorizontalAlignment.Left)
                .Columns.Add("เวลารับรักษา", 100, HorizontalAlignment.Left)
                .Columns.Add("วันที่จำหน่าย", 100 * intForIPD, HorizontalAlignment.Left)
                .Columns.Add("เวลาจำหน่าย", 100 * intForIPD, HorizontalAlignment.Left)
                .Columns.Add("ประเภทผู้ป่วย", 100, HorizontalAlignment.Left)
            End With

        Catch ex As Exception
        End Try
    End Sub

#Region " Command Button "
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdSearchData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchData.Click

        Try

            Dim ds As New DataSet
            Dim S_syn As String = ""
            Dim S_mult As String = ""
            Dim S_nchw As String = ""
            Dim S_idc As String = ""

            Dim HN As String = ""
            Dim AN As String = ""
            Dim DateFrom As String = ""
            Dim DateTo As String = ""
            Dim PERSON_TYPE As String = ""
            Dim DUPLICATED As String = ""

            '- - - เลขประจำตัวประชาชน - - -'
            S_idc = txtID_Card.Text
            ' An empty date picker leaves the bound as an empty string instead of converting it.
            If Not date1.IsNullDate Then DateFrom = clsFunction.DateofStr(date1.Text)
            If Not date2.IsNullDate Then DateTo = clsFunction.DateofStr(date2.Text)
            PERSON_TYPE = Lc_PERSON_TYPE

            HN = txtHN.Text
            AN = txtAN.Text
            ' Index 0 leaves DUPLICATED empty. Higher indexes shift down by one, so index 1 sends
            ' "0" and index 2 sends "1".
            If cbostatus.SelectedIndex > 0 Then DUPLICATED = CStr(cbostatus.SelectedIndex - 1)

            If Lc_SVC_TYPE = "9" Then
                Lc_SearchData = ClsBusiness.Lc_Business.searchDataTable_M_12_REGISTERDATA_OPREFER(HN, AN, DateFrom, DateTo, S_idc, PERSON_TYPE, DUPLICATED)
            Else
                Lc_SearchData = ClsBusiness.Lc_Business.searchDataTable_M_12_REGISTERDATA(HN, AN, DateFrom, DateTo, S_idc, PERSON_TYPE, DUPLICATED, "")
            End If

            ' The page combo is rebuilt on every search, so old page numbers never point past the
            ' new table.
            cboPage.Items.Clear()
            cboPage.Enabled = False
            lblResultCount.Text = "ผลการค้นหา " & CStr(Lc_SearchData.Rows.Count) & " รายการ"

            If Lc_SearchData.Rows.Count <> 0 Then
                ' Page count is the row count divided by the page size, rounded up. For example,
                ' 2500 rows give 3 pages.
                Dim intPageCount As Integer = CInt(Math.Ceiling(Lc_SearchData.Rows.Count / pageSize))
                For intPage As Integer = 1 To intPageCount
                    cboPage.Items.Add(intPage)
                Next
                ' The combo is enabled only when there are two or more pages. With a single page
                ' SelectedIndex stays -1, which the open and delete handlers treat as page 0.
                If cboPage.Items.Count > 1 Then
                    cboPage.SelectedIndex = 0
                    cboPage.Enabled = True
                End If
                Call DisplayData(Lc_SearchData, 1)
            Else
                MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา ", "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtID_Card.Focus()
                txtID_Card.SelectAll()
                lsvResult.Items.Clear()
            End If

            ds.Dispose()

        Catch ex As Exception
            ' On failure the list and pages are cleared, so rows from an earlier search are not
            ' left on screen.
            lsvResult.Items.Clear()
            cboPage.Items.Clear()
            cboPage.Enabled = False
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region " Private Function "
    ''' <summary>
    ''' Draws one page, where page numbers start at 1. With pageSize 1000 and 2500 rows, page 3
    ''' gives startRow 2000, and endRow 3000 is cut to 2500, so rows 2000 to 2499 are shown.
    ''' </summary>
    Private Sub DisplayData(ByVal ds As DataTable, ByVal page As Integer)

        Dim Str() As String = Nothing
        Dim ID_ As String = ""
        Dim PID_ As String = "" '---cid = pid'
        Dim HN_ As String = ""
        Dim AN_ As String = ""
        Dim NAMEPAT_ As String = ""
        Dim DATEADM_ As String = ""
        Dim TIMEADM_ As String = ""
        Dim DATEDSC_ As String = ""
        Dim TIMEDSC_ As String = ""

        Dim PERSON_TYPE_ As String = ""
        Dim STATUS_ As String = ""

        Dim fname_M_ASSESS As String = ""
        Dim lname_M_ASSESS As String = ""

        Dim startRow As Long = pageSize * (page - 1)
        Dim endRow As Long = pageSize * page

        Try

            If endRow > ds.Rows.Count Then endRow = ds.Rows.Count
            lsvResult.Items.Clear()
            For pointer As Integer = CInt(startRow) To CInt(endRow - 1)

                ID_ = ds.Rows(pointer).Item("ID").ToString
                PID_ = ds.Rows(pointer).Item("PID").ToString
                HN_ = ds.Rows(pointer).Item("HN").ToString
                ' Blank HN or AN values are shown as "-".
                If HN_ = "" Then HN_ = "-"
                AN_ = ds.Rows(pointer).Item("AN").ToString
                If AN_ = "" Then AN_ = "-"

                NAMEPAT_ = ds.Rows(pointer).Item("NAMEPAT").ToString
                ' When NAMEPAT is blank, the name is built from FNAME and LNAME.
                If NAMEPAT_.Trim = "" Then NAMEPAT_ = ds.Rows(pointer).Item("FNAME").ToString & " " & ds.Rows(pointer).Item("LNAME").ToString

                DATEADM_ = clsFunction.StrofDate(ds.Rows(pointer).Item("DATEADM").ToString)

                TIMEADM_ = ds.Rows(pointer).Item("TIMEADM").ToString
                If TIMEADM_ = "" Then
                    TIMEADM_ = "-"
                Else
                    ' The first two characters are taken as hours and the next two as minutes, so
                    ' "0930" becomes "09:30".
                    TIMEADM_ = Mid(TIMEADM_, 1, 2) & ":" & Mid(TIMEADM_, 3, 2)
                End If


                DATEDSC_ = clsFunction.StrofDate(ds.Rows(pointer).Item("DATEDSC").ToString)
                If DATEDSC_ = "" Then DATEDSC_ = "-"

                TIMEDSC_ = ds.Rows(pointer).Item("TIMEDSC").ToString
                If TIMEDSC_ = "" Then
                    TIMEDSC_ = "-"
                Else
                    TIMEDSC_ = Mid(TIMEDSC_, 1, 2) & ":" & Mid(TIMEDSC_, 3, 2)
                End If

                PERSON_TYPE_ = ds.Rows(pointer).Item("PERSON_TYPE").ToString
                ' Any person type other than "1" or "2" is labelled OPF.
                If PERSON_TYPE_ = "1" Then
                    PERSON_TYPE_ = "OPD"
                ElseIf PERSON_TYPE_ = "2" Then
                    PERSON_TYPE_ = "IPD"
                Else
                    PERSON_TYPE_ = "OPF"
                End If

                STATUS_ = ds.Rows(pointer).Item("STATUS").ToString


                ' The ten values follow the column order set in Load. STATUS is not a column and
                ' shows only through the row colour.
                Str = New String() {ID_, PID_, HN_, AN_, NAMEPAT_, DATEADM_, TIMEADM_, DATEDSC_, TIMEDSC_, PERSON_TYPE_}

                Dim MyItem As New ListViewItem(Str)

                'สีพื้น เขียว สถานะบันทึกแล้ว
                If STATUS_ = "1" Then MyItem.BackColor = Color.LightGreen

                lsvResult.Items.Add(MyItem)

            Next

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Enter moves focus through the fields: ID card, HN, AN (or status), status, date from, date
    ''' to, then the search button.
    ''' </summary>
    Private Sub txtID_Card_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID_Card.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtHN.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtHN_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHN.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Focus returns False when txtAN is disabled for non-IPD searches, so focus skips to
            ' the status combo.
            If Not txtAN.Focus() Then
                cbostatus.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles DoubleClick. It copies the selected record's ID, PID and HN into application-wide
    ''' variables and passes on the whole result table for navigation.
    ''' </summary>
    Private Sub lsvResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvResult.DoubleClick
        Try
            Dim MyItem As ListViewItem

            For j As Integer = 0 To lsvResult.SelectedItems.Count - 1
                MyItem = lsvResult.SelectedItems.Item(j)
                'รหัส
                WinApp_12FID = MyItem.SubItems(0).Text
                WinApp_Pid = MyItem.SubItems(1).Text
                WinApp_HN = MyItem.SubItems(2).Text
                WinApp_DSForQuickNav = Lc_SearchData
            Next

            ' Clears the claim number and sets the search flag before the form closes.
            WinApp_ClaimNo = ""
            WinApp_Search = True

            If Not Lc_SearchData Is Nothing Then
                If Lc_SearchData.Rows.Count <> 0 Then
                    WinApp_DSForQuickNav = Lc_SearchData
                    Dim page As Integer = cboPage.SelectedIndex
                    If page = -1 Then page = 0
                    ' The combo index starts at 0 while DisplayData pages start at 1, so the index
                    ' multiplied by pageSize gives the page offset. For example, the third item
                    ' shown on page 2 gives 2 + 1000 * 1 = 1002.
                    WinApp_SelectedRow = CType(lsvResult.SelectedIndices(0), Integer) + pageSize * clsFunction.CastInt(page)
                End If
            End If

            ' Closing the form returns control to the caller, which reads the values set above.
            Me.Close()

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the selected records after the user confirms, through the business layer by ID taken
    ''' from subitem 0.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        If lsvResult.Items.Count = 0 Then Exit Sub
        Dim l_Item As ListViewItem

        If MessageBox.Show("คุณต้องการที่จะลบข้อมูลใช่หรือไม่", _
         "ยืนยัน", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

            Dim page As Integer = cboPage.SelectedIndex
            If page = -1 Then page = 0
            For Each l_Item In lsvResult.SelectedItems
                clsBusinessEntity.Lc_BusinessEntity.DeleteM12Data(l_Item.SubItems(0).Text, True)
                ' The row is removed from Lc_SearchData at its absolute position, list index plus
                ' pageSize times the page index, so later paging still lines up with the list.
                Lc_SearchData.Rows.RemoveAt(l_Item.Index + pageSize * page)
                lsvResult.Items.Remove(l_Item)
                lsvResult.Update()
            Next
        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' One page size is shared by the page count, DisplayData's row range and the absolute row
    ''' offsets in the open and delete handlers.
    ''' </summary>
    Private Const pageSize As Integer = 1000


    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user picks a page, so setting SelectedIndex to
    ''' 0 in the search does not redraw. The item text is the page number, starting at 1.
    ''' </summary>
    Private Sub cboPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPage.SelectionChangeCommitted
        DisplayData(Lc_SearchData, CInt(cboPage.SelectedItem.ToString))
    End Sub

    Private Sub date1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles date1.KeyDown
        If e.KeyCode = Keys.Enter Then
            date2.Focus()
        End If
    End Sub

    Private Sub date2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles date2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdSearchData.Focus()
        End If
    End Sub

    Private Sub cbostatus_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbostatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            date1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Deletes every row in the search result, not just the page shown, sending IDs to the business
    ''' layer in batches of 100.
    ''' </summary>
    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click
        If lsvResult.Items.Count = 0 Then Exit Sub

        Dim arr As ArrayList
        Dim loops As Integer
        If MessageBox.Show("คุณต้องการที่จะลบข้อมูลทั้งหมดใช่หรือไม่", _
         "ยืนยัน", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

            arr = New ArrayList
            loops = 0

            For Each r As DataRow In Lc_SearchData.Rows
                Dim s As String = r("id").ToString()
                arr.Add(s)
                loops = loops + 1
                ' For example, 250 rows give two full batches of 100 inside the loop, and the
                ' remaining 50 are sent after it.
                If loops = 100 Then
                    clsBusinessEntity.Lc_BusinessEntity.DeleteM12Data(DirectCast(arr.ToArray(GetType(String)), String()))
                    arr.Clear()
                    loops = 0
                End If
            Next

            Cursor = Cursors.WaitCursor

            ' Sends the last partial batch, which holds fewer than 100 IDs.
            If arr.Count > 0 Then
                clsBusinessEntity.Lc_BusinessEntity.DeleteM12Data(DirectCast(arr.ToArray(GetType(String)), String()))
            End If

            ' The list and page combo are emptied, so a new search is needed to show data again.
            lsvResult.Items.Clear()
            Cursor = Cursors.Default

            cboPage.Items.Clear()
            cboPage.Enabled = False

        End If
    End Sub
End Class
