' Loads inpatient claim rows into a list view, filtered by a date range and a status, and computes
' a DRG group for each row through an external grouper. The DRG, RW and adjusted RW are written
' back to both the list and the backing DataTable. The display button fills chiipdDT and lsvIPD in
' the same row order, and CallDRG uses one index to address both. Selecting a row shows its
' diagnoses and procedures and regroups that row. The shared processing flag lets a second click
' or closing the form stop a batch, and processed lets a restarted batch resume.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports com.drg5.model

Public Class frmCheckDRG_Group
    ''' <summary>
    ''' Rows are in the same order as the lsvIPD items, because CallDRG writes results to both by
    ''' the same index. It must be refilled together with the list.
    ''' </summary>
    Dim chiipdDT As DataTable

    Private Sub frmCheckDRG_Group_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the flag makes a running CalculateAll return at its next row, because that loop
        ' pumps messages with DoEvents while the form closes.
        processing = False
    End Sub

    Private Sub frmCheckDRG_Group_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try


            Me.Cursor = Cursors.WaitCursor

            With Me.lsvIPD
                ' Width 0 hides the claim key while GetIPD can still read it. Keys must match the
                ' names GetIPD and CallDRG look up.
                .Columns.Add("ECLAIM_NO", "ECLAIM_NO", 0, HorizontalAlignment.Left, "")
                .Columns.Add("AN", "AN", 80, HorizontalAlignment.Left, "")
                .Columns.Add("DOB", "DOB", 80, HorizontalAlignment.Left, "")
                .Columns.Add("AGE", "AGE", 80, HorizontalAlignment.Left, "")
                .Columns.Add("SEX", "SEX", 50, HorizontalAlignment.Left, "")
                .Columns.Add("ADM_W", "ADM_W", 80, HorizontalAlignment.Left, "")
                .Columns.Add("DATEADM", "DATEADM", 80, HorizontalAlignment.Left, "")
                .Columns.Add("TIMEADM", "TIMEADM", 60, HorizontalAlignment.Left, "")
                .Columns.Add("DATEDSC", "DATEDSC", 80, HorizontalAlignment.Left, "")
                .Columns.Add("TIMEDSC", "TIMEDSC", 60, HorizontalAlignment.Left, "")
                .Columns.Add("LEAVEDAY", "LEAVEDAY", 80, HorizontalAlignment.Left, "")
                .Columns.Add("DISCHT", "DISCHT", 60, HorizontalAlignment.Left, "")
                .Columns.Add("PDX", "PDX", 50)
                .Columns.Add("DRG", "DRG", 80, HorizontalAlignment.Left, "")
                .Columns.Add("RW", "RW", 80, HorizontalAlignment.Left, "")
                .Columns.Add("ADJRW", "ADJRW", 80, HorizontalAlignment.Left, "")
                ' The Warning and Error columns are filled only by CallDRG, never stored in
                ' chiipdDT.
                .Columns.Add("Warning", "Warning", 80, HorizontalAlignment.Left, "")
                .Columns.Add("Error", "Error", 80, HorizontalAlignment.Left, "")
                .View = View.Details
                .GridLines = True
            End With

            With Me.lsvDXOP
                .Columns.Add("ECLAIM_NO", "ECLAIM_NO", 0, HorizontalAlignment.Left, "")
                ' These columns get text but no key, so ShowDXOP fills this list by position only.
                .Columns.Add("CLASS", 100, HorizontalAlignment.Left)
                .Columns.Add("SUBCLASS", 100, HorizontalAlignment.Left)
                .Columns.Add("CODE", 100, HorizontalAlignment.Left)

                .View = View.Details
                .GridLines = True
            End With

            Me.Cursor = Cursors.Default



        Catch ex As Exception

        End Try
    End Sub


    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdCulateDRG_Click(sender As System.Object, e As System.EventArgs) Handles cmdCulateDRG.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Because CalculateAll calls DoEvents, this handler can run again mid-batch; the
            ' second click takes this branch and stops the loop.
            If processing Then
                processing = False
                cmdCulateDRG.Text = "     หา DRG"
            Else
                processing = True
                cmdCulateDRG.Text = "   หยุด"
                CalculateAll()
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Index of the next row the batch will look at. It is reset to 0 only when data is
    ''' redisplayed.
    ''' </summary>
    Private processed As Integer = 0
    Private processing As Boolean = False

    Private Sub CalculateAll()
        Try
            Dim count = Me.lsvIPD.Items.Count
            Me.processStatus.Visible = True
            ' Starting at processed resumes after a stop; with 10 rows stopped after 4, the next
            ' pass starts at i = 4. After a full pass processed equals count, so a later click
            ' walks no rows until redisplay.
            For i As Integer = processed To count - 1
                If processing = False Then
                    Me.processStatus.Visible = False
                    Return
                End If
                ' A row whose RW is already filled is counted but not regrouped.
                If Not String.IsNullOrEmpty(Me.GetIPD(i, "RW")) Then
                    processed += 1
                Else
                    Dim ECLAIM_NO As String = Me.GetIPD(i, "ECLAIM_NO")

                    ' Select() with no filter returns every row of the returned table as an array.
                    Dim SdxArrDR As DataRow() = ClsBusiness.Lc_Business.GetDiagnosis(ECLAIM_NO).Select()
                    Dim ProcArrDR As DataRow() = ClsBusiness.Lc_Business.GetProcedures(ECLAIM_NO).Select()
                    CallDRG(i, SdxArrDR, ProcArrDR)
                    processed += 1
                    processStatus.Text = "process " & processed & " of " & count
                    ' Lets the status label repaint and lets the stop click or form closing be
                    ' handled between rows.
                    Application.DoEvents()
                End If
            Next
            ' On normal completion the flag and idle caption are restored, so the next click
            ' starts a new pass.
            Me.processStatus.Visible = False
            processing = False
            cmdCulateDRG.Text = "     หา DRG"
        Catch ex As Exception
            Me.processStatus.Visible = False
            processing = False
            cmdCulateDRG.Text = "     หา DRG"
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the grouper input from one list row, runs the grouper and writes DRG, RW and ADJRW to
    ''' both the list and chiipdDT. Warning and Error go to the list only. Exceptions are rethrown
    ''' so the caller decides how to report them.
    ''' </summary>
    Private Sub CallDRG(ByVal rowselect As Integer, ByRef SdxArrDR As DataRow(), ByRef ProcArrDR As DataRow())
        Try
            Dim objCal As clsDrgObject = BuildDRGObj(rowselect, SdxArrDR, ProcArrDR)
            Dim Drg As DRGM = clsDrgCaller.DRGCalculate(objCal)
            lsvIPD.Items(rowselect).SubItems(lsvIPD.Columns("DRG").Index).Text = Drg.getDrg()
            chiipdDT.Rows(rowselect)("DRG") = Drg.getDrg()


            lsvIPD.Items(rowselect).SubItems(lsvIPD.Columns("RW").Index).Text = Drg.getRw()
            chiipdDT.Rows(rowselect)("RW") = Drg.getRw()
            lsvIPD.Items(rowselect).SubItems(lsvIPD.Columns("ADJRW").Index).Text = Drg.getAdjRw()
            chiipdDT.Rows(rowselect)("ADJRW") = Drg.getAdjRw()
            lsvIPD.Items(rowselect).SubItems(lsvIPD.Columns("Warning").Index).Text = Drg.getWarn()
            lsvIPD.Items(rowselect).SubItems(lsvIPD.Columns("Error").Index).Text = Drg.getErr()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Patient fields are read from the list view's display text, not from chiipdDT, so dates
    ''' arrive as formatted by StrofDate.
    ''' </summary>
    Private Function BuildDRGObj(ByVal rowselect As Integer, ByRef SdxArrDR As DataRow(), ByRef ProcArrDR As DataRow()) As clsDrgObject
        Dim obj As New clsDrgObject()
        Dim ListSdx As New ArrayList()
        Dim ListProc As New ArrayList()
        Try
            obj.Sex = GetIPD(rowselect, "SEX")
            obj.DateOfBirth = GetIPD(rowselect, "DOB")
            obj.Age = clsFunction.CastInt(GetIPD(rowselect, "AGE"))
            obj.AdmitDate = GetIPD(rowselect, "DATEADM")
            obj.DscDate = GetIPD(rowselect, "DATEDSC")
            obj.AdmitTime = GetIPD(rowselect, "TIMEADM")
            obj.DscTime = GetIPD(rowselect, "TIMEDSC")
            obj.DischType = GetIPD(rowselect, "DISCHT")

            ' Admission weight is set only when the text is numeric; otherwise the object keeps
            ' its default.
            If IsNumeric(GetIPD(rowselect, "ADM_W")) Then
                obj.Admwt = clsFunction.CastInt(GetIPD(rowselect, "ADM_W"))
            End If
            ' Length of stay is the day count from admission to discharge minus leave days. For
            ' example, admitted the 1st, discharged the 5th, with 1 leave day, gives 4 - 1 = 3.
            obj.Callos = DateDiff(DateInterval.Day, obj.AdmitDate, obj.DscDate) - clsFunction.CastInt(GetIPD(rowselect, "LEAVEDAY"))
            obj.Leaveday = clsFunction.CastInt(GetIPD(rowselect, "LEAVEDAY"))
            For Each DR As DataRow In SdxArrDR
                ' Diagnoses with subclass 4 or 5 are left out of the secondary list; every other
                ' diagnosis contributes its SDX1 code.
                If DR("subClass").ToString = "4" Or DR("subclass").ToString = "5" Then
                Else
                    ListSdx.Add(DR("SDX1").ToString)
                End If
            Next
            For Each DR As DataRow In ProcArrDR
                ListProc.Add(DR("PROC1").ToString)
            Next
            obj.Pdx = GetIPD(rowselect, "PDX")
            ' ToArray with a type yields a String array rather than an Object array.
            obj.Sdx = ListSdx.ToArray(GetType(String))
            obj.Proc = ListProc.ToArray(GetType(String))
            obj.RowSelect = rowselect
        Catch ex As Exception
            Throw
        End Try
        ' If any step throws, the exception is passed on to the caller.
        Return obj
    End Function

    ''' <summary>
    ''' Re-queries the selected claim's diagnoses and procedures, shows them, then regroups the row
    ''' whether or not RW is already filled. Errors are swallowed, so a failed lookup leaves the
    ''' lists as they were.
    ''' </summary>
    Private Sub OnSelectIPD()

        Try
            ' The handler only calls this when SelectedItems has at least one item.
            Dim rowselect As Integer = lsvIPD.SelectedItems(0).Index
            If rowselect > (lsvIPD.Items.Count - 1) Then Return
            Dim ECLAIM_NO As String = Me.GetIPD(rowselect, "ECLAIM_NO")
            Dim AN As String = Me.GetIPD(rowselect, "AN")

            Dim SdxArrDR As DataRow() = ClsBusiness.Lc_Business.GetDiagnosis(ECLAIM_NO).Select()
            Dim ProcArrDR As DataRow() = ClsBusiness.Lc_Business.GetProcedures(ECLAIM_NO).Select()
            ShowDXOP(SdxArrDR, ProcArrDR)
            If Not String.IsNullOrEmpty(Me.GetIPD(rowselect, "RW")) Then
            End If
            CallDRG(rowselect, SdxArrDR, ProcArrDR)
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Each line holds the claim number, D or P, the subclass (blank for procedures) and the code.
    ''' Diagnoses are listed first, then procedures.
    ''' </summary>
    Private Sub ShowDXOP(ByVal SdxArrDR As DataRow(), ByVal ProcArrDR As DataRow())
        Me.lsvDXOP.Items.Clear()
        Dim dr As DataRow
        Dim lvi As ListViewItem
        For Each dr In SdxArrDR
            lvi = New ListViewItem(New String() {dr("ECLAIM_NO").ToString(), "D", dr("SUBCLASS").ToString(), dr("SDX1").ToString()})
            Me.lsvDXOP.Items.Add(lvi)
        Next
        For Each dr In ProcArrDR
            lvi = New ListViewItem(New String() {dr("ECLAIM_NO").ToString(), "P", "", dr("PROC1").ToString()})
            Me.lsvDXOP.Items.Add(lvi)
        Next
    End Sub
    ''' <summary>
    ''' Reads one cell's text by row index and column key. An unknown key makes Columns return
    ''' Nothing, which ends in an exception.
    ''' </summary>
    Private Function GetIPD(ByVal index As Integer, ByVal key As String) As String
        Return Me.lsvIPD.Items(index).SubItems(Me.lsvIPD.Columns(key).Index).Text
    End Function
    Private Sub lsvIPD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsvIPD.SelectedIndexChanged
        ' Processes pending messages before reading the selection.
        Application.DoEvents()
        If (lsvIPD.SelectedItems.Count > 0) Then
            OnSelectIPD()
        End If


    End Sub


    Private Sub cmdDisplayData_Click(sender As Object, e As EventArgs) Handles cmdDisplayData.Click
        ' Redisplaying stops any batch and resets processed, so the next grouping starts at the
        ' first row of the new data.
        processing = False
        cmdCulateDRG.Text = "     หา DRG"
        lsvIPD.Items.Clear()
        processed = 0

        Dim dateSt As String = ""
        Dim dateEd As String = ""
        ' An unset date leaves an empty string in its place for the query.
        If Not date1.IsNullDate Then
            dateSt = clsFunction.DateofStr(date1.Text)
        End If
        If Not date2.IsNullDate Then
            dateEd = clsFunction.DateofStr(date2.Text)
        End If
        Dim currentSt As Integer = Me.cboStatus.SelectedIndex
        Dim currentStr As String = ""
        ' The combo index itself is passed as the status; for example, index 2 sends "2". No
        ' selection (-1) or index 5 sends an empty string.
        If currentSt <> -1 And currentSt <> 5 Then
            currentStr = currentSt
        End If

        ' Only the first table of the returned set is used.
        Me.chiipdDT = ClsBusiness.Lc_Business.ExTableForDRG("2", currentStr, "", "", dateSt, dateEd).Tables(0)
        If Me.chiipdDT.Rows.Count = 0 Then
            MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา")
        Else
            Try
                For Each dr As DataRow In Me.chiipdDT.Rows
                    ' Values must follow the column order added in Load: WEIGHT fills ADM_W and
                    ' LOS fills LEAVEDAY. The five trailing blanks create the DRG, RW, ADJRW,
                    ' Warning and Error cells that CallDRG writes into. An empty RW marks the row
                    ' as not yet grouped.
                    Dim info As New System.Windows.Forms.ListViewItem(New String() {
                                                                   dr("ECLAIM_NO").ToString, _
                                                                   dr("AN").ToString, _
                                                                   clsFunction.StrofDate(dr("DOB").ToString), _
                                                                   dr("AGE").ToString, _
                                                                   dr("SEX").ToString, _
                                                                   dr("WEIGHT").ToString, _
                                                                   clsFunction.StrofDate(dr("DATEADM").ToString), _
                                                                   dr("TIMEADM").ToString, _
                                                                   clsFunction.StrofDate(dr("DATEDSC").ToString), _
                                                                   dr("TIMEDSC").ToString, _
                                                                   dr("LOS").ToString, _
                                                                   dr("DISCHT").ToString, _
                                                                   dr("PDX").ToString, _
                                                                    "", "", "", "", ""
                                                                   })
                    lsvIPD.Items.Add(info)
                Next
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        End If


    End Sub
End Class
