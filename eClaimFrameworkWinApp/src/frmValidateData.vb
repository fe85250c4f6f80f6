' Loads claim rows that match three filter values, lists them in lsvData, then validates each
' loaded row and sorts it into a passed list (lsvResult) or a failed list (lsvNotResult), with one
' failed row per error code. The DataSet from the last load is kept in Lc_DS, so validation runs
' over the same rows that were listed. The Load handler must build the list columns before
' anything is listed, and validation refuses to start while lsvData is empty. Each validated row's
' outcome is written back through Update_ValidateResult, counters and a progress bar are updated
' as it goes, and the pause button can stop the loop between rows. The failed list can be exported
' to a new Excel workbook.
Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports Excel = Microsoft.Office.Interop.Excel
Imports _eClaim.Framework.Business

''' <summary>
''' The three properties below only store filter values; LoadData passes the backing fields
''' unchanged to LoadValidate_con, so they must be set before the load button is used.
''' </summary>
Public Class frmValidateData
    Public Property maininscl() As String
        Get
            Return _maininscl
        End Get
        Set(ByVal Value As String)
            _maininscl = Value
        End Set
    End Property
    Public Property persontype() As String
        Get
            Return _persontype
        End Get
        Set(ByVal Value As String)
            _persontype = Value
        End Set
    End Property
    Public Property persontype_update() As String
        Get
            Return _persontype_update
        End Get
        Set(ByVal Value As String)
            _persontype_update = Value
        End Set
    End Property
    Private _maininscl As String
    Private _persontype As String
    Private _persontype_update As String

    ''' <summary>
    ''' Replaced on every LoadData call; cmdValidate iterates Tables(0) of this set, so loading
    ''' again changes which rows the next validation run covers.
    ''' </summary>
    Dim Lc_DS As New DataSet
    ''' <summary>
    ''' Set by cmdPause_Click and checked after each validated row, then reset once the loop ends;
    ''' if it is set while no run is active, it stays True and the next run stops after its first
    ''' validated row.
    ''' </summary>
    Private isCancel As Boolean
    ''' <summary>
    ''' Builds one list item per row, with twelve cells in the same order as the lsvData columns
    ''' added in the Load handler; ResultData and NotResultData later read these cells back by
    ''' position, so the order here and there must match.
    ''' </summary>
    Private Sub LoadData()
        Dim oDs As DataSet = Nothing
        Dim Aitem() As String = Nothing
        Dim strEclaimNo As String = ""
        Dim strhoscode As String = ""
        Dim strName As String = ""
        Dim strPID As String = ""
        Dim strFName As String = ""
        Dim strLName As String = ""
        Dim strHN As String = ""
        Dim strAN As String = ""
        Dim strdate_start As String = ""
        Dim strtime_start As String = ""
        Dim strdate_end As String = ""
        Dim strtime_end As String = ""
        Dim strStatus_eclaim As String = ""
        Dim strPType As String = ""
        Dim strTitles As String = ""
        Dim strFNamePt As String = ""
        Dim strLnamePt As String = ""
        Dim strServicecode As String = ""
        Try
            oDs = New DataSet
            oDs = ClsBusiness.Lc_Business.LoadValidate_con(_maininscl, _persontype, _persontype_update)
            Lc_DS = oDs
            ' An empty result clears the list, sets the count label to zero and shows an
            ' information message instead of leaving the old rows on screen.
            If oDs.Tables("Table1").Rows.Count <> 0 Then

                lsvData.Items.Clear()
                For i As Integer = 0 To oDs.Tables("Table1").Rows.Count - 1

                    strEclaimNo = oDs.Tables("Table1").Rows(i).Item("ECLAIM_NO").ToString()    'เลขที่อ้างอิง
                    strhoscode = oDs.Tables("Table1").Rows(i).Item("HCODE").ToString() & ""    'รหัสหน่วยบริการ
                    strPID = oDs.Tables("Table1").Rows(i).Item("PID").ToString() & ""      'เลขที่บัตรประชาชน
                    strTitles = oDs.Tables("Table1").Rows(i).Item("TITLES").ToString() & ""     'คำนำหน้า
                    ' Titles stored with a numeric prefix, such as "3 นาย", are cut down to the
                    ' title word alone; any other value is shown as stored.
                    Select Case strTitles
                        Case "1 ด.ช."
                            strTitles = "ด.ช."
                        Case "2 ด.ญ."
                            strTitles = "ด.ญ."
                        Case "3 นาย"
                            strTitles = "นาย"
                        Case "4 น.ส."
                            strTitles = "น.ส."
                        Case "5 นาง"
                            strTitles = "นาง"
                    End Select
                    strFNamePt = oDs.Tables("Table1").Rows(i).Item("FNAME").ToString() & ""     'ชื่อผู้ป่วย
                    strLnamePt = oDs.Tables("Table1").Rows(i).Item("LNAME").ToString() & ""       'ชื่อสกุลผู้ป่วย
                    strHN = oDs.Tables("Table1").Rows(i).Item("HN").ToString() & ""        'เลขที่ HN
                    ' Empty HN and AN values are shown as "-" so the cell is never blank.
                    If strHN = "" Then strHN = "-"
                    strAN = oDs.Tables("Table1").Rows(i).Item("AN").ToString() & ""        'เลขที่ AN
                    If strAN = "" Then strAN = "-"
                    strdate_start = clsFunction.StrofDate(oDs.Tables("Table1").Rows(i).Item("DATEADM").ToString()) 'วันที่รับรักษา
                    ' If the formatted admission date comes back empty, "-" is shown instead.
                    If strdate_start = "" Then strdate_start = "-"
                    strtime_start = oDs.Tables("Table1").Rows(i).Item("TIMEADM").ToString() 'เวลารับรักษา
                    ' Times are stored as digits; "0930" becomes "09:30" by taking characters 1–2
                    ' and 3–4, while a short value such as "9" gives "9:" because Mid past the end
                    ' returns an empty string.
                    If strtime_start = "" Then strtime_start = "-" Else strtime_start = Mid(strtime_start, 1, 2) & ":" & Mid(strtime_start, 3, 2)
                    strdate_end = clsFunction.StrofDate(oDs.Tables("Table1").Rows(i).Item("DATEDSC").ToString())    'วันที่จำหน่าย
                    If strdate_end = "" Then strdate_end = "-"
                    strtime_end = oDs.Tables("Table1").Rows(i).Item("TIMEDSC").ToString() 'เวลาจำหน่าย
                    If strtime_end = "" Then strtime_end = "-" Else strtime_end = Mid(strtime_end, 1, 2) & ":" & Mid(strtime_end, 3, 2)
                    strPType = oDs.Tables("Table1").Rows(i).Item("PERSON_TYPE").ToString() 'ประเภทผุ้ป่วย
                    strServicecode = oDs.Tables("Table1").Rows(i).Item("SVCTYPE").ToString()   'SERVICE CODE
                    ' PERSON_TYPE "1" with an empty SVCTYPE gives OPD, and "1" with any SVCTYPE
                    ' gives ORF; every other PERSON_TYPE, including an empty one, gives IPD.
                    If strPType = "1" Then
                        If strServicecode = "" Then
                            strPType = "OPD"
                        Else
                            strPType = "ORF"
                        End If
                    Else
                        strPType = "IPD"
                    End If
                    strStatus_eclaim = oDs.Tables("Table1").Rows(i).Item("STATUS").ToString() 'สถานะการใช้สิทธิ
                    ' The raw STATUS code is replaced by the text from
                    ' RegisterData.GetStatusDetails before display, so the list no longer holds
                    ' the code itself.
                    strStatus_eclaim = RegisterData.GetStatusDetails(strStatus_eclaim)

                    ' Date and time are joined with a space, e.g. a date plus "09:30", and the
                    ' ECLAIM_NO cell becomes the item Text, which ResultData and NotResultData
                    ' match on.
                    Aitem = New String() {strEclaimNo, strhoscode, strPID, strTitles, strFNamePt, strLnamePt, strHN, strAN, strdate_start & " " & strtime_start, strdate_end & " " & strtime_end, strPType, strStatus_eclaim}
                    Dim lvItem As New ListViewItem(Aitem)
                    lsvData.Items.Add(lvItem)
                Next
                lblData.Text = "จำนวน : " & lsvData.Items.Count
            Else
                MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา ", "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Information)
                lsvData.Items.Clear()
                lblData.Text = "จำนวน : 0"
            End If

            oDs.Dispose()
            oDs = Nothing
        Catch ex As Exception
            ' Any failure is only shown as a message; items already added before the failure stay
            ' in the list.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub frmValidateData_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form the same way the close button does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmValidateData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim oDs As DataSet = Nothing
            Dim Aitem() As String = Nothing

            ' Shared settings for database type and path are pushed into the data access layer,
            ' and the status type is set to "StandAlone", before any data call on this form.
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            With lsvData
                ' A width of 0 hides the claim number column while it stays the item Text used for
                ' matching.
                .Columns.Add("ClaimNo", 0, HorizontalAlignment.Left)
                .Columns.Add("ชื่อหน่วยบริการรับรักษา", 160, HorizontalAlignment.Left)
                .Columns.Add("เลขที่บัตรประชาชน", 110, HorizontalAlignment.Left)
                .Columns.Add("คำนำหน้า", 60, HorizontalAlignment.Left)
                .Columns.Add("ชื่อผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("นามสกุลผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ HN", 70, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ AN", 70, HorizontalAlignment.Left)
                .Columns.Add("วันที่รับรักษา", 110, HorizontalAlignment.Left)
                .Columns.Add("วันที่จำหน่าย", 110, HorizontalAlignment.Left)
                .Columns.Add("ประเภทผู้ป่วย", 90, HorizontalAlignment.Left)
                .Columns.Add("สถานะข้อมูล", 150, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With

            ' Same layout as lsvData, but the last column receives the validation message passed
            ' to ResultData.
            With lsvResult
                .Columns.Add("ClaimNo", 0, HorizontalAlignment.Left)
                .Columns.Add("ชื่อหน่วยบริการรับรักษา", 160, HorizontalAlignment.Left)
                .Columns.Add("เลขที่บัตรประชาชน", 110, HorizontalAlignment.Left)
                .Columns.Add("คำนำหน้า", 60, HorizontalAlignment.Left)
                .Columns.Add("ชื่อผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("นามสกุลผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ HN", 70, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ AN", 70, HorizontalAlignment.Left)
                .Columns.Add("วันที่รับรักษา", 110, HorizontalAlignment.Left)
                .Columns.Add("วันที่จำหน่าย", 110, HorizontalAlignment.Left)
                .Columns.Add("ประเภทผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("สถานะการตรวจสอบข้อมูล", 150, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With

            ' Same layout again; NotResultData fills the last column with one error name per row.
            With lsvNotResult
                .Columns.Add("ClaimNo", 0, HorizontalAlignment.Left)
                .Columns.Add("ชื่อหน่วยบริการรับรักษา", 160, HorizontalAlignment.Left)
                .Columns.Add("เลขที่บัตรประชาชน", 110, HorizontalAlignment.Left)
                .Columns.Add("คำนำหน้า", 60, HorizontalAlignment.Left)
                .Columns.Add("ชื่อผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("นามสกุลผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ HN", 70, HorizontalAlignment.Left)
                .Columns.Add("เลขที่ AN", 70, HorizontalAlignment.Left)
                .Columns.Add("วันที่รับรักษา", 110, HorizontalAlignment.Left)
                .Columns.Add("วันที่จำหน่าย", 110, HorizontalAlignment.Left)
                .Columns.Add("ประเภทผู้ป่วย", 100, HorizontalAlignment.Left)
                .Columns.Add("สถานะการตรวจสอบข้อมูล", 150, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With

            oDs = New DataSet
            ' The combo's only entry is selected here, and cmdValidate runs only when the combo
            ' text equals this same string.
            cboValidate.Items.Add("ตรวจสอบทั้งหมด")
            cboValidate.SelectedIndex = 0
            oDs.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Finds the first lsvData item whose Text equals the claim number and appends a copy of its
    ''' first eleven cells to lsvResult, with strErroCodeName as the twelfth cell in place of the
    ''' displayed status. No match adds nothing, and any exception is swallowed.
    ''' </summary>
    Private Sub ResultData(ByVal strEclaimNo As String, ByVal strErroCodeName As String)
        Dim strClaim_no As String = ""
        Dim strHCode As String = ""
        Dim strHN As String = ""
        Dim strPID As String = ""
        Dim strAN As String = ""
        Dim strFname As String = ""
        Dim strLname As String = ""
        Dim strDateStart As String = ""
        Dim strTimeStart As String = ""
        Dim strDateEnd As String = ""
        Dim strTimeEnd As String = ""
        Dim strPTes As String = ""
        Dim strStatusEclaim As String = ""
        Dim strTitles As String = ""
        Dim strErrorName As String = ""

        Dim StrValue() As String = Nothing
        Dim aValue() As String = Nothing

        Try
            For durow As Integer = 0 To lsvData.Items.Count - 1
                If lsvData.Items(durow).Text = strEclaimNo Then

                    Dim vCol As ListViewItem = lsvData.Items(durow)
                    strClaim_no = vCol.SubItems(0).Text
                    strHCode = vCol.SubItems(1).Text
                    strPID = vCol.SubItems(2).Text
                    strTitles = vCol.SubItems(3).Text
                    strFname = vCol.SubItems(4).Text
                    strLname = vCol.SubItems(5).Text
                    strHN = vCol.SubItems(6).Text
                    strAN = vCol.SubItems(7).Text
                    strDateStart = vCol.SubItems(8).Text
                    strDateEnd = vCol.SubItems(9).Text
                    strPTes = vCol.SubItems(10).Text
                    ' The caller's message replaces the status cell; cmdValidate passes an empty
                    ' string for rows that passed.
                    strErrorName = strErroCodeName

                    StrValue = New String() {strClaim_no, strHCode, strPID, strTitles, strFname, strLname, strHN, strAN, strDateStart, strDateEnd, strPTes, strErrorName}
                    Dim lvItem As New ListViewItem(StrValue)
                    lsvResult.Items.Add(lvItem)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Works like ResultData but appends to lsvNotResult; cmdValidate calls it once per error code,
    ''' so a claim with three codes gets three rows.
    ''' </summary>
    Private Sub NotResultData(ByVal strEclaimNo As String, ByVal strErroCodeName As String)
        Dim strClaim_no As String = ""
        Dim strHCode As String = ""
        Dim strHN As String = ""
        Dim strPID As String = ""
        Dim strAN As String = ""
        Dim strFname As String = ""
        Dim strLname As String = ""
        Dim strDateStart As String = ""
        Dim strTimeStart As String = ""
        Dim strDateEnd As String = ""
        Dim strTimeEnd As String = ""
        Dim strPTes As String = ""
        Dim strStatusEclaim As String = ""
        Dim strTitles As String = ""
        Dim strErrorName As String = ""

        Dim StrValue() As String = Nothing
        Dim aValue() As String = Nothing

        Try
            For durow As Integer = 0 To lsvData.Items.Count - 1
                If lsvData.Items(durow).Text = strEclaimNo Then

                    Dim vCol As ListViewItem = lsvData.Items(durow)
                    strClaim_no = vCol.SubItems(0).Text
                    strHCode = vCol.SubItems(1).Text
                    strPID = vCol.SubItems(2).Text
                    strTitles = vCol.SubItems(3).Text
                    strFname = vCol.SubItems(4).Text
                    strLname = vCol.SubItems(5).Text
                    strHN = vCol.SubItems(6).Text
                    strAN = vCol.SubItems(7).Text
                    strDateStart = vCol.SubItems(8).Text
                    strDateEnd = vCol.SubItems(9).Text
                    strPTes = vCol.SubItems(10).Text
                    strErrorName = strErroCodeName

                    aValue = New String() {strClaim_no, strHCode, strPID, strTitles, strFname, strLname, strHN, strAN, strDateStart, strDateEnd, strPTes, strErrorName}
                    Dim lvItem As New ListViewItem(aValue)
                    lsvNotResult.Items.Add(lvItem)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates every row of Lc_DS in order, writing each outcome back through
    ''' Update_ValidateResult and filling the passed and failed lists as it goes. Rows for which
    ''' newValidate returns Nothing are skipped without a write-back or a cancel check.
    ''' </summary>
    Private Sub cmdValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValidate.Click
        Dim row, rowres, rowNotres, Total_process As Integer
        Dim obj As DataSet = Nothing
        Try
            row = 0
            rowres = 0
            rowNotres = 0
            Total_process = 0

            ' Validation depends on a prior LoadData, because both the rows and the list items it
            ' copies from come from that load.
            If lsvData.Items.Count = 0 Then
                MessageBox.Show("กรุณากดปุ่ม LoadData ก่อน", "แนะนำ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If cboValidate.Text = "ตรวจสอบทั้งหมด" Then
                Me.PanelPrograss.Show()
                ' The maximum is the row count of Lc_DS, and PerformStep is called once for each
                ' row, skipped rows included.
                Me.ProgressBar4.Maximum = Lc_DS.Tables(0).Rows.Count
                Me.ProgressBar4.Minimum = 0
                Me.ProgressBar4.Value = 0

                lsvResult.Items.Clear()
                lsvNotResult.Items.Clear()
                ' Lookup table of error codes, loaded once per run and used below to turn each
                ' code into its NAME1 text.
                obj = ClsBusiness.Lc_Business.FnTableValidateData("")

                For Each drd As DataRow In Lc_DS.Tables(0).Rows
                    Dim AValidate As String()
                    Me.ProgressBar4.PerformStep()
                    AValidate = Nothing
                    ' An empty array means the row passed; a non-empty array holds the error codes
                    ' that failed.
                    AValidate = ClsBusiness.Lc_Business.newValidate(drd)
                    If AValidate Is Nothing Then

                    Else
                        Dim lRegData As New RegisterData
                        If AValidate.Length <> 0 Then
                            Total_process += 1
                            ' The status is changed only on the in-memory row, and before
                            ' getEclaimHashCode reads that row, so the hash is taken from the row
                            ' with status "2".
                            drd("status") = "2"
                            ' Codes are joined with commas, e.g. {"A","B"} is stored as "A,B".
                            clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(drd("ECLAIM_NO").ToString(), String.Join(",", AValidate), lRegData.getEclaimHashCode(drd))
                            For Each Error_row As String In AValidate
                                ' Select quotes the code inside CODE_ID = '…' and takes the first
                                ' match; a code missing from the lookup table makes (0) throw,
                                ' which ends the whole run through the outer Catch.
                                NotResultData(drd("ECLAIM_NO"), obj.Tables(0).Select("CODE_ID = '" & Error_row & "'")(0)("NAME1"))
                            Next
                            ' Total_process counts failed claims, not error rows, so one claim
                            ' with three codes adds 1 here.
                            lblNotResult.Text = "จำนวน : " & Total_process
                        Else
                            rowres += 1
                            ResultData(drd("ECLAIM_NO").ToString(), "")
                            clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(drd("ECLAIM_NO").ToString(), "", lRegData.getEclaimHashCode(drd))
                            lblResult.Text = "จำนวน : " & rowres
                        End If

                        ' The cancel check runs after each validated row, and DoEvents lets the
                        ' pause click and UI repaints be handled while the loop runs.
                        If isCancel Then Exit For
                        Application.DoEvents()
                    End If
                Next
                ' The flag is cleared and the progress panel hidden only after a run that reaches
                ' this point, whether it finished or was paused.
                isCancel = False
                PanelPrograss.Visible = False

            End If

        Catch ex As Exception
            ' On any error the progress panel is hidden and the lists keep the rows added so far.
            PanelPrograss.Visible = False
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub cmdShowData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowData.Click
        LoadData()
    End Sub

    Private Sub cmdPause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPause.Click
        isCancel = True
    End Sub

    ''' <summary>
    ''' Writes the list's column headers to row 1 and each item's sub-items to the rows below,
    ''' starting at column 1, into a new one-sheet workbook that is left open and visible for the
    ''' user. The thread culture is switched to en-US for the duration of the export.
    ''' </summary>
    Public Function ExportListViewToExcel(ByVal MyListView As ListView) As Boolean

        Dim xlApp As Excel.Application
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        Dim tdCurrent As Threading.Thread
        Dim i As Integer
        Try
            Me.Cursor = Cursors.WaitCursor
            tdCurrent = Threading.Thread.CurrentThread
            ' The culture is en-US with a dd/MM/yyyy short date while cells are written, and it is
            ' switched to th-TH in Finally afterwards.
            tdCurrent.CurrentCulture = New CultureInfo("en-US")
            System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
            Dim Excelfile As String = Application.StartupPath & "\Reports\" & "Report1.xls"
            xlApp = New Excel.Application
            xlBook = xlApp.Workbooks.Add(Excel.XlWBATemplate.xlWBATWorksheet)
            xlSheet = xlBook.Worksheets(1)


            Dim nRowIndex As Integer = 1
            Dim nColIndex As Integer = 1
            ' Show column header
            For i = 0 To MyListView.Columns.Count - 1
                xlSheet.Cells(nRowIndex, nColIndex) = MyListView.Columns(i).Text
                nColIndex = nColIndex + 1
            Next
            ' The text format is applied after the headers and before any data, so values such as
            ' PID and HN are kept as typed text, leading zeros included, rather than being
            ' converted to numbers.
            xlSheet.Columns.NumberFormat = "@"
            ' Loop each row in ListView
            nColIndex = 1
            nRowIndex = nRowIndex + 1
            Dim lvItem As ListViewItem
            For Each lvItem In MyListView.Items
                ' Loop each row and sub item
                nColIndex = 1
                ' Each sub-item goes into the next column, so the hidden ClaimNo column is
                ' exported as the first column too.
                For Each lvSubItem As ListViewItem.ListViewSubItem In lvItem.SubItems
                    xlSheet.Cells(nRowIndex, nColIndex) = lvSubItem.Text
                    nColIndex = nColIndex + 1
                Next
                nRowIndex = nRowIndex + 1
            Next
            ' The workbook is shown, not saved; saving is left to the user in Excel.
            xlApp.Visible = True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' On failure the workbook is closed without saving and the COM objects are released,
            ' so no hidden Excel process is left running; errors during this cleanup are ignored.
            Try
                If xlBook IsNot Nothing Then
                    xlBook.Close(False)
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(xlBook)
                End If
                If xlApp IsNot Nothing Then
                    xlApp.Quit()
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
                End If
            Catch
            End Try
        Finally
            ' Runs on success and failure alike: the cursor is set to Hand and the culture to
            ' th-TH with dd/MM/yyyy, whatever both were before the export.
            Me.Cursor = Cursors.Hand
            Dim Current As CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
            System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        End Try
    End Function

    Private Sub cmdExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExp.Click
        ' Only the failed list is exported; lsvResult has no export.
        ExportListViewToExcel(Me.lsvNotResult)
    End Sub

    ''' <summary>
    ''' No action on selection change; cmdValidate reads the combo text at the moment it is clicked.
    ''' </summary>
    Private Sub cboValidate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboValidate.SelectedIndexChanged

    End Sub
End Class
