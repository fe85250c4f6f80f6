' Windows Forms screen that searches fund report records, shows them in a grid and exports them to
' Excel templates. On load it checks the configured service unit and sets defaults. Picking an
' insurance right rebuilds the person-type list. Find runs Query_Report, which turns the filters
' into search arguments, chooses the grid layout, fills the grid and records right_id, orf, orf_in
' and the transaction ids. Export reads that recorded state to pick the template and write sheet
' 1, and uses the transaction ids to fill sheet 2, so a search must run before an export. One
' Excel instance is kept across exports and shut down when the form closes.
Imports System.Data
Imports System.Runtime.InteropServices
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports ICSharpCode
Imports ICSharpCode.SharpZipLib.Zip

Public Class frmReportFund

  ''' <summary>
  ''' Created on the first export, then reused by later exports; quit and released in
  ''' frmReport_FormClosed.
  ''' </summary>
  Dim excelApp As Microsoft.Office.Interop.Excel.Application
  ''' <summary>
  ''' Set by Query_Report when the status "3" search ran; ExportDgvToExcel checks it before
  ''' right_id, so the ORF template wins over any right.
  ''' </summary>
  Dim orf As Boolean = False
  ''' <summary>
  ''' True only for person type index 3; it changes the header text of column AG in the ORF export.
  ''' </summary>
  Dim orf_in As Boolean = False
  ''' <summary>
  ''' Copied from cboInscl.Right_id on each search, so export follows the right of the last search
  ''' rather than the current combo choice.
  ''' </summary>
  Dim right_id As String = ""
  ''' <summary>
  ''' Transaction ids from the last search, each already wrapped in single quotes so they can be
  ''' comma-joined for the deny-item lookup.
  ''' </summary>
  Dim tran_id As ArrayList
  ''' <summary>
  ''' If no export ran, excelApp is Nothing and the loop throws; the empty Catch swallows it, so
  ''' closing the form never fails here.
  ''' </summary>
  Private Sub frmReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    Try
      For Each book As Microsoft.Office.Interop.Excel.Workbook In excelApp.Workbooks()
        book.Close()
      Next
      excelApp.Quit()
      Marshal.ReleaseComObject(excelApp)
      excelApp = Nothing
      ' Collecting and then waiting for finalizers lets the workbook COM wrappers from the loop be
      ' released too, so the Excel process can exit.
      GC.Collect()
      GC.WaitForPendingFinalizers()
    Catch ex As Exception

    End Try

  End Sub
  Private Sub frmReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      Dim theDataSet As DataSet = Nothing
      ' If the config query returns a table with no rows, the user is told to set up the service
      ' unit and the form closes before any other setup runs.
      theDataSet = Lc_Business.ConfigHcode
      If Not theDataSet Is Nothing Then
        If theDataSet.Tables(0).Rows.Count <> 0 Then
          lblHcodeName.Text = ""
          lblHcodeName.Text = theDataSet.Tables(0).Rows(0).Item("hcodename").ToString & "  จังหวัด : " & theDataSet.Tables(0).Rows(0).Item("province_name").ToString
          ' The unit name is also stored in shared state for use outside this form.
          ClsVariableShare.WinApp_HCode = theDataSet.Tables(0).Rows(0).Item("hcodename").ToString
        Else
          MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
          Me.Close()
          Exit Sub
        End If
      End If
      ClsVariableShare.WinApp_StatusType = "StandAlone"
      ' Points the data layer at the local database path from shared settings.
      clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath
      cboPersonType.SelectedIndex = 0
      cboCompare.SelectedIndex = 0
      cboStatusData.SelectedIndex = 0
      txtID_Card.Enabled = False
      dateAdm1.Enabled = False
      dateAdm2.Enabled = False
      cboCompare.Enabled = False
      txtNumRW.Enabled = False
      cboStatusData.SelectedIndex = 0
      txtAllData.Text = "0"
      txtDataIPD.Text = "0"
      txtDataOPD.Text = "0"
      ' The grid starts in the general layout; loadCboPersonType then fills the person types and
      ' selects the first.
      Call setRepColumns2(DataGridView1)
      Call loadCboPersonType()
    Catch ex As Exception
      MessageBox.Show(ex.ToString)
    End Try

  End Sub
  Private Sub cmdExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExp.Click

    ' Export is offered only when the grid holds rows.
    If DataGridView1.Rows.Count = 0 Then
      MessageBox.Show("ไม่มีข้อมูล")
    Else
      ExportDgvToExcel(DataGridView1)
    End If
  End Sub
  ''' <summary>
  ''' Chooses a template from orf and right_id, then writes the grid's visible cells one grid row
  ''' per sheet row as a single array into a fixed column range. Numeric ranges are formatted after
  ''' all columns are set to text. The ORF, CS and SS layouts put a 1-based row number in the second
  ''' column, and the general layout puts it in the first. It also fills or deletes sheet 2 and
  ''' finally shows Excel.
  ''' </summary>
  Public Function ExportDgvToExcel(ByVal dgv As DataGridView) As Boolean
    Dim rtn As Boolean
    Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
    Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
    Dim xlPath As String
    Try
      Cursor = Cursors.WaitCursor
      Application.DoEvents()
      Dim ct As Threading.Thread = System.Threading.Thread.CurrentThread
      ' Export runs under en-US with dd/MM/yyyy so formatted values use the Gregorian calendar;
      ' the Finally block switches the thread back to th-TH with the Thai Buddhist calendar.
      ct.CurrentCulture = New System.Globalization.CultureInfo("en-US")
      Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
      ' Order matters: orf is checked first, then OFC/LGO/NHS, then any right starting with "S",
      ' and anything else uses the general template.
      If orf = True Then
        xlPath = Application.StartupPath & "\Reports\Report_ORF.xls"
      ElseIf right_id = "OFC" Or right_id = "LGO" Or right_id = "NHS" Then
        xlPath = Application.StartupPath & "\Reports\Report_CS.xls"
      ElseIf right_id.StartsWith("S") Then
        xlPath = Application.StartupPath & "\Reports\Report_SS.xls"
      Else
        xlPath = Application.StartupPath & "\Reports\Report.xls"
      End If
      If excelApp Is Nothing Then
        excelApp = New Microsoft.Office.Interop.Excel.Application
      End If
      ' Opening read-only keeps the template file unchanged; the user gets a workbook to save
      ' elsewhere.
      xlWorkBook = excelApp.Workbooks.Open(xlPath, [ReadOnly]:=True)
      xlWorkSheet = xlWorkBook.Worksheets(1)
      Dim i As Integer

      If orf = True Then
        i = 10
        Dim startrow As Integer = i
        ' Data starts at row 10, so 5 grid rows fill rows 10 to 14, and lastrow is 15.
        Dim lastrow As Integer = DataGridView1.Rows.Count + startrow
        ' Setting every column to text first keeps ids with leading zeros; only the listed money
        ' ranges get a number format.
        xlWorkSheet.Columns.NumberFormat = "@"
        xlWorkSheet.Columns.VerticalAlignment = Microsoft.Office.Interop.Excel.XlVAlign.xlVAlignCenter
        xlWorkSheet.Range("V10:AG" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("AJ10:BG" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("BI10:CT" & lastrow).NumberFormat = "#,##0.00"
        Dim k As Integer = 1
        If orf_in = True Then
          xlWorkSheet.Cells(6, "AG") = "ชดเชยสุทธิ (บาท)(10=1-2-3-4)"
        Else
          xlWorkSheet.Cells(6, "AG") = "ชดเชยสุทธิ (บาท)(10)=(8)"
        End If

        For Each row As System.Windows.Forms.DataGridViewRow In dgv.Rows

          ' k counts the visible cells added. Once the first visible cell is in, the row number is
          ' inserted before the second. With visible cells a, b, c in grid row 0, the array
          ' becomes a, 1, b, c.
          k = 1
          Dim datas As New ArrayList
          For Each cell As System.Windows.Forms.DataGridViewCell In row.Cells
            If cell.Visible = True Then
              If k = 2 Then
                datas.Add(row.Index + 1)
                k += 1
              End If
              Dim c = cell.FormattedValue
              datas.Add(c)
              k += 1
            End If
          Next
          xlWorkSheet.Range("A" & i, "CY" & i).Value2 = datas.ToArray
          i += 1
        Next
      ElseIf right_id = "OFC" Or right_id = "LGO" Or right_id = "NHS" Then


        i = 8
        Dim startrow As Integer = i
        Dim lastrow As Integer = DataGridView1.Rows.Count + startrow
        xlWorkSheet.Columns.NumberFormat = "@"
        xlWorkSheet.Range("K8:K" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("AC8:AF" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("AL8:AS" & lastrow).NumberFormat = "#,##0.00"
        ' Only LGO and NHS rename the row 7 headers in AM to AX; OFC keeps the template's headers.
        If right_id = "LGO" Then
          xlWorkSheet.Cells(7, "AM") = "IPLG"
          xlWorkSheet.Cells(7, "AN") = "OPLG"
          xlWorkSheet.Cells(7, "AO") = "PALG"
          xlWorkSheet.Cells(7, "AP") = "INSTLG"
          xlWorkSheet.Cells(7, "AQ") = "OTLG"

          xlWorkSheet.Cells(7, "AR") = "FPNHSO"
          xlWorkSheet.Cells(7, "AS") = "DRUG"


          xlWorkSheet.Cells(7, "AT") = "IPLG"
          xlWorkSheet.Cells(7, "AU") = "OPLG"
          xlWorkSheet.Cells(7, "AV") = "PALG"
          xlWorkSheet.Cells(7, "AW") = "INSTLG"
          xlWorkSheet.Cells(7, "AX") = "OTLG"
        ElseIf right_id = "NHS" Then
          xlWorkSheet.Cells(7, "AM") = "IP"
          xlWorkSheet.Cells(7, "AN") = "OP"
          xlWorkSheet.Cells(7, "AO") = "PA"
          xlWorkSheet.Cells(7, "AP") = "INST"
          xlWorkSheet.Cells(7, "AQ") = "OT"


          xlWorkSheet.Cells(7, "AT") = "IP"
          xlWorkSheet.Cells(7, "AU") = "OP"
          xlWorkSheet.Cells(7, "AV") = "PA"
          xlWorkSheet.Cells(7, "AW") = "INST"
          xlWorkSheet.Cells(7, "AX") = "OT"
        End If
        For Each row As System.Windows.Forms.DataGridViewRow In dgv.Rows
          Dim datas As New ArrayList
          Dim k As Integer = 1
          For Each cell As System.Windows.Forms.DataGridViewCell In row.Cells
            If cell.Visible = True Then
              If k = 2 Then
                datas.Add(row.Index + 1)
                k += 1
              End If
              datas.Add(cell.FormattedValue)
              k += 1
            End If

          Next
          xlWorkSheet.Range("A" & i, "AX" & i).Value2 = datas.ToArray
          i += 1
        Next

      ElseIf right_id.StartsWith("S") Then

        ' Social-security layout: AB and AJ get four decimals and AC to AF and AK to BD get money
        ' format, with data from row 8.
        i = 8
        Dim startrow As Integer = i
        Dim lastrow As Integer = DataGridView1.Rows.Count + startrow
        xlWorkSheet.Columns.NumberFormat = "@"
        xlWorkSheet.Range("AB8:AB" & lastrow).NumberFormat = "0.0000"
        xlWorkSheet.Range("AJ8:AJ" & lastrow).NumberFormat = "0.0000"
        xlWorkSheet.Range("AC8:AF" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("AK8:BD" & lastrow).NumberFormat = "#,##0.00"
        For Each row As System.Windows.Forms.DataGridViewRow In dgv.Rows
          Dim datas As New ArrayList
          Dim k As Integer = 1
          For Each cell As System.Windows.Forms.DataGridViewCell In row.Cells
            If cell.Visible = True Then
              If k = 2 Then
                datas.Add(row.Index + 1)
                k += 1
              End If
              datas.Add(cell.FormattedValue)
              k += 1
            End If

          Next
          xlWorkSheet.Range("A" & i, "BK" & i).Value2 = datas.ToArray
          i += 1
        Next

      Else
        ' Only the general template gets the header block: unit name, person type and the all, IPD
        ' and OPD counts.
        xlWorkSheet.Cells(3, 4) = lblHcodeName.Text
        xlWorkSheet.Cells(3, 7) = cboPersonType.SelectedItem.ToString
        xlWorkSheet.Cells(4, 4) = txtAllData.Text & "  รายการ"
        xlWorkSheet.Cells(4, 7) = txtDataIPD.Text & "  รายการ"
        xlWorkSheet.Cells(4, 13) = txtDataOPD.Text & "  รายการ"
        Dim lastrow As Integer = DataGridView1.Rows.Count + 8
        xlWorkSheet.Columns.NumberFormat = "@"
        xlWorkSheet.Range("AK8:AK" & lastrow).NumberFormat = "0.0000"
        xlWorkSheet.Range("AV8:AW" & lastrow).NumberFormat = "0.0000"
        xlWorkSheet.Range("K8:L" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("AM8:AR" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("AX8:AY" & lastrow).NumberFormat = "#,##0.00"
        xlWorkSheet.Range("BA8:CL" & lastrow).NumberFormat = "#,##0.00"
        Dim k As Integer = 1
        i = 8
        For Each row As System.Windows.Forms.DataGridViewRow In dgv.Rows
          Dim datas As New ArrayList
          ' Here the row number always goes first and every visible cell follows; k is counted but
          ' does not place anything.
          datas.Add(row.Index + 1)
          k = 2
          For Each cell As System.Windows.Forms.DataGridViewCell In row.Cells
            If cell.Visible = True Then
              datas.Add(cell.FormattedValue)
              k += 1
            End If
          Next
          xlWorkSheet.Range("A" & i, "CQ" & i).Value2 = datas.ToArray
          i += 1
        Next
      End If

      'Sheet 2
      xlWorkSheet = xlWorkBook.Worksheets(2)

      ' Sheet 2 lists deny items for the searched transactions. Ids are joined as 'A','B'. When
      ' there are no ids or no rows, the sheet is deleted with alerts off so Excel shows no
      ' confirmation prompt.
      If tran_id.Count > 0 Then
        Dim T_id() As String
        T_id = tran_id.ToArray(GetType(String))
        Dim dt As DataTable = Lc_Business.SearchReportDenyInst(String.Join(",", T_id))
        If dt.Rows.Count > 0 Then
          xlWorkSheet.Columns.NumberFormat = "@"
          i = 7
          Dim startrow As Integer = i
          Dim lastrow As Integer = dt.Rows.Count + startrow
          xlWorkSheet.Range("K7:K" & lastrow).NumberFormat = "#,##0.00"
          xlWorkSheet.Range("M7:M" & lastrow).NumberFormat = "#,##0.00"
          Dim num As Integer = 0
          Dim jj As Integer = 1

          Dim tran As String = ""
          For Each row As DataRow In dt.Rows
            ' Rows are grouped by consecutive tran_id: num rises on each change and jj restarts at
            ' 1. For ids X, X, Y, num is 1, 1, 2 and jj is 1, 2, 1. The same id appearing again
            ' later, not next to its group, gets a new number.
            If tran <> row("tran_id").ToString Then
              tran = row("tran_id").ToString
              num = num + 1
              jj = 1
            End If
            xlWorkSheet.Cells(i, 1) = num
            xlWorkSheet.Cells(i, 2) = row("hn").ToString
            xlWorkSheet.Cells(i, 3) = row("an").ToString
            ' The admit time gets a colon after its second character, so "0930" becomes "09:30";
            ' the date is converted by clsFunction.StrofDate.
            xlWorkSheet.Cells(i, 4) = String.Format("{0} {1}", clsFunction.StrofDate(row("dateadm").ToString), row("timeadm").ToString.Insert(2, ":"))
            xlWorkSheet.Cells(i, 5) = row("pid").ToString
            If row("titles").ToString.Length > 2 Then
              ' Titles longer than two characters lose their first two characters, and the
              ' DataTable row itself is changed.
              row("titles") = row("titles").ToString.Remove(0, 2)
            End If
            xlWorkSheet.Cells(i, 6) = String.Format("{0} {1} {2}", row("titles").ToString, row("fname").ToString, row("lname").ToString)
            xlWorkSheet.Cells(i, 7) = jj
            xlWorkSheet.Cells(i, 8) = row("item_code").ToString
            xlWorkSheet.Cells(i, 9) = row("item_name").ToString
            xlWorkSheet.Cells(i, 10) = row("item_req_qty").ToString
            xlWorkSheet.Cells(i, 11) = row("TOTL_AMT").ToString
            xlWorkSheet.Cells(i, 12) = row("ITEM_PAY_QTY").ToString
            xlWorkSheet.Cells(i, 13) = row("ACT_AMT").ToString
            xlWorkSheet.Cells(i, 14) = row("DENY").ToString
            jj = jj + 1
            i += 1
          Next
        Else
          excelApp.DisplayAlerts = False
          xlWorkSheet.Delete()
        End If
      Else
        excelApp.DisplayAlerts = False
        xlWorkSheet.Delete()
      End If


      ' Alerts are turned back on after any sheet delete, and Excel is made visible so the user
      ' sees the finished workbook.
      excelApp.DisplayAlerts = True
      excelApp.Visible = True

    Catch ex As Exception
      MessageBox.Show(ex.ToString)
      ' After an error, Excel is still shown so whatever was written so far can be seen.
      If excelApp IsNot Nothing Then excelApp.Visible = True
    Finally
      Me.Cursor = Cursors.Arrow
      Dim thsi As Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
      System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("th-TH")
      System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.Calendar = New System.Globalization.ThaiBuddhistCalendar
      System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
    End Try
  End Function
  Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
    Try
      Me.Close()
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Converts the filter controls into arguments for one of two business searches, sets the grid
  ''' layout to match, binds the result, and refreshes tran_id and the counters. Empty strings mean
  ''' the filter is not applied.
  ''' </summary>
  Private Sub Query_Report()
    Dim r_dt As DataTable = Nothing
    r_dt = New DataTable
    Dim sRepNo As String = ""
    Dim sID_Card As String = ""
    Dim sMainInscl As String = ""
    Dim sDateAdm1 As String = ""
    Dim sDateAdm2 As String = ""
    Dim sDateDsc1 As String = ""
    Dim sDateDsc2 As String = ""
    Dim sDatesave1 As String = ""
    Dim sDatesave2 As String = ""
    Dim sAE As String = ""
    Dim sRw As String = ""
    Dim iMonth As Double = 0
    Dim sStatusData As String = ""
    Dim sStatus As String = ""
    Try
      orf_in = False
      Dim iPersonType As Integer = cboPersonType.SelectedIndex
      ' The non-UCS list has three entries, so its index 2 ("บริการเชิงรุก") is moved to 4 to
      ' match that entry's place in the five-entry UCS list. The mapping is then 0 to "1", 1 to
      ' "2", 2 and 3 to "3" (3 also sets orf_in), and 4 to "4".
      If cboPersonType.Items.Count = 3 AndAlso iPersonType = 2 Then iPersonType = 4
      If iPersonType = 0 Then
        sStatus = "1"
      ElseIf iPersonType = 1 Then
        sStatus = "2"
      ElseIf iPersonType = 2 Then
        sStatus = "3"
      ElseIf iPersonType = 3 Then
        sStatus = "3"
        orf_in = True
      ElseIf iPersonType = 4 Then
        sStatus = "4"
      End If

      sID_Card = txtID_Card.Text


      If chkAE.Checked = True Then
        sAE = "1"
      End If

      ' For the two refer types, "R" or "P" replaces any value set by chkAE.
      If iPersonType = 2 Then
        sAE = "R"
      ElseIf iPersonType = 3 Then
        sAE = "P"
      End If

      If chkRW.Checked = True Then
        ' Applied only when chkRW is checked. The compare index picks Less, More or Equal, and the
        ' number comes from txtNumRW through clsFunction.CastDbl.
        iMonth = clsFunction.CastDbl(txtNumRW.Text)
        If cboCompare.SelectedIndex = 0 Then
          sRw = "Less"
        ElseIf cboCompare.SelectedIndex = 1 Then
          sRw = "More"
        ElseIf cboCompare.SelectedIndex = 2 Then
          sRw = "Equal"
        End If
      End If
      If cboStatusData.SelectedItem = "ทั้งหมด" Then
        sStatusData = ""
      Else
        ' Any choice other than "ทั้งหมด" sends just the first character of the selected text as
        ' the status code.
        sStatusData = cboStatusData.SelectedItem.ToString.Substring(0, 1)
      End If
      sMainInscl = cboInscl.Right_id
      right_id = cboInscl.Right_id

      ' Each date range is sent only when its checkbox is ticked; otherwise both ends stay empty.
      If chkAdm.Checked = True Then
        sDateAdm1 = clsFunction.DateofStr(dateAdm1.Text)
        sDateAdm2 = clsFunction.DateofStr(dateAdm2.Text)
      End If
      If chkDsc.Checked = True Then
        sDateDsc1 = clsFunction.DateofStr(dateDsc1.Text)
        sDateDsc2 = clsFunction.DateofStr(dateDsc2.Text)
      End If
      If chkNoteDate.Checked = True Then
        sDatesave1 = clsFunction.DateofStr(datesave1.Text)
        sDatesave2 = clsFunction.DateofStr(datesave2.Text)
      End If
      sRepNo = txtREP.Text

      ' Both refer types share status "3" and use the ORF search and layout. Other statuses pick a
      ' layout by right: OFC, LGO, NHS, Right_main "S", or the general one.
      If sStatus = "3" Then
        Call setRepColumnsOrf(DataGridView1, False)
        orf = True

        r_dt = Lc_Business.SearchDataReportFundOrf(sStatus, sID_Card, sAE, sRw, iMonth, sStatusData, sMainInscl, sDateAdm1, sDateAdm2, sDateDsc1, sDateDsc2, sDatesave1, sDatesave2, sRepNo)
      Else
        If cboInscl.Right_id = "OFC" Then
          Call setRepColumnsCS(DataGridView1, "CS")
        ElseIf cboInscl.Right_id = "LGO" Then
          Call setRepColumnsCS(DataGridView1, "LG")
        ElseIf cboInscl.Right_id = "NHS" Then
          Call setRepColumnsCS(DataGridView1, "")
        ElseIf cboInscl.Right_main = "S" Then
          Call setRepColumnsSSS(DataGridView1)
        Else
          Call setRepColumns2(DataGridView1)
        End If
        orf = False
        r_dt = Lc_Business.SearchDataReportFund(sStatus, sID_Card, sAE, sRw, iMonth, sStatusData, sMainInscl, sDateAdm1, sDateAdm2, sDateDsc1, sDateDsc2, sDatesave1, sDatesave2, sRepNo)
      End If
      ' Rebuilt on every search; rows with an empty tran_id are skipped.
      tran_id = New ArrayList
      For Each row As DataRow In r_dt.Rows
        If row("tran_id").ToString <> "" Then
          tran_id.Add(String.Format("'{0}'", row("tran_id").ToString))
        End If
      Next
      DataGridView1.DataSource = r_dt
      ' The OP and IP counts use DataTable.Select on PERSON_TYPE. If the result lacks that column,
      ' Select throws and the Catch shows the error.
      txtDataOPD.Text = r_dt.Select("PERSON_TYPE = 'OP'").Length
      txtDataIPD.Text = r_dt.Select("PERSON_TYPE = 'IP'").Length
      txtAllData.Text = r_dt.Rows.Count
    Catch ex As Exception
      MessageBox.Show(ex.ToString)
    End Try
  End Sub
  Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
    Call Query_Report()
  End Sub

  Private Sub cboPersonType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPersonType.SelectedIndexChanged
    ' Skips events raised while the form is still being created, such as when loadCboPersonType
    ' runs during Load.
    If Me.Created = False Then Exit Sub
    ' The ID card box is editable only for index 3; for every other type it is reset to thirteen
    ' zeros.
    If cboPersonType.SelectedIndex <> 3 Then
      txtID_Card.Enabled = False
      txtID_Card.Clear()
      txtID_Card.Text = "0000000000000"
    Else
      txtID_Card.Enabled = True

    End If
    If cboPersonType.SelectedIndex = 1 Then
      chkRW.Enabled = True
    Else
      chkRW.Enabled = False
    End If
    ' More than three entries means the UCS list, where indexes 2 and 3 are the refer types and AE
    ' is turned off.
    If cboPersonType.Items.Count > 3 AndAlso (cboPersonType.SelectedIndex = 2 Or cboPersonType.SelectedIndex = 3) Then
      chkAE.Enabled = False
    Else
      chkAE.Enabled = True
    End If
    ' Each person-type change clears the AE, RW and status filters and zeroes the counters, so old
    ' counts are not shown with a new type.
    chkAE.Checked = False
    chkRW.Checked = False
    cboStatusData.SelectedIndex = 0
    lsvResult.Items.Clear()
    txtAllData.Text = "0"
    txtDataIPD.Text = "0"
    txtDataOPD.Text = "0"
  End Sub
  Private Sub chkRW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRW.CheckedChanged
    If chkRW.Checked = True Then
      cboCompare.Enabled = True
      txtNumRW.Enabled = True
    Else
      ' Turning RW off also resets the compare choice and clears the number.
      cboCompare.Enabled = False
      txtNumRW.Enabled = False
      cboCompare.SelectedIndex = 0
      txtNumRW.Text = ""
    End If
  End Sub
  ''' <summary>
  ''' Resets the right, status, date and RW filters and unbinds the grid; the person type and ID
  ''' card are left as they are.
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
    DataGridView1.DataSource = Nothing
  End Sub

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

  Private Sub cboInscl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboInscl.SelectedIndexChanged
    ' Changing the right rebuilds the person-type list, which can change how many entries it has.
    loadCboPersonType()
  End Sub
  ''' <summary>
  ''' UCS gets five person types including the two refer types, and every other right gets three.
  ''' Setting index 0 raises SelectedIndexChanged, which resets the dependent controls.
  ''' </summary>
  Private Sub loadCboPersonType()
    cboPersonType.Items.Clear()
    If cboInscl.Right_id = "UCS" Then
      cboPersonType.Items.AddRange(New Object() {"ผู้ป่วยนอก", "ผู้ป่วยใน", "OP Refer ข้ามจังหวัด", "OP Refer ในจังหวัด", "บริการเชิงรุก"})
    Else
      cboPersonType.Items.AddRange(New Object() {"ผู้ป่วยนอก", "ผู้ป่วยใน", "บริการเชิงรุก"})
    End If
    cboPersonType.SelectedIndex = 0
  End Sub
End Class
