' Finds saved service records by ID card number, HN and admission date, and passes one of them
' back through the shared ClsVariableShare fields. Load builds a seven-column list. The search
' button sends the three criteria to the business layer and fills the list from the returned
' DataSet. A double-click copies the chosen row into the shared WinApp_18 fields and closes the
' form.
Imports _eClaim.Framework.Common
Public Class frmSearchData18Files
    Private Sub frmSearchData18Files_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim dtSearchData18Files As DataSet = Nothing
            Dim Stritem() As String = Nothing
            ' The column order fixes the SubItems indices that lsvResult_Click reads: 0 is the ID,
            ' 1 the ID card, 2 the HN, 5 the admission date and 6 the SEQ.
            With lsvResult
                .Columns.Add("ID", 70, HorizontalAlignment.Center)
                .Columns.Add("เลขที่บัตรประชาชน", 120, HorizontalAlignment.Center)
                .Columns.Add("เลขที่ HN", 80, HorizontalAlignment.Center)
                .Columns.Add("ชื่อผู้ป่วย", 150, HorizontalAlignment.Left)
                .Columns.Add("นามสกุลผู้ป่วย", 150, HorizontalAlignment.Left)
                .Columns.Add("วันที่รับรักษา", 100, HorizontalAlignment.Center)
                .Columns.Add("SEQ", 60, HorizontalAlignment.Left)

                .View = View.Details
                .GridLines = True
            End With
            Call txtID_Card.SelectAll()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any exception stops the search with its message and leaves the list partly filled.
    ''' </summary>
    Private Sub cmdSearchData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearchData.Click
        Dim dtSearchData18Files As DataSet = Nothing
        Dim Stritem() As String = Nothing
        dtSearchData18Files = New System.Data.DataSet


        Dim strPID As String = "", strID_Card As String = "", strHN As String = "", strNAME As String = "", strLNAME As String = "", strDateAdmit As String = "", strSEQ As String = ""
        Try
            strID_Card = txtID_Card.Text
            strHN = txtHN.Text
            ' clsFunction.DateofStr converts the picker text before it is used as a criterion, and
            ' the double-click handler converts the list's date column the same way.
            strDateAdmit = clsFunction.DateofStr(dateAdmit.Text)
            dtSearchData18Files = Business.ClsBusiness.Lc_Business.searchDataTable_M_18_SERVICE(strID_Card, strHN, strDateAdmit)
            ' The old list is cleared and refilled only when rows come back. An empty result shows
            ' the not-found message and clears the list below instead.
            If dtSearchData18Files.Tables("Table1").Rows.Count <> 0 Then
                Call lsvResult.Items.Clear()
                ' The loop bound and some fields come from Tables(0), while others come from the
                ' table named "Table1". Both must therefore hold the same rows.
                For i As Integer = 0 To dtSearchData18Files.Tables(0).Rows.Count - 1
                    ' Under Access the ID column carries the "s." alias prefix, and under MySQL it
                    ' does not. For any other database type, strPID keeps the previous row's
                    ' value, or "" on the first row.
                    If DataAccess.clsDataAccess.Lc_DataAcc.TypeDBValue = DataAccess.eClaimDBType.Access Then
                        strPID = dtSearchData18Files.Tables(0).Rows(i)("s.18FPID").ToString
                    ElseIf DataAccess.clsDataAccess.Lc_DataAcc.TypeDBValue = DataAccess.eClaimDBType.MySQL Then
                        strPID = dtSearchData18Files.Tables(0).Rows(i)("18FPID").ToString
                    End If
                    strID_Card = dtSearchData18Files.Tables(0).Rows(i)("PID").ToString
                    ' Blank values are shown as "-". On double-click, "-" is turned back into ""
                    ' for the ID card and HN only.
                    If strID_Card = "" Then strID_Card = "-"
                    strHN = dtSearchData18Files.Tables("Table1").Rows(i)("HN").ToString
                    If strHN = "" Then strHN = "-"
                    strNAME = dtSearchData18Files.Tables("Table1").Rows(i)("FNAME").ToString
                    If strNAME = "" Then strNAME = "-"
                    strLNAME = dtSearchData18Files.Tables("Table1").Rows(i)("LNAME").ToString
                    If strLNAME = "" Then strLNAME = "-"
                    ' StrofDate turns the stored admission date into display text, and DateofStr
                    ' reverses this when a row is picked.
                    strDateAdmit = clsFunction.StrofDate(dtSearchData18Files.Tables("Table1").Rows(i)("DATEADM").ToString)
                    If strDateAdmit = "" Then strDateAdmit = "-"
                    ' SEQ gets no "-" substitution, so an empty SEQ shows as a blank cell.
                    strSEQ = dtSearchData18Files.Tables(0).Rows(i)("SEQ").ToString

                    Stritem = New String() {strPID, strID_Card, strHN, strNAME, strLNAME, strDateAdmit, strSEQ}
                    Dim mx As New ListViewItem(Stritem)
                    Call lsvResult.Items.Add(mx)
                Next
            Else
                MessageBox.Show("ไม่พบข้อมูลจากเงื่อนไขที่ค้นหา ", "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtID_Card.Focus()
                txtID_Card.SelectAll()
                lsvResult.Items.Clear()
            End If

            dtSearchData18Files.Dispose()
            dtSearchData18Files = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtID_Card_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtID_Card.KeyDown
        Try
            ' Pressing Enter moves focus from the ID card box to HN. txtHN_KeyDown then moves it
            ' on to the admission date.
            If e.KeyCode = Keys.Enter Then
                txtHN.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtHN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHN.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                dateAdmit.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This handler runs on DoubleClick. With several rows selected, each one overwrites the shared
    ''' fields and the last one wins. With none selected, the fields stay unchanged and the form
    ''' still closes.
    ''' </summary>
    Private Sub lsvResult_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvResult.DoubleClick
        Try
            For i As Integer = 0 To lsvResult.SelectedItems.Count - 1
                Dim xItem As ListViewItem = lsvResult.SelectedItems(i)
                Dim strDateADM As String = clsFunction.DateofStr(xItem.SubItems(5).Text)
                Dim strSeqItem As String = xItem.SubItems(6).Text
                ClsVariableShare.WinApp_18FID = xItem.SubItems(0).Text
                If xItem.SubItems(1).Text <> "-" Then
                    ClsVariableShare.WinApp_18PID = xItem.SubItems(1).Text

                Else
                    ClsVariableShare.WinApp_18PID = ""
                End If
                If xItem.SubItems(2).Text <> "-" Then
                    ClsVariableShare.WinApp_18HN = xItem.SubItems(2).Text
                Else
                    ClsVariableShare.WinApp_18HN = ""

                End If
                ClsVariableShare.WinApp_18FDateADM = strDateADM
                ClsVariableShare.WinApp_18FSEQ = strSeqItem
            Next
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ผลการค้นหา", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
