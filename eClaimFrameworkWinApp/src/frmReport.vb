' Drives a Windows Forms search-and-report screen for claim registration data. On open it loads
' the configured service unit; on search it gathers filters from combo boxes, check boxes and date
' pickers and passes them to ClsBusiness.Lc_Business.SearchDataReport_M_REGISTERDATA. Each result
' row is reshaped into seventeen display strings in lsvResult, and the OPD, IPD and total counts
' go into three text boxes. Export writes those counts, the header label and every list row onto
' the first sheet of Reports\Report1.xls through Excel interop. One Excel instance is kept in a
' form field so that closing the form can close its workbooks and quit it.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.BusinessEntity

Imports System.Threading

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form
Imports System.Globalization
Imports System.Collections.Generic
Imports System.Linq
Imports Microsoft.Office.Interop

Imports System.Windows.Forms.ListView


Public Class frmReport

    ''' <summary>
    ''' Created by the first export and reused by later ones, so every workbook opened from this
    ''' form lives in one Excel instance; it stays Nothing until an export runs.
    ''' </summary>
    Dim excelApp As Excel.Application
    ''' <summary>
    ''' excelApp is Nothing when no export ran, so the loop throws at once and the empty Catch ends
    ''' the handler. Otherwise the one Excel instance is quit and released here after its workbooks
    ''' are closed.
    ''' </summary>
    Private Sub frmReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            For Each objWorkBook As Excel.Workbook In excelApp.Workbooks ' Close all WorkBooks.
                objWorkBook.Close()
            Next
            excelApp.Quit()
            Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
            excelApp = Nothing
            ' Collecting and waiting twice lets the runtime wrappers left over from the workbook
            ' loop be finalized as well, so they drop their COM references and the Excel process
            ' can exit.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the service-unit configuration, builds the result columns in the order cmdFind fills
    ''' them, and resets the filters and counters; any exception is shown in a message box and the
    ''' form closes.
    ''' </summary>
    Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim ds As DataSet = Nothing
            ds = ClsBusiness.Lc_Business.ConfigHcode
            ' When ConfigHcode returns Nothing, no warning appears and setup continues with the
            ' label unchanged.
            If Not ds Is Nothing Then

                ' Only the first row is read. An empty table means no service unit is configured,
                ' so a warning is shown and the form is closed.
                If ds.Tables(0).Rows.Count <> 0 Then
                    lblHcodeName.Text = ""
                    lblHcodeName.Text = ds.Tables(0).Rows(0)("hcodename").ToString() & "  จังหวัด : " & ds.Tables(0).Rows(0)("province_name").ToString
                    ' Only the unit name goes into the shared field, without the province shown on
                    ' the label.
                    ClsVariableShare.WinApp_HCode = ds.Tables(0).Rows(0)("hcodename").ToString
                Else
                    MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If

            End If
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            ' Copies the shared database path into the data-access class before any search runs
            ' from this form.
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath
            ' The column order must match the order of arrItem in cmdFind and the A-to-Q layout
            ' used by the export. Seventeen columns map to Excel columns A through Q, so RW and
            ' ADJRW land in K and L and the three money columns land in O, P and Q.
            With lsvResult
                .Columns.Add("ลำดับที่", 80, HorizontalAlignment.Center)
                .Columns.Add("REP", 70, HorizontalAlignment.Left)
                .Columns.Add("HN", 70, HorizontalAlignment.Left)
                .Columns.Add("AN", 70, HorizontalAlignment.Left)
                .Columns.Add("PID", 95, HorizontalAlignment.Center)
                .Columns.Add("ชื่อ-สกุล", 120, HorizontalAlignment.Left)
                .Columns.Add("DateAdm", 70, HorizontalAlignment.Center)
                .Columns.Add("DateDsc", 70, HorizontalAlignment.Center)
                .Columns.Add("AE", 70, HorizontalAlignment.Left)
                .Columns.Add("DRG", 60, HorizontalAlignment.Left)
                .Columns.Add("RW", 60, HorizontalAlignment.Left)
                .Columns.Add("ADJRW", 60, HorizontalAlignment.Left)
                .Columns.Add("สถานะข้อมูล", 160, HorizontalAlignment.Left)
                .Columns.Add("สิทธิ", 90, HorizontalAlignment.Center)
                .Columns.Add("เบิกได้", 80, HorizontalAlignment.Right)
                .Columns.Add("เบิกไม่ได้", 80, HorizontalAlignment.Right)
                .Columns.Add("ค่าบริการรวม", 90, HorizontalAlignment.Right)
                .View = View.Details
                .GridLines = True
            End With

            ' Changing the index raises cboPersonType_SelectedIndexChanged, which also sets up the
            ' ID card box and clears the list and counters.
            cboPersonType.SelectedIndex = 0
            cboCompare.SelectedIndex = 0
            cboStatusData.SelectedIndex = 0
            txtID_Card.Enabled = False

            dateAdm1.Enabled = False
            dateAdm2.Enabled = False

            cboCompare.Enabled = False
            txtNumRW.Enabled = False
            cboStatusData.SelectedIndex = 0
            ' The counters start at 0, so an export run before any search still writes numbers
            ' into the sheet.
            txtAllData.Text = "0"
            txtDataIPD.Text = "0"
            txtDataOPD.Text = "0"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Errors are reported inside the export itself, so nothing is checked here.
    ''' </summary>
    Private Sub cmdExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExp.Click
        ExportListViewToExcel(lsvResult)
    End Sub

    ''' <summary>
    ''' Opens the template workbook on each call, writes the form's current header values and list
    ''' rows into it, then makes Excel visible. Errors are shown in a message box, and Finally
    ''' resets the cursor and the thread culture.
    ''' </summary>
    Public Function ExportListViewToExcel(ByVal MyListView As ListView) As Boolean


        Dim wb As Excel.Workbook
        Dim ws As Excel.Worksheet
        Dim CurrentThread As Thread = Thread.CurrentThread

        Dim TempLang As CultureInfo = Thread.CurrentThread.CurrentCulture
        Dim nCol As Integer
        Dim SetTitleCol As Integer
        Dim SetTitleRow As Integer
        Dim SetDataRow As Integer
        Dim SetDataCol As Integer


        Try
            Me.Cursor = Cursors.WaitCursor
            'Get the currrent CurrentThread from your application
            CurrentThread = Thread.CurrentThread
            'Set the global language to EN-US
            CurrentThread.CurrentCulture = New CultureInfo("en-US")
            ' The en-US culture with a day-month-year short date is in force while values are
            ' written to Excel. Finally switches to th-TH with the same pattern.
            Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"

            ' The template must exist in a Reports folder beside the executable. If Open fails,
            ' the Catch shows the message and nothing is written.
            Dim filePath As String = Application.StartupPath & "\Reports\" & "Report1.xls"

            Dim objItem As ListViewItem
            Dim objSubItems As ListViewItem.ListViewSubItem

            ' Reuses the Excel instance from an earlier export, so FormClosed has only one
            ' instance to close and quit.
            If excelApp Is Nothing Then
                excelApp = New Excel.Application
            End If
            wb = excelApp.Workbooks.Open(filePath)
            ws = wb.Worksheets(1)


            '---------------------------------ตกแต่ง Worksheet Excel-----------------------------
            Dim formularange As Excel.Range

            ' Data rows start at sheet row 6, so the bordered block ends at item count + 5; for 10
            ' items it is A6:Q15. Inside horizontal lines need at least two rows, so the other
            ' branch draws only vertical lines and the outline.
            If lsvResult.Items.Count > 1 Then
                ''ตกแต่ง border
                formularange = ws.Range("A6:Q" & lsvResult.Items.Count + 5)

                ''set style in borders
                formularange.Borders(Excel.XlBordersIndex.xlInsideHorizontal).LineStyle = _
                Excel.XlLineStyle.xlContinuous
                formularange.Borders(Excel.XlBordersIndex.xlInsideVertical).LineStyle = _
                Excel.XlLineStyle.xlContinuous

                formularange.BorderAround(Excel.XlLineStyle.xlContinuous, _
                Excel.XlBorderWeight.xlThin, _
                Excel.XlColorIndex.xlColorIndexAutomatic)
                formularange = Nothing

            Else
                ' With one item the range is the single row A6:Q6.
                formularange = ws.Range("A6:Q" & lsvResult.Items.Count + 5)
                formularange.Borders(Excel.XlBordersIndex.xlInsideVertical).LineStyle = _
                Excel.XlLineStyle.xlContinuous
                formularange.BorderAround(Excel.XlLineStyle.xlContinuous, _
                Excel.XlBorderWeight.xlThin, _
                Excel.XlColorIndex.xlColorIndexAutomatic)
                formularange = Nothing
            End If

            '------------------------------------------------------------------
            SetTitleRow = 3
            SetTitleCol = 4
            ' In the header block, D3 gets the unit name and province from the label, and G3 gets
            ' the chosen person type.
            ws.Cells(SetTitleRow, SetTitleCol) = lblHcodeName.Text

            SetDataRow = 3 'บรรทัด
            SetDataCol = 7
            ws.Cells(SetDataRow, SetDataCol) = cboPersonType.SelectedItem.ToString
            SetDataRow = 3
            SetDataCol = 13

            'แถว คอลั่น
            SetDataRow = 4
            SetDataCol = 4
            ' Row 4 holds the total, IPD and OPD counts in D4, G4 and M4, each followed by the
            ' Thai word for items.
            ws.Cells(SetDataRow, SetDataCol) = txtAllData.Text & "  รายการ"
            SetDataRow = 4
            SetDataCol = 7
            ws.Cells(SetDataRow, SetDataCol) = txtDataIPD.Text & "  รายการ"
            SetDataRow = 4
            SetDataCol = 13
            ws.Cells(SetDataRow, SetDataCol) = txtDataOPD.Text & "  รายการ"

            SetTitleRow = 5
            SetTitleCol = 1
            'Exporting the Headers
            For nCol = 0 To lsvResult.Columns.Count - 1

                ws.Cells(SetTitleRow, SetTitleCol) = lsvResult.Columns(nCol).Text
                SetTitleCol = SetTitleCol + 1

            Next nCol
            ' Every column is first set to text, so strings such as PID are kept as typed rather
            ' than turned into numbers. The formats below then override K:L and O:Q for the data
            ' rows only.
            ws.Columns.NumberFormat = "@" 'ตั้ง data เป็น text
            ws.Range("K6:L" & lsvResult.Items.Count + 5).NumberFormat = "0.0000" ' ตังจุดทศนิยม
            ws.Range("O6:Q" & lsvResult.Items.Count + 5).NumberFormat = "#,##0.00" ' ตังจุดทศนิยม

            ' Data starts on row 6, one below the titles. SubItems holds the item's own text as
            ' its first entry, so column A gets the first value of each row and the rest follow
            ' across to Q.
            SetDataCol = 1
            SetTitleRow = SetTitleRow + 1
            For Each objItem In lsvResult.Items
                SetDataCol = 1
                For Each objSubItems In objItem.SubItems
                    'Export sub items to excel
                    ws.Cells(SetTitleRow, SetDataCol) = objSubItems.Text
                    SetDataCol = SetDataCol + 1
                Next
                SetTitleRow = SetTitleRow + 1
            Next

            ' Excel is shown only after all cells are written. The workbook stays open for the
            ' user, and FormClosed closes it later.
            excelApp.Visible = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Finally runs whether or not the export failed, so the wait cursor and the en-US
            ' culture never outlast this call.
            Me.Cursor = Cursors.Hand
            'set ค่าภาษาเหมือนเดิม
            Dim TempCur As CultureInfo = Thread.CurrentThread.CurrentCulture
            Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
            Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        End Try

    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            ' Closing raises FormClosed, which shuts down any Excel instance this form started.
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    '------------------------------------------------------ ค้นหา----------------------------------------------------------
    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        ' These locals first hold the filter values passed to the search. Inside the loop they are
        ' reused for each row's display values, so ECLAIM_NO, REP and PID are overwritten only
        ' after the search call has read them.
        Dim objds As DataSet = Nothing
        Dim arrItem As String() = Nothing
        objds = New DataSet

        Dim ClaimNo As String = ""
        Dim ECLAIM_NO As String = ""
        Dim REP As String = ""
        Dim HN As String = ""
        Dim AN As String = ""
        Dim PID As String = ""
        Dim Titles As String = ""
        Dim FName As String = ""
        Dim LName As String = ""
        Dim Name As String = ""
        Dim DateAdm As String = ""
        Dim AdmDate1 As String = ""
        Dim AdmDate2 As String = ""
        Dim DateDsc As String = ""
        Dim DscDate1 As String = ""
        Dim DscDate2 As String = ""
        Dim DRG_LORNETRO As String = ""

        Dim DateNote1 As String = ""
        Dim DateNote2 As String = ""

        Dim StatusData As String = ""
        Dim CSVR As String = ""
        Dim DRG As String = ""

        Dim CompareCN As String = ""
        Dim RW As String = ""
        Dim StatusClaim As String = ""
        Dim MainInscl As String = ""
        Dim StatusPatient As String = ""
        Dim KeyPatinet As String = ""
        Dim PersonType As String = ""

        Dim CheckPatient As String = ""
        Dim SumsAllItem As Double = 0
        Dim ISum As Double = 0

        ' The person-type index maps to the patient filter: 0 and 3 send empty text, 1 sends "1",
        ' 2 sends "2" and 4 sends "3"; any other index leaves it empty.
        Try

            ''ประเภทผู้ป่วย
            If cboPersonType.SelectedIndex = 0 Then
                CheckPatient = ""
            ElseIf cboPersonType.SelectedIndex = 1 Then
                CheckPatient = "1"
            ElseIf cboPersonType.SelectedIndex = 2 Then
                CheckPatient = "2"
            ElseIf cboPersonType.SelectedIndex = 3 Then
                CheckPatient = ""
            ElseIf cboPersonType.SelectedIndex = 4 Then
                CheckPatient = "3"
            End If

            'เลขที่บัตรประชาชน
            PID = txtID_Card.Text
            ' The AE box sends "1" as the ECLAIM_NO filter; when unchecked, the filter stays
            ' empty.
            If chkAE.Checked Then
                ECLAIM_NO = "1"
            End If

            ''ค่าน้ำหนักสัมพัทธ์
            If chkRW.Checked = True Then
                ' The RW filter is the number in txtNumRW plus a comparison word chosen by index:
                ' 0 gives Less, 1 gives More and 2 gives Equal. When chkRW is off, SumsAllItem
                ' stays 0 and CompareCN stays empty.
                SumsAllItem = clsFunction.CastDbl(txtNumRW.Text)
                If cboCompare.SelectedIndex = 0 Then
                    CompareCN = "Less"
                ElseIf cboCompare.SelectedIndex = 1 Then
                    CompareCN = "More"
                ElseIf cboCompare.SelectedIndex = 2 Then
                    CompareCN = "Equal"
                End If
            End If

            ''สถานะข้อมูล เช่น ผ่านการตรวจสอบขั้นต้น /นส่ง,ส่ง lornetro,....
            If cboStatusData.SelectedItem = "ทั้งหมด" Then
                StatusData = ""
            Else
                ' Any entry other than the "all" entry is reduced to its first character as the
                ' status code, so the combo items must begin with that code.
                StatusData = cboStatusData.SelectedItem.ToString.Substring(0, 1)
            End If

            ''สถานะข้อมูลด้านการเงิน No_Calim_m
            StatusClaim = cboInscl.SelectedIndex

            ''ข้อมูลวันที่รับบริการ
            If chkAdm.Checked = True Then
                ' Each date pair is converted by clsFunction.DateofStr only while its check box is
                ' on; otherwise both bounds stay empty.
                AdmDate1 = clsFunction.DateofStr(dateAdm1.Text)
                AdmDate2 = clsFunction.DateofStr(dateAdm2.Text)

            End If

            ''ข้อมูลวันที่จำหน่าย
            If chkDsc.Checked = True Then
                DscDate1 = clsFunction.DateofStr(dateDsc1.Text)
                DscDate2 = clsFunction.DateofStr(dateDsc2.Text)

            End If

            If chkNoteDate.Checked = True Then
                DateNote1 = clsFunction.DateofStr(datesave1.Text)
                DateNote2 = clsFunction.DateofStr(datesave2.Text)
            End If

            ' REP is passed as typed. StatusClaim above holds cboInscl's index converted to text,
            ' so index 2 becomes "2".
            REP = txtREP.Text

            ' All fourteen filters are passed by position, so the argument order must match the
            ' business method's parameter order.
            objds = ClsBusiness.Lc_Business.SearchDataReport_M_REGISTERDATA(CheckPatient, PID, _
                                                                ECLAIM_NO, CompareCN, _
                                                                SumsAllItem, StatusData, _
                                                                StatusClaim, AdmDate1, _
                                                                AdmDate2, DscDate1, _
                                                                DscDate2, DateNote1, _
                                                                DateNote2, REP)
            ' Only the first table is read. If it has no rows, the list is cleared and the user is
            ' told nothing matched, while the counters keep their values from the previous search.
            If objds.Tables(0).Rows.Count <> 0 Then

                lsvResult.Items.Clear()

                ' Counts come from DataTable.Select on PERSON_TYPE, with '1' counted as OPD and
                ' '2' as IPD, while the total counts every row. For example, 5 type-1 rows, 3
                ' type-2 rows and 2 other rows give OPD 5, IPD 3 and a total of 10.
                txtDataOPD.Text = objds.Tables(0).Select("PERSON_TYPE = '1'").Length
                txtDataIPD.Text = objds.Tables(0).Select("PERSON_TYPE = '2'").Length

                txtAllData.Text = objds.Tables(0).Rows.Count

                For i As Integer = 0 To objds.Tables(0).Rows.Count - 1
                    Dim sText As String = "0"
                    Dim sText2 As String = "0"

                    PersonType = objds.Tables(0).Rows(i).Item("PERSON_TYPE").ToString()

                    ClaimNo = objds.Tables(0).Rows(i).Item("ECLAIM_NO").ToString()
                    REP = objds.Tables(0).Rows(i).Item("REP").ToString()
                    HN = objds.Tables(0).Rows(i).Item("HN").ToString()
                    If HN = "" Then
                        HN = "-"
                    End If
                    AN = objds.Tables(0).Rows(i).Item("AN").ToString()
                    If AN = "" Then
                        AN = "-"
                    End If
                    PID = objds.Tables(0).Rows(i).Item("PID").ToString()
                    Titles = objds.Tables(0).Rows(i).Item("TITLES").ToString()
                    ' A title longer than two characters loses its first two; a title of two
                    ' characters or fewer is kept whole. The title is joined to the first name
                    ' with no space.
                    If Titles.Length > 2 Then Titles = Titles.Remove(0, 2)
                    FName = objds.Tables(0).Rows(i).Item("FNAME").ToString()
                    LName = objds.Tables(0).Rows(i).Item("LNAME").ToString()
                    Name = Titles & FName & " " & LName

                    ' Dates are formatted by clsFunction.StrofDate, and an empty result shows as a
                    ' dash, as do empty HN and AN values.
                    DateAdm = clsFunction.StrofDate(objds.Tables(0).Rows(i).Item("DateADM").ToString())
                    If DateAdm = "" Then
                        DateAdm = "-"
                    End If
                    DateDsc = clsFunction.StrofDate(objds.Tables(0).Rows(i).Item("DATEDSC").ToString())
                    If DateDsc = "" Then
                        DateDsc = "-"
                    End If


                    ' For each row, an A in either the OPD or the IPD demand field wins over an E,
                    ' so a row with A in OPD and E in IPD shows Accident. Without either letter,
                    ' SVCTYPE 9 gives OPF and anything else gives a dash.
                    If objds.Tables(0).Rows(i).Item("DEMAND_CLAIM_OPD").ToString.IndexOf("A") <> -1 Or objds.Tables(0).Rows(i).Item("DEMAND_CLAIM_IPD").ToString.IndexOf("A") <> -1 Then
                        ECLAIM_NO = "Accident"
                    ElseIf objds.Tables(0).Rows(i).Item("DEMAND_CLAIM_OPD").ToString.IndexOf("E") <> -1 Or objds.Tables(0).Rows(i).Item("DEMAND_CLAIM_IPD").ToString.IndexOf("E") <> -1 Then
                        ECLAIM_NO = "Emergency"
                    Else
                        If objds.Tables(0).Rows(i).Item("SVCTYPE").ToString() = "9" Then
                            ECLAIM_NO = "OPF"
                        Else
                            ECLAIM_NO = "-"
                        End If

                    End If
                    ''ดึงข้อมูลเพื่อ Show ยอดเรียกเก็บตามสิทธิ 
                    sText = objds.Tables(0).Rows(i).Item("SUMS_SERVICEITEM").ToString() 'เบิกได้
                    sText2 = objds.Tables(0).Rows(i).Item("SUMSALL_1").ToString() ' เบิกไม่ได้

                    DRG = objds.Tables(0).Rows(i).Item("DRG_LORNETRO").ToString()

                    ' RW and ADJRW are shown with four decimals and blanked when zero, so 1.5
                    ' shows as 1.5000 and 0 shows as an empty cell.
                    RW = clsFunction.CastDbl(objds.Tables(0).Rows(i).Item("RW_LORNETRO").ToString()).ToString("0.0000")
                    If RW = "0.0000" Then
                        RW = ""
                    End If

                    CSVR = clsFunction.CastDbl(objds.Tables(0).Rows(i).Item("ADJRW_LORNETRO").ToString()).ToString("0.0000")
                    If CSVR = "0.0000" Then
                        CSVR = ""
                    End If


                    StatusData = objds.Tables(0).Rows(i).Item("STATUS").ToString()
                    StatusData = RegisterData.GetStatusDetails(StatusData)

                    MainInscl = objds.Tables(0).Rows(i).Item("MAININSCL").ToString()
                    ' The known insurance codes UUC, SSS, OFC and OTH get Thai names. Any other
                    ' non-empty code is shown unchanged, and an empty one shows as a dash.
                    If MainInscl <> "" Then
                        Select Case MainInscl
                            Case "UUC"
                                MainInscl = "สิทธิ UC"
                            Case "SSS"
                                MainInscl = "ประกันสังคม"
                            Case "OFC"
                                MainInscl = "ข้าราชการ"
                            Case "OTH"
                                MainInscl = "สิทธิอื่นๆ"
                        End Select
                    Else
                        MainInscl = "-"
                    End If

                    ' The order must match the columns built in Load. The last three values are
                    ' the claimable amount, the non-claimable amount and their sum, each formatted
                    ' with separators and two decimals: 1200.5 and 300 give 1,200.50, 300.00 and
                    ' 1,500.50.
                    arrItem = New String() {ClaimNo, REP, HN, AN, PID, Name, _
                                            DateAdm, DateDsc, ECLAIM_NO, DRG, _
                                            RW, CSVR, StatusData, MainInscl, _
                                             clsFunction.CastDbl(sText).ToString("#,##0.00"),
                                            clsFunction.CastDbl(sText2).ToString("#,##0.00"),
                                            (clsFunction.CastDbl(sText) + clsFunction.CastDbl(sText2)).ToString("#,##0.00")}
                    Dim lsvItem As New ListViewItem(arrItem)
                    lsvResult.Items.Add(lsvItem)
                Next
            Else
                MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา ", "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtID_Card.Focus()
                txtID_Card.SelectAll()
                lsvResult.Items.Clear()
            End If

            'datat base disponse
            objds.Dispose()
            ' The Catch shows any search error in a message. If the error comes
            ' mid-loop, the list keeps the rows added so far.
            objds = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only index 3 enables the ID card box for typing. Every other choice disables it, clears it
    ''' and refills it with a fixed string of zeros, which cmdFind still passes as PID.
    ''' </summary>
    Private Sub cboPersonType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPersonType.SelectedIndexChanged
        If cboPersonType.SelectedIndex <> 3 Then
            txtID_Card.Enabled = False
            txtID_Card.Clear()
            txtID_Card.Text = "0000000000000"
        Else
            txtID_Card.Enabled = True
            txtID_Card.Focus()
            txtID_Card.SelectAll()
        End If

        ' HC is disabled only for index 2; the other two branches both enable it.
        If cboPersonType.SelectedIndex = 2 Then
            chkHC.Enabled = False
        ElseIf cboPersonType.SelectedIndex = 1 Then
            chkHC.Enabled = True
        Else
            chkHC.Enabled = True
        End If


        ' Any change of person type also resets the AE, HC and RW boxes, the status choice, the
        ' list and the counters, so earlier results are never shown under a new type.
        chkAE.Checked = False
        chkHC.Checked = False
        chkRW.Checked = False
        cboStatusData.SelectedIndex = 0
        lsvResult.Items.Clear()
        txtAllData.Text = "0"
        txtDataIPD.Text = "0"
        txtDataOPD.Text = "0"
    End Sub

    ''' <summary>
    ''' Unchecking resets the comparison to its first entry and empties the RW number, so rechecking
    ''' starts from a blank value; cmdFind reads these only while the box is checked.
    ''' </summary>
    Private Sub chkRW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRW.CheckedChanged
        If chkRW.Checked = True Then
            cboCompare.Enabled = True
            txtNumRW.Enabled = True
        Else
            cboCompare.Enabled = False
            txtNumRW.Enabled = False
            cboCompare.SelectedIndex = 0

            txtNumRW.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Resets the filters and the results but leaves the person type and ID card as they are.
    ''' Unchecking chkRW and the date boxes here also runs their CheckedChanged handlers, which
    ''' disable the linked controls.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click

        cboInscl.SelectedIndex = 0
        cboStatusData.SelectedIndex = 0
        chkAE.Checked = False
        chkAdm.Checked = False
        dateAdm1.IsNullDate = True
        dateAdm2.IsNullDate = True
        chkDsc.Checked = False
        dateDsc1.IsNullDate = True
        dateDsc2.IsNullDate = True
        chkNoteDate.Checked = False
        datesave1.IsNullDate = True
        datesave2.IsNullDate = True
        chkRW.Checked = False
        txtNumRW.Text = ""
        txtREP.Text = ""
        lsvResult.Items.Clear()
    End Sub

    ''' <summary>
    ''' Each date check box enables its pair of pickers, and cmdFind reads a pair only while its box
    ''' is checked.
    ''' </summary>
    Private Sub chkDsc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDsc.CheckedChanged
        dateDsc1.Enabled = chkDsc.Checked
        dateDsc2.Enabled = chkDsc.Checked
    End Sub

    Private Sub chkAdm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdm.CheckedChanged
        dateAdm1.Enabled = chkAdm.Checked
        dateAdm2.Enabled = chkAdm.Checked
    End Sub

    Private Sub chkNoteDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoteDate.CheckedChanged
        datesave1.Enabled = chkNoteDate.Checked
        datesave2.Enabled = chkNoteDate.Checked
    End Sub
End Class
