' Searches registered claim records using the form's filters and shows them in a list view, up to
' 1000 rows per page. It hands the chosen record back through ClsVariableShare and then closes.
' SetPERSON_TYPE must be set before the form loads, because Load picks the column layout from it
' and DisplayData builds each row's cells in that same order. cmdSearchData_Click fills
' Lc_SearchData and the page combo, and cboPage and DisplayData then read that table page by page.
' The double-click and delete handlers turn a list index back into a table row as list index plus
' 1000 times the page index. Deletes remove records and their attachments, then drop them from
' both the table and the list.
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.DataAccess


Public Class frmSearchDataOPDandIPD

    ''' <summary>
    ''' Person type given through SetPERSON_TYPE. "2" selects the layout with AN and discharge
    ''' date/time columns; any other value, including the initial empty string, selects the shorter
    ''' layout.
    ''' </summary>
    Dim Lc_PERSON_TYPE As String = ""
    Dim demand_claim As String = ""
    ''' <summary>
    ''' Rows of the last search, shared by paging, deletes and the quick-navigation handoff. It
    ''' stays Nothing until the first search, which is why the close and double-click handlers check
    ''' it.
    ''' </summary>
    Dim Lc_SearchData As DataTable
    ''' <summary>
    ''' Rows per list page. It is also the multiplier that turns a list index on the current page
    ''' into a row index of Lc_SearchData.
    ''' </summary>
    Const pageSize = 1000

    Friend WriteOnly Property SetPERSON_TYPE() As String
        Set(ByVal value As String)
            Lc_PERSON_TYPE = value
            ' Hiding cboAE also turns off the demand-claim lookup in cmdSearchData_Click, because
            ' that lookup only runs while cboAE.Visible is True.
            If Lc_PERSON_TYPE = "2" Then
                lblAE.Hide()
                cboAE.Hide()
            End If
        End Set
    End Property

    Private Sub frmSearchDataOPDandIPD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ds As DataSet = Nothing
            Dim xParam() As String = Nothing

            ' Points the data access layer at the configured database type and path before any
            ' query on this form runs.
            _eClaim.Framework.DataAccess.clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            cboStatus.SelectedIndex = 0
            cboAE.SelectedIndex = 0
            ComboInscl1.Enable_Selectall() = True 'สิทธิประโยชน์
            ComboInscl1.SelectedIndex = 0 'สิทธิประโยชน์

            ' Columns must stay in the same order as the xParam arrays in DisplayData. The
            ' double-click handler reads claim number, PID and HN from subitems 0, 3 and 7, which
            ' are in the same place in both layouts.
            If Lc_PERSON_TYPE = "2" Then
                lblDateType.Text = "วันที่จำหน่าย :"
                With lsvResult
                    .Columns.Add("ClaimNo", 80, HorizontalAlignment.Left)
                    ' Width 0 hides this column, but each row still stores its HCODE value here.
                    .Columns.Add("หน่วยบริการ", 0, HorizontalAlignment.Left) 'ไม่ได้ใช้ แต่เอาไว้เก็บค่าเพื่อรองรับ Mouse Dbclick ของสิทธ์ไม่เลือก
                    .Columns.Add("สิทธิประโยชน์", 80, HorizontalAlignment.Center) 'ไม่ได้ใช้ แต่เอาไว้เก็บค่าเพื่อรองรับ Mouse Dbclick ของสิทธ์ไม่เลือก
                    .Columns.Add("เลขที่บัตรประชาชน", 110, HorizontalAlignment.Left)
                    .Columns.Add("คำนำหน้า", 60, HorizontalAlignment.Left)
                    .Columns.Add("ชื่อผู้ป่วย", 110, HorizontalAlignment.Left)
                    .Columns.Add("นามสกุลผู้ป่วย", 110, HorizontalAlignment.Left)
                    .Columns.Add("เลขที่ HN", 85, HorizontalAlignment.Left)
                    .Columns.Add("เลขที่ AN", 85, HorizontalAlignment.Left)
                    .Columns.Add("วันที่รับรักษา", 75, HorizontalAlignment.Left)
                    .Columns.Add("เวลารับรักษา", 75, HorizontalAlignment.Center)
                    .Columns.Add("วันที่จำหน่าย", 75, HorizontalAlignment.Left)
                    .Columns.Add("เวลาจำหน่าย", 75, HorizontalAlignment.Center)
                    .Columns.Add("ประเภทผู้ป่วย", 80, HorizontalAlignment.Center)
                    .Columns.Add("สถานะข้อมูล", 150, HorizontalAlignment.Left)
                    .Columns.Add("REP", 90, HorizontalAlignment.Left)
                    .Columns.Add("เลขที่พึงรับ", 90, HorizontalAlignment.Left)
                    .Columns.Add("เลขที่พึงจ่าย", 90, HorizontalAlignment.Left)
                End With
            Else
                ' A disabled AN box makes txtAN.Focus() return False in txtHN_KeyDown, so Enter on
                ' HN goes to the claim code instead.
                txtAN.Enabled = False
                lblDateType.Text = "วันที่เข้ารับบริการ:"
                With lsvResult
                    .Columns.Add("ClaimNo", 80, HorizontalAlignment.Left)
                    .Columns.Add("หน่วยบริการ", 0, HorizontalAlignment.Left) 'ไม่ได้ใช้ แต่เอาไว้เก็บค่าเพื่อรองรับ Mouse Dbclick ของสิทธ์ไม่เลือก
                    .Columns.Add("สิทธิประโยชน์", 80, HorizontalAlignment.Center) 'ไม่ได้ใช้ แต่เอาไว้เก็บค่าเพื่อรองรับ Mouse Dbclick ของสิทธ์ไม่เลือก
                    .Columns.Add("เลขที่บัตรประชาชน", 110, HorizontalAlignment.Left)
                    .Columns.Add("คำนำหน้า", 60, HorizontalAlignment.Left)
                    .Columns.Add("ชื่อผู้ป่วย", 110, HorizontalAlignment.Left)
                    .Columns.Add("นามสกุลผู้ป่วย", 110, HorizontalAlignment.Left)
                    .Columns.Add("เลขที่ HN", 85, HorizontalAlignment.Left)
                    .Columns.Add("วันที่รับรักษา", 75, HorizontalAlignment.Left)
                    .Columns.Add("เวลารับรักษา", 75, HorizontalAlignment.Center)
                    .Columns.Add("ประเภทผู้ป่วย", 80, HorizontalAlignment.Center)
                    .Columns.Add("สถานะข้อมูล", 150, HorizontalAlignment.Left)
                    .Columns.Add("REP", 90, HorizontalAlignment.Left)
                    .Columns.Add("เลขที่พึงรับ", 90, HorizontalAlignment.Left)
                    .Columns.Add("เลขที่พึงจ่าย", 90, HorizontalAlignment.Left)
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            ' On close, the whole result set is handed to quick navigation starting at row 0, but
            ' only when the last search returned rows.
            If Lc_SearchData IsNot Nothing Then
                If Lc_SearchData.Rows.Count <> 0 Then
                    ClsVariableShare.WinApp_DSForQuickNav = Lc_SearchData
                    ClsVariableShare.WinApp_SelectedRow = 0
                End If
            End If
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdSearchData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchData.Click
        Dim ds As DataSet = Nothing
        Dim xParam() As String = Nothing
        ds = New DataSet()

        Dim op_action As String = ""
        Dim op_The_One_id As String = ""
        Dim op_Order_id As String = ""
        Dim op_Initials_name As String = ""
        Dim op_person_id As String = ""
        Dim op_fname As String = ""
        Dim op_lname As String = ""
        Dim op_hn As String = ""
        Dim op_Date_admit1 As String = ""
        Dim op_Date_admit2 As String = ""
        Dim op_Date_serv As String = ""
        Dim op_Eclaim_no As String = ""
        Dim op_status As String = ""
        Dim op_Person_type As String = ""
        Dim op_dateDisC As String = ""
        Dim op_Date_Disch As String = ""
        Dim op_time_disch As String = ""
        Dim op_gender As String = ""
        Dim op_an As String = ""
        Dim op_REP As String = ""
        Dim op_inscl As String = ""
        Dim op_From_no_recno As String = ""
        Dim op_From_no_resno As String = ""
        Dim op_DEMAND_CLAIM As String = ""

        Try

            ' The status code is the first character of the selected item, so an item beginning
            ' with "2" gives "2". The "ทั้งหมด" entry or an empty selection leaves op_status
            ' empty.
            If ((cboStatus.SelectedItem <> "ทั้งหมด") And (cboStatus.SelectedItem <> "")) Then
                op_status = cboStatus.SelectedItem.Substring(0, 1)
            End If

            ' Delete-all is enabled only when filtering on status "0" or "2". Any other status, or
            ' no status filter, disables it.
            If (op_status = "0" Or op_status = "2") Then
                cmdDeleteAll.Enabled = True
            Else
                cmdDeleteAll.Enabled = False
            End If

            op_person_id = txtID_Card.Text
            ' A date bound is passed only when its control holds a date; otherwise it stays an
            ' empty string.
            If date1.IsNullDate = False Then
                op_Date_admit1 = clsFunction.DateofStr(date1.Text)
            End If

            If date2.IsNullDate = False Then
                op_Date_admit2 = clsFunction.DateofStr(date2.Text)
            End If
            op_Eclaim_no = txtClaimCode.Text
            op_Person_type = Lc_PERSON_TYPE
            op_hn = txtHN.Text
            op_an = txtAN.Text
            op_REP = txtREP.Text
            ' The demand claim is looked up from the AE index and the privilege code before the
            ' first space of the selected item, so "A1 text" gives "A1". If the lookup returns no
            ' rows, op_DEMAND_CLAIM stays empty.
            If cboAE.Visible = True Then

                Dim dtTableMasterDEMANDNO As DataTable = ClsBusiness.Lc_Business.CheckTableDEMAND(cboAE.SelectedIndex, "", ComboInscl1.SelectedItem.ToString.Split(" ")(0))
                If dtTableMasterDEMANDNO.Rows.Count <> 0 Then
                    op_DEMAND_CLAIM = dtTableMasterDEMANDNO.Rows(0)("DEMAND_CLAIM").ToString
                End If
            End If

            ' The new result replaces Lc_SearchData. The page combo is cleared and disabled so
            ' that pages from the previous search do not remain.
            Lc_SearchData = ClsBusiness.Lc_Business.SearchDataTable_M_REGISTERDATA(op_DEMAND_CLAIM, op_person_id, op_hn, op_an, op_Date_admit1, op_Date_admit2, op_Eclaim_no, op_status, op_Person_type, op_REP, ComboInscl1.Right_id)
            cboPage.Items.Clear()
            cboPage.Enabled = False
            lblResultCount.Text = "ผลการค้นหา " & Lc_SearchData.Rows.Count & " รายการ"

            If (Lc_SearchData.Rows.Count <> 0) Then
                ' Page count is rows divided by 1000, rounded up. For example, 2500 rows gives 3
                ' pages.
                Dim pages As Integer = Math.Ceiling(Lc_SearchData.Rows.Count / pageSize)
                For i As Integer = 1 To pages
                    cboPage.Items.Add(i)
                Next

                ' The combo is only selected and enabled when there is more than one page. With a
                ' single page it keeps SelectedIndex -1, which is why the other handlers treat -1
                ' as page 0.
                If cboPage.Items.Count > 1 Then
                    cboPage.SelectedIndex = 0
                    cboPage.Enabled = True
                End If
                DisplayData(Lc_SearchData, 1)
            Else
                MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา ", "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtID_Card.Focus()
                txtID_Card.SelectAll()
                ' With no rows the list is cleared. Lc_SearchData then holds an empty table, so
                ' close and double-click skip the handoff.
                lsvResult.Items.Clear()
            End If
            ds.Dispose()
            ds = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' This handles SelectionChangeCommitted, so it runs only when the user picks a page, not when
    ''' the search sets SelectedIndex to 0. Items are the page numbers 1 to n.
    ''' </summary>
    Private Sub cboPage_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPage.SelectionChangeCommitted
        DisplayData(Lc_SearchData, CInt(cboPage.SelectedItem.ToString))
    End Sub

    ''' <summary>
    ''' Fills the list with the rows of 1-based page `page`. Each row becomes a ListViewItem whose
    ''' subitems follow the column order set up in Load.
    ''' </summary>
    Private Sub DisplayData(dt As DataTable, page As Integer)
        Dim xParam() As String = Nothing
        Dim cnt As Int32
        Dim Eclaim_no As String = ""
        Dim Fund_code As String = ""
        Dim Person_id As String = ""
        Dim op_Order_id As String = ""
        Dim op_Initials_name As String = ""
        Dim op_person_id As String = ""
        Dim Hn As String = ""
        Dim An As String = ""
        Dim op_Date_admit1 As String = ""
        Dim op_Date_admit2 As String = ""
        Dim op_Date_serv As String = ""
        Dim op_Eclaim_no As String = ""
        Dim Status As String = ""
        Dim op_status As String = ""
        Dim REP_NO As String = ""
        Dim op_Person_type As String = ""
        Dim op_dateDisC As String = ""
        Dim op_Date_Disch As String = ""
        Dim op_time_disch As String = ""
        Dim op_gender As String = ""
        Dim Titles As String = ""
        Dim Fname As String = ""
        Dim Lname As String = ""
        Dim RECNO As String = ""
        Dim RESNO As String = ""
        Dim PERSON_TYPE As String = ""
        Dim M_TITLE_CODE As String = ""

        Try
            ' sIndex is inclusive and eIndex exclusive, clamped to the row count. With 2500 rows,
            ' page 3 gives 2000 to 3000, clamped to 2500, so rows 2000 to 2499 are shown.
            Dim sIndex As Long = pageSize * (page - 1)
            Dim eIndex As Long = pageSize * page
            If eIndex > dt.Rows.Count Then eIndex = dt.Rows.Count
            lsvResult.Items.Clear()

            For cnt = sIndex To eIndex - 1
                Eclaim_no = dt.Rows(cnt)("ECLAIM_NO").ToString
                Fund_code = dt.Rows(cnt)("HCODE").ToString
                Person_id = dt.Rows(cnt)("PID").ToString
                Titles = dt.Rows(cnt)("TITLES").ToString
                ' Title values stored with a leading code and a space are shown without the code;
                ' any other value is shown unchanged.
                Select Case Titles
                    Case "1 ด.ช."
                        Titles = "ด.ช."
                    Case "2 ด.ญ."
                        Titles = "ด.ญ."
                    Case "3 นาย"
                        Titles = "นาย"
                    Case "4 น.ส."
                        Titles = "น.ส."
                    Case "5 นาง"
                        Titles = "นาง"
                End Select
                Fname = dt.Rows(cnt)("FNAME").ToString
                Lname = dt.Rows(cnt)("LNAME").ToString

                Hn = dt.Rows(cnt)("HN").ToString
                ' Empty HN, AN, dates and times are shown as "-".
                If Hn = "" Then Hn = "-"
                An = dt.Rows(cnt)("AN").ToString
                If An = "" Then An = "-"
                op_Date_admit1 = clsFunction.StrofDate(dt.Rows(cnt)("DATEADM").ToString)
                If op_Date_admit1 = "" Then op_Date_admit1 = "-"
                ' Despite its name, op_time_disch holds the admit time here. The first two
                ' characters and the next two are joined with a colon, so "0930" becomes "09:30".
                op_time_disch = dt.Rows(cnt)("TIMEADM").ToString
                If op_time_disch = "" Then
                    op_time_disch = "-"
                Else
                    op_time_disch = Mid(op_time_disch, 1, 2) & ":" & Mid(op_time_disch, 3, 2)
                End If
                op_Date_Disch = clsFunction.StrofDate(dt.Rows(cnt)("DATEDSC").ToString)
                If op_Date_Disch = "" Then op_Date_Disch = "-"
                ' Despite its name, op_dateDisC holds the discharge time, formatted the same way.
                op_dateDisC = dt.Rows(cnt)("TIMEDSC").ToString
                If op_dateDisC = "" Then
                    op_dateDisC = "-"
                Else
                    op_dateDisC = Mid(op_dateDisC, 1, 2) & ":" & Mid(op_dateDisC, 3, 2)
                End If
                PERSON_TYPE = dt.Rows(cnt)("PERSON_TYPE").ToString
                ' Only "1" maps to OPD; every other value, including empty, is shown as IPD.
                If PERSON_TYPE = "1" Then
                    PERSON_TYPE = "OPD"
                Else
                    PERSON_TYPE = "IPD"
                End If

                ' Records whose SOURCE is "E" or "A" get a tag in front of the status text; any
                ' other source gets none.
                Status = RegisterData.GetStatusDetails(dt.Rows(cnt)("STATUS").ToString)
                If dt.Rows(cnt)("SOURCE").ToString = "E" Then
                    Status = "(e-Pac) " & Status
                ElseIf dt.Rows(cnt)("SOURCE").ToString = "A" Then
                    Status = "(e-Appeal) " & Status
                End If

                REP_NO = dt.Rows(cnt)("REP").ToString
                RECNO = dt.Rows(cnt)("RECNO").ToString
                RESNO = dt.Rows(cnt)("RESNO").ToString


                ' The array length must match the columns added in Load: 18 for person type "2"
                ' and 15 otherwise.
                If Lc_PERSON_TYPE = "2" Then
                    xParam = New String() {Eclaim_no, Fund_code, dt.Rows(cnt)("MAININSCL").ToString, Person_id, Titles, Fname, Lname, Hn, An, op_Date_admit1, op_time_disch, op_Date_Disch, op_dateDisC, PERSON_TYPE, Status, REP_NO, RECNO, RESNO}
                Else
                    xParam = New String() {Eclaim_no, Fund_code, dt.Rows(cnt)("MAININSCL").ToString, Person_id, Titles, Fname, Lname, Hn, op_Date_admit1, op_time_disch, PERSON_TYPE, Status, REP_NO, RECNO, RESNO}
                End If
                Dim lvitem As New ListViewItem(xParam)
                ' Rows are coloured by status code, and the first matching test wins. Status 3 and
                ' Y, 2 and 1 must match exactly, while IndexOfAny matches if any listed character
                ' appears anywhere in the status. Rows matching none keep the default colour,
                ' which lsvResult_SelectedIndexChanged treats as deletable.
                If dt.Rows(cnt)("STATUS").ToString = "3" Or dt.Rows(cnt)("STATUS").ToString = "Y" Then
                    lvitem.BackColor = Color.LightSalmon
                ElseIf dt.Rows(cnt)("STATUS").ToString.IndexOfAny(New Char() {"5"c, "6"c, "7"c, "8"c, "9"c, "U"c, "V"c, "Z"c, "X"c}) <> -1 Then
                    lvitem.BackColor = Color.LightGray
                ElseIf dt.Rows(cnt)("STATUS").ToString.IndexOfAny(New Char() {"4"c, "W"c}) <> -1 Then
                    lvitem.BackColor = Color.PaleTurquoise
                ElseIf dt.Rows(cnt)("STATUS").ToString = "2" Then
                    lvitem.BackColor = Color.LightPink
                ElseIf dt.Rows(cnt)("STATUS").ToString = "1" Then
                    lvitem.BackColor = Color.Khaki
                End If
                lsvResult.Items.Add(lvitem)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves through the fields in this order: ID card, HN, AN or claim code, date1, date2,
    ''' status, then the search button.
    ''' </summary>
    Private Sub txtID_Card_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID_Card.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtHN.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtHN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHN.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If txtAN.Focus() = False Then
                    txtClaimCode.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dateAdmit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles date1.KeyDown
        If e.KeyCode = Keys.Enter Then
            date2.Focus()
        End If
    End Sub

    Private Sub txtClaimCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtClaimCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                date1.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lsvResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvResult.DoubleClick
        Try
            ' Each selected item overwrites the shared values, so with several selected the last
            ' one's values remain.
            For i As Integer = 0 To lsvResult.SelectedItems.Count - 1
                Dim lvitem As ListViewItem = lsvResult.SelectedItems(i)
                ClsVariableShare.WinApp_ClaimNo = lvitem.SubItems(0).Text
                ClsVariableShare.WinApp_Pid = lvitem.SubItems(3).Text
                ClsVariableShare.WinApp_HN = lvitem.SubItems(7).Text
            Next
            ClsVariableShare.WinApp_Search = True
            If Lc_SearchData IsNot Nothing Then
                If Lc_SearchData.Rows.Count <> 0 Then
                    ClsVariableShare.WinApp_DSForQuickNav = Lc_SearchData
                    Dim selectedIndex As Integer = cboPage.SelectedIndex
                    If selectedIndex = -1 Then selectedIndex = 0
                    ' Converts the position on the current page to a row of the full table. List
                    ' index 5 on the third page (index 2) gives 5 + 1000 × 2 = 1005.
                    ClsVariableShare.WinApp_SelectedRow = lsvResult.SelectedIndices(0) + (pageSize * selectedIndex)
                End If
            End If
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Only the first selected item is deleted, identified by its claim number in subitem 0.
        If lsvResult.SelectedItems.Count = 0 Then Exit Sub
        Dim result As DialogResult
        result = MessageBox.Show("คุณต้องการที่จะลบข้อมูลใช่หรือไม่", "ยืนยัน", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            clsBusinessEntity.Lc_BusinessEntity.DeleteMData(lsvResult.SelectedItems(0).SubItems(0).Text)
            ' Removes the record first and then its attachments. The list item and its row in
            ' Lc_SearchData are both removed.
            Helper.DeleteAllAttach(ClsVariableShare.Win_HCODE.Substring(0, 5), lsvResult.SelectedItems(0).SubItems(0).Text)
            ' The table row is removed before the list item, so SelectedIndices(0) still refers to
            ' the deleted item when the row index is computed. Attachments are addressed by the
            ' first five characters of Win_HCODE.
            Dim pageIndex As Integer = cboPage.SelectedIndex
            If pageIndex = -1 Then pageIndex = 0
            Lc_SearchData.Rows.RemoveAt(lsvResult.SelectedIndices(0) + (pageSize * pageIndex))
            lsvResult.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub lsvResult_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lsvResult.SelectedIndexChanged
        If lsvResult.SelectedItems.Count = 0 Then Exit Sub
        Dim selectedItem As ListViewItem = lsvResult.SelectedItems(0)
        ' Delete is enabled only for pink rows (status "2") and uncoloured rows, judged by the
        ' row's BackColor set in DisplayData.
        If selectedItem.BackColor = Color.LightPink Or selectedItem.BackColor.Name = "Window" Then 'สีขาวเลือก
            cmdDelete.Enabled = True
        Else
            cmdDelete.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Enter on the status combo moves focus to the search button, which ends the Enter chain.
    ''' </summary>
    Private Sub cboStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdSearchData.Focus()
        End If
    End Sub

    Private Sub date2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles date2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboStatus.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes every row of Lc_SearchData across all pages, not only the rows on the displayed
    ''' page.
    ''' </summary>
    Private Sub cmdDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteAll.Click

        If lsvResult.Items.Count = 0 Then Exit Sub

        Dim result As DialogResult
        result = MessageBox.Show("คุณต้องการที่จะลบข้อมูลทั้งหมดใช่หรือไม่", "ยืนยัน", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            Dim lst As New ArrayList
            ' DataTable column lookup by name is case-insensitive here, so "eclaim_no" reads the
            ' same column that DisplayData reads as "ECLAIM_NO".
            For Each row As DataRow In Lc_SearchData.Rows
                Dim eclaim_no As String = row("eclaim_no").ToString
                lst.Add(eclaim_no)
            Next
            Me.Cursor = Cursors.WaitCursor
            ' All claim numbers are deleted in one call, then each claim's attachments are removed
            ' one by one under the same five-character code.
            clsBusinessEntity.Lc_BusinessEntity.DeleteMData(lst.ToArray(GetType(String)))

            Dim fundcode As String = ClsVariableShare.Win_HCODE.Substring(0, 5)
            For Each eclaim_no As String In lst
                Helper.DeleteAllAttach(fundcode, eclaim_no)
            Next


            'refresh list
            lsvResult.Items.Clear()
            ' Emptying the table means a later close or double-click skips the quick-navigation
            ' handoff until the next search.
            Lc_SearchData.Rows.Clear()
            Me.Cursor = Cursors.Default

            cboPage.Items.Clear()
            cboPage.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This runs on SelectedIndexChanged despite its name. At index 0 the AE items are left as they
    ''' are. Otherwise the AE list is refilled from the demand lookup for the privilege code before
    ''' the first space.
    ''' </summary>
    Private Sub ComboInscl1_SelectionChangeCommitted(sender As Object, e As System.EventArgs) Handles ComboInscl1.SelectedIndexChanged

        If ComboInscl1.SelectedIndex > 0 Then
            cboAE.Items.Clear()
            Dim dt As DataTable = ClsBusiness.Lc_Business.LkSearchDEMAND("", ComboInscl1.SelectedItem.ToString.Split(" ")(0))
            If dt.Rows.Count <> 0 Then
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim val1 As String = dt.Rows(i)("name").ToString
                    ' The "กรุณาเลือก" entry is shown as "ทั้งหมด". SelectedIndex is reset to 0 on
                    ' each pass, so the first item ends up selected.
                    If val1 = "กรุณาเลือก" Then val1 = "ทั้งหมด"
                    cboAE.Items.Add(val1)
                    cboAE.SelectedIndex = 0
                Next

            End If
        End If

    End Sub

End Class
