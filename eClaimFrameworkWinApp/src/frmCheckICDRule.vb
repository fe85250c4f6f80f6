' Loads inpatient claims for a date range and status into lsvIPD, then sends each claim's
' principal and secondary diagnosis codes to an APIRule object and writes the first rule result
' into that row. The Display Data button fills the list and resets the progress counter. The
' toggle button runs CalculateAll, and clicking it again clears the shared processing flag so the
' loop returns at its next check. Selecting a row lists its diagnoses in lsvDXOP and runs the
' rules for that row alone if it has no result yet. Closing the form also clears the flag.
Partial Public Class frmCheckICDRule
    ''' <summary>
    ''' Holds the last query result, which cmdDisplayData_Click copies into lsvIPD as text.
    ''' </summary>
    Private chiipdDT As DataTable
    ''' <summary>
    ''' Index of the row where the next batch run starts. It is reset to zero only on reload, so a
    ''' stopped run resumes where it stopped.
    ''' </summary>
    Private processed As Integer = 0
    ''' <summary>
    ''' True while a batch run is active. The loop checks it on each row, and clicks handled during
    ''' DoEvents can clear it.
    ''' </summary>
    Private processing As Boolean = False

    Private api As com.icdauto06.APIRule

    Private Sub frmCheckICDRule_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Lets a running CalculateAll loop return at its next check.
        processing = False
    End Sub

    Private Sub frmCheckICDRule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.Cursor = Cursors.WaitCursor
            ' One APIRule instance is reused for every row checked.
            api = New com.icdauto06.APIRule

            With lsvIPD
                ' The zero-width column hides the claim key but keeps it available to GetIPD by
                ' key; GetIPD and AssignRule also rely on the AN, PDX and Result keys.
                .Columns.Add("ECLAIM_NO", "ECLAIM_NO", 0, HorizontalAlignment.Left, "")
                .Columns.Add("AN", "AN", 80, HorizontalAlignment.Left, "")
                .Columns.Add("DOB", "DOB", 80, HorizontalAlignment.Left, "")
                .Columns.Add("AGE", "AGE", 80, HorizontalAlignment.Left, "")
                .Columns.Add("SEX", "SEX", 50, HorizontalAlignment.Left, "")
                .Columns.Add("DATEADM", "DATEADM", 80, HorizontalAlignment.Left, "")
                .Columns.Add("TIMEADM", "TIMEADM", 60, HorizontalAlignment.Left, "")
                .Columns.Add("DATEDSC", "DATEDSC", 80, HorizontalAlignment.Left, "")
                .Columns.Add("TIMEDSC", "TIMEDSC", 60, HorizontalAlignment.Left, "")
                .Columns.Add("PDX", "PDX", 50)
                .Columns.Add("Result", "Rule Result", 300, HorizontalAlignment.Left, "")
                .View = View.Details
                .GridLines = True
            End With

            With lsvDXOP
                ' Hidden claim key. The overloads below set only header text, and ShowDXOP fills
                ' these columns by position.
                .Columns.Add("ECLAIM_NO", "ECLAIM_NO", 0, HorizontalAlignment.Left, "")
                .Columns.Add("CLASS", 100, HorizontalAlignment.Left)
                .Columns.Add("SUBCLASS", 100, HorizontalAlignment.Left)
                .Columns.Add("CODE", 100, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With

            Me.Cursor = Cursors.Default
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As System.Exception

        End Try
    End Sub

    Private Sub cmdCulateDRG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCulateDRG.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            ' While a run is active, this click came through the loop's DoEvents and only clears
            ' the flag. Otherwise a run starts inside this same handler, which returns when the
            ' loop ends or is stopped.
            If processing Then
                processing = False
                cmdCulateDRG.Text = "     Coding Rules"
            Else
                processing = True
                cmdCulateDRG.Text = "   หยุด"
                CalculateAll()
            End If

            Me.Cursor = Cursors.Default
        Catch ex As System.Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub CalculateAll()
        Try
            Dim rowcount = lsvIPD.Items.Count()
            Dim procedureRows() As DataRow = Nothing
            Dim eclaim_no As String
            Dim row As Integer
            processStatus.Visible = True
            ' Starting at processed resumes a stopped run: with 10 rows stopped after 4, processed
            ' is 4 and the next run begins at row 4.
            For row = processed To rowcount - 1
                If Not processing Then
                    processStatus.Visible = False
                    Return
                End If

                ' Rows that already have a result are skipped but still counted, so processed
                ' keeps matching the next row index.
                If Not String.IsNullOrEmpty(GetIPD(row, "Result")) Then
                    processed += 1
                    Continue For
                End If

                eclaim_no = GetIPD(row, "ECLAIM_NO")
                ' procedureRows stays Nothing; AssignRule does not read it.
                Dim diagnosisRows As DataRow() = _eClaim.Framework.Business.ClsBusiness.Lc_Business.GetDiagnosis(eclaim_no).Select()
                AssignRule(row, diagnosisRows, procedureRows)
                processed += 1
                processStatus.Text = "process " & processed & " of " & rowcount

                ' Keeps the form responsive and lets a stop click or a form close change
                ' processing while the loop runs.
                Application.DoEvents()
            Next
            ' After a full pass the flag and caption are reset, and processed equals rowcount, so
            ' further runs do nothing until the list is reloaded.
            processStatus.Visible = False
            processing = False
            cmdCulateDRG.Text = "     Coding Rules"

        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AssignRule(ByVal rowselect As Integer, ByRef SdxArrDR() As DataRow, ByRef ProcArrDR() As DataRow)

        Try
            ' Builds one comma-separated string, PDX first, then each SDX1 value; PDX "A" with
            ' diagnoses "B" and "C" gives "A,B,C".
            Dim stringSdx As String = GetIPD(rowselect, "PDX")

            For Each s As DataRow In SdxArrDR
                stringSdx &= "," & s("SDX1").ToString
            Next

            api.AssignRule(stringSdx)


            If api.ruleResult.Length > 1 Then
                Console.Write("xx")
            End If

            ' Only the first element of ruleResult is shown, and any non-empty text marks the row
            ' as done. Rows whose result is anything other than "NO Rule Result" are highlighted.
            lsvIPD.Items(rowselect).SubItems(lsvIPD.Columns("Result").Index).Text = api.ruleResult(0)
            If api.ruleResult(0) <> "NO Rule Result" Then
                lsvIPD.Items(rowselect).BackColor = Color.Salmon
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OnSelectIPD()
        Try
            ' Uses the first selected item; exceptions in this method are silently ignored.
            Dim rowselect As Integer = lsvIPD.SelectedItems(0).Index
            If rowselect <= lsvIPD.Items.Count() - 1 Then

                Dim eclaim_no As String = GetIPD(rowselect, "ECLAIM_NO")
                Dim an As String = GetIPD(rowselect, "AN")
                Dim diagnosisRows As DataRow() = _eClaim.Framework.Business.ClsBusiness.Lc_Business.GetDiagnosis(eclaim_no).Select()

                Dim procedureRows() As DataRow = Nothing
                ' Diagnoses are listed even when a result already exists; the rules run only when
                ' Result is empty.
                ShowDXOP(diagnosisRows, procedureRows)
                If Not String.IsNullOrEmpty(GetIPD(rowselect, "Result")) Then
                    Exit Sub
                End If
                AssignRule(rowselect, diagnosisRows, procedureRows)
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ShowDXOP(ByVal SdxArrDR() As DataRow, ByVal ProcArrDR() As DataRow)
        lsvDXOP.Items.Clear()

        Dim sdrow As DataRow
        Dim row As ListViewItem
        For Each sdrow In SdxArrDR
            ' Each diagnosis becomes one item with the fixed class "D", its SUBCLASS and its SDX1
            ' code.
            row = New ListViewItem(New String() {sdrow("ECLAIM_NO").ToString, "D", sdrow("SUBCLASS").ToString, sdrow("SDX1").ToString})

            lsvDXOP.Items.Add(row)
        Next

    End Sub

    Private Function GetIPD(ByVal index As Integer, ByVal key As String) As String
        ' Finds the column by key. An unknown key or a row index out of range makes this throw.
        Return lsvIPD.Items(index).SubItems(lsvIPD.Columns(key).Index).Text
    End Function

    Private Sub lsvIPD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvIPD.SelectedIndexChanged
        Application.DoEvents()
        If lsvIPD.SelectedItems().Count() > 0 Then OnSelectIPD()
    End Sub

    ''' <summary>
    ''' A running run is stopped before the list is cleared, because the loop reads rows by index;
    ''' processed returns to zero so the next run starts at the top.
    ''' </summary>
    Private Sub cmdDisplayData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplayData.Click
        If processing Then
            processing = False
            cmdCulateDRG.Text = "     Coding Rules"
        End If
        lsvIPD.Items.Clear()
        processed = 0
        Dim sDate As String = ""
        Dim eDate As String = ""

        ' An empty date picker leaves its bound as an empty string.
        If (date1.IsNullDate = False) Then
            sDate = _eClaim.Framework.Common.clsFunction.DateofStr(date1.Text)
        End If
        If (date2.IsNullDate = False) Then
            eDate = _eClaim.Framework.Common.clsFunction.DateofStr(date2.Text)
        End If
        '0=ผ่านการตรวจสอบขั้นต้น รอส่ง
        '1=ส่งไปยังสปสช.
        '2=ไม่ผ่านการตรวจสอบขั้นต้น(C) 
        '3=ไม่ผ่านการตรวจสอบจากสปสช.(C)
        '4=ผ่านการตรวจสอบจากสปสช.(A)

        Dim vStatus As String = ""
        Dim sStatus As Integer = cboStatus.SelectedIndex
        ' No selection (-1) and index 5 leave vStatus empty; any other index is passed as its own
        ' digit, so index 2 becomes "2".
        If sStatus <> -1 And sStatus <> 5 Then
            vStatus = sStatus
        End If

        chiipdDT = _eClaim.Framework.Business.ClsBusiness.Lc_Business.ExTableForDRG("0", vStatus, "", "", sDate, eDate).Tables(0)

        ' With no matches the list stays cleared and a message is shown.
        If chiipdDT.Rows.Count = 0 Then
            MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา")
            Exit Sub
        End If

        Try
            Dim dr As DataRow
            Dim row As ListViewItem

            For Each dr In chiipdDT.Rows
                ' Date columns pass through StrofDate, and the Result column starts empty so every
                ' row is pending.
                row = New ListViewItem(New String() {dr("ECLAIM_NO").ToString, _
                                                     dr("AN").ToString, _
                                                     _eClaim.Framework.Common.clsFunction.StrofDate(dr("DOB").ToString), _
                                                     dr("AGE").ToString, _
                                                     dr("SEX").ToString, _
                                                     _eClaim.Framework.Common.clsFunction.StrofDate(dr("DATEADM").ToString), _
                                                     dr("TIMEADM").ToString, _
                                                     _eClaim.Framework.Common.clsFunction.StrofDate(dr("DATEDSC").ToString), _
                                dr("TIMEDSC").ToString, _
                                dr("PDX").ToString, _
                                ""})
                lsvIPD.Items.Add(row)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
