' Converts pipe-delimited text files from a chosen folder into a temporary dBase store, then reads
' those DBF tables back and inserts their rows through the business entity layer. txtToDbf builds
' fileListUC from the file names, checks that the required types are present and fills one DBF
' table per file. The Import methods query DBF tables through the shared CNdbf, DAdbf and DTdbf
' fields. Child rows such as leave days and drugs are linked to admission or visit rows already
' held in importIPDT or importOPDT, and any row with no match is skipped. NewProgress, addProgress
' and endProgress drive a single progress bar and label that every step shares. The checkbox
' handlers keep ORF exclusive of IP and OP, and ORF is enabled only for the UCS right.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Text
Imports System.IO
Imports System.Data.OleDb
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity.M12DS
Imports _eClaim.Framework.BusinessEntity
Imports Janus.Windows.UI.Dock
Partial Public Class frmImport12File
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each LVD row advances the progress bar exactly once, whether it is inserted or skipped. A
    ''' row is inserted only when its AN matches a row in importIPDT, so admissions must already be
    ''' loaded there or every row is dropped.
    ''' </summary>
    Private Sub ImportLVD()
        Dim an As String = ""
        Try
            ' Shows the label before the DBF read, which may be slow; the range is reset to the
            ' real row count once the table is filled.
            NewProgress(1, "LVD")
            Dim idxIPD As DataTable = importIPDT
            ' The position of the LVD type code in fileListUC picks the file, and its name without
            ' extension is the DBF table name.
            Dim fname As String = System.IO.Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "LVD")))
            DAdbf = New OleDbDataAdapter("Select * from " & fname, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            NewProgress(DTdbf.Rows.Count, "LVD")
            Dim tb As New m_12_lvdDataTable
            For Each dr As DataRow In DTdbf.Rows
                Dim nrow = tb.Newm_12_lvdRow
                ' Or does not short-circuit, so all seven columns are read and a missing column
                ' throws; a row is skipped if any of these values is blank after trimming.
                If dr("an").ToString.Trim = "" Or _
                dr("seqlvd").ToString.Trim = "" Or _
                dr("datein").ToString.Trim = "" Or _
                dr("timein").ToString.Trim = "" Or _
                dr("dateout").ToString.Trim = "" Or _
                dr("timeout").ToString.Trim = "" Or _
                dr("qtyday").ToString.Trim = "" Then
                    addProgress()
                    Continue For
                End If
                an = dr("AN").ToString.Trim
                nrow.SEQLVD = dr("SEQLVD").ToString.Trim
                nrow.DATEOUT = getDate(dr("DATEOUT"))
                nrow.TIMEOUT = dr("TIMEOUT").ToString.Trim
                nrow.DATEIN = getDate(dr("DATEIN"))
                nrow.TIMEIN = dr("TIMEIN").ToString.Trim
                nrow.QTYDAY = dr("QTYDAY").ToString.Trim
                ' When several admission rows share this AN, only the first one's ID is used.
                Dim drs As DataRow() = idxIPD.Select("AN = '" & an & "'")
                If drs.Length = 0 Then
                    addProgress()
                    Continue For
                Else
                    nrow.ID = drs(0)("ID").ToString
                    clsBusinessEntity.Lc_BusinessEntity.Insert_M12LVD(nrow)
                    addProgress()
                End If
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub ImportDRU()
        Dim hn As String
        Dim i As Integer
        Dim an As String
        Dim seq As String = ""
        Dim data_serv As String = ""
        Try
            NewProgress(1, "DRU")
            i = Array.IndexOf(fileListUC, "DRU")
            Dim fname As String = System.IO.Path.GetFileNameWithoutExtension(chkFileList(i))
            ' Only rows whose amount compares greater than '0' in the DBF query are loaded; the
            ' rest never reach the loop or the progress count.
            DAdbf = New OleDbDataAdapter(String.Format("Select * from {0} where amount > '0'", fname), CNdbf)

            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)
            ' Adds possibly absent columns as empty so that the dr(...) reads below get DBNull,
            ' which ToString turns into an empty string, instead of throwing.
            If Not DTdbf.Columns.Contains("DRUGREMARK") Then DTdbf.Columns.Add("DRUGREMARK")
            If Not DTdbf.Columns.Contains("PA_NO") Then DTdbf.Columns.Add("PA_NO")
            If Not DTdbf.Columns.Contains("AN") Then DTdbf.Columns.Add("AN")
            If Not DTdbf.Columns.Contains("TOTCOPAY") Then DTdbf.Columns.Add("TOTCOPAY")
            If Not DTdbf.Columns.Contains("USE_STATUS") Then DTdbf.Columns.Add("USE_STATUS")
            If Not DTdbf.Columns.Contains("TOTAL") Then DTdbf.Columns.Add("TOTAL")
            If Not DTdbf.Columns.Contains("SIGCODE") Then DTdbf.Columns.Add("SIGCODE")
            If Not DTdbf.Columns.Contains("SIGTEXT") Then DTdbf.Columns.Add("SIGTEXT")

            NewProgress(DTdbf.Rows.Count, "DRU")

            Dim tb As New M_12_DRUGDataTable
            For Each dr As DataRow In DTdbf.Rows
                Dim nrow = tb.NewM_12_DRUGRow
                hn = dr("HN").ToString.Trim
                ' When haveSEQ is False, seq keeps its initial empty string, so the OPD lookup
                ' below matches on SEQ = ''.
                If haveSEQ Then seq = dr("SEQ").ToString.Trim
                data_serv = getDate(dr("DATE_SERV"))

                nrow.DID = dr("DID").ToString.Trim
                nrow.DIDNAME = dr("DIDNAME").ToString
                Dim strAmount As String = dr("AMOUNT").ToString.Trim
                ' Keeps at most four decimal places, truncating without rounding. InStr is
                ' 1-based, so Substring(0, indexAmount) keeps the dot. For example, "1.234567"
                ' gives index 2, integer part "1." and decimal part "2345", so the result is
                ' "1.2345".
                If InStr(strAmount, ".") > 0 Then
                    Dim indexAmount As Integer = InStr(strAmount, ".")
                    Dim strAmountDecimal As String = Mid(strAmount, indexAmount + 1, 4)
                    Dim strAmountInteger As String = strAmount.Substring(0, indexAmount)
                    Console.WriteLine(strAmountDecimal)
                    Console.WriteLine(strAmountInteger)
                    nrow.AMOUNT = strAmountInteger & strAmountDecimal
                Else
                    nrow.AMOUNT = dr("AMOUNT").ToString.Trim
                End If

                ' AMOUNT is cut to 12 characters and DRUGPRIC to 14 after the decimal trim,
                ' counting the dot and any sign.
                If nrow.AMOUNT.Length > 12 Then nrow.AMOUNT = nrow.AMOUNT.Substring(0, 12)

                nrow.DRUGPRIC = dr("DRUGPRIC").ToString.Trim
                If nrow.DRUGPRIC.Length > 14 Then nrow.DRUGPRIC = nrow.DRUGPRIC.Substring(0, 14)
                nrow.DIDSTD = dr("DIDSTD").ToString.Trim
                If nrow.IsDIDNull Then nrow.DID = "NULL"
                an = dr("AN").ToString.Trim

                nrow.DRUGREMARK = dr("DRUGREMARK").ToString.Trim
                nrow.PA_NO = dr("PA_NO").ToString.Trim
                ' TOTAL becomes TOTPAY; when it comes out as zero, TOTPAY falls back to amount
                ' times unit price, for example AMOUNT "2.5" and DRUGPRIC "10" give 25.
                nrow.TOTPAY = clsFunction.CastDec(dr("TOTAL").ToString.Trim)
                nrow.TOTCOPAY = 0
                If nrow.TOTPAY = 0 Then
                    nrow.TOTPAY = clsFunction.CastDec(nrow.AMOUNT) * clsFunction.CastDec(nrow.DRUGPRIC)
                End If
                nrow.USE_STATUS = dr("USE_STATUS").ToString.Trim

                nrow.SIGCODE = dr("SIGCODE").ToString.Trim
                nrow.SIGTEXT = dr("SIGTEXT").ToString.Trim
                Dim Drs() As DataRow
                ' A blank AN marks an outpatient drug, looked up by HN and SEQ only when OPD or
                ' ORF is being imported. A non-blank AN is looked up in the admissions only when
                ' IPD is imported. Any other combination is skipped.
                If an = "" And (imOPD Or imORF) Then
                    Drs = importOPDT.Select(String.Format("HN='{0}' and SEQ='{1}' ", hn, seq))
                ElseIf imIPD And an <> "" Then
                    Drs = importIPDT.Select(String.Format("AN = '{0}'", an))
                Else
                    addProgress()
                    Continue For
                End If

                If Drs.Length = 0 Then
                    addProgress()
                    Continue For
                End If
                ' The first matching visit or admission supplies the ID that links the drug row to
                ' it.
                nrow.ID = Drs(0)("ID")

                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Drug(nrow)
                addProgress()

            Next
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Resets the bar to the range 0 to size. The label shows custom_text when given, otherwise
    ''' "Import " plus the name. DoEvents lets the form repaint during the long synchronous import.
    ''' </summary>
    Private Sub NewProgress(ByVal size As Integer, ByVal name As String, Optional ByVal custom_text As String = "")
        pgbImport.Minimum = 0
        pgbImport.Maximum = size
        pgbImport.Value = 0
        pgbImport.Show()
        If custom_text <> "" Then
            lbCurrentProgress.Text = custom_text
        Else
            lbCurrentProgress.Text = "Import " & name
        End If
        lbCurrentProgress.Show()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Advances the bar by its Step value; any exception, such as stepping past Maximum, is
    ''' swallowed so progress display never stops an import.
    ''' </summary>
    Private Sub addProgress()
        Try
            pgbImport.PerformStep()
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only the label is hidden; the bar stays visible with its value back at zero.
    ''' </summary>
    Private Sub endProgress()
        pgbImport.Value = 0
        lbCurrentProgress.Hide()
    End Sub

    ''' <summary>
    ''' Builds an empty table whose columns, added without a type, are all strings: identifiers,
    ''' admission and discharge times, patient details, insurance right fields and service type.
    ''' </summary>
    Private Function newDT() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("ID")

        dt.Columns.Add("HN")
        dt.Columns.Add("AN")
        dt.Columns.Add("SEQ")

        dt.Columns.Add("DATEADM")
        dt.Columns.Add("TIMEADM")
        dt.Columns.Add("DATEDSC")
        dt.Columns.Add("TIMEDSC")

        dt.Columns.Add("PERSON_TYPE")
        dt.Columns.Add("PID")
        dt.Columns.Add("TITLE")
        dt.Columns.Add("FNAME")
        dt.Columns.Add("LNAME")
        dt.Columns.Add("NAMEPAT")
        dt.Columns.Add("DOB")
        dt.Columns.Add("SEX")
        dt.Columns.Add("WEIGHT")
        dt.Columns.Add("MARRY_STATUS")
        dt.Columns.Add("NATIONS")
        dt.Columns.Add("OCCUPA")
        dt.Columns.Add("HMAIN")
        dt.Columns.Add("DISCHS")
        dt.Columns.Add("DISCHT")

        dt.Columns.Add("INSCL")
        dt.Columns.Add("UUC")
        dt.Columns.Add("IDTYPE")
        dt.Columns.Add("GOVCODE")
        dt.Columns.Add("GOVNAME")
        dt.Columns.Add("DOCNO")
        dt.Columns.Add("OWNRIGHTPID")
        dt.Columns.Add("OWNNAME")
        dt.Columns.Add("PERMITNO")
        dt.Columns.Add("SUBINSCL")
        dt.Columns.Add("RELATE_INSCL")

        dt.Columns.Add("HTYPE")
        dt.Columns.Add("SVCTYPE")
        Return dt
    End Function
    ''' <summary>
    ''' Returns an empty string when reading the field throws, for example when the column does not
    ''' exist; DBNull also yields an empty string.
    ''' </summary>
    Private Function CheckFieldImport(ByVal dr As DataRow, ByVal fieldName As String) As String
        Dim value As String = ""
        Try
            value = dr(fieldName).ToString
        Catch ex As Exception
        End Try
        Return value
    End Function
    ''' <summary>
    ''' Returns an empty string for Nothing, DBNull, blank text or the dbfEmptyDate placeholder.
    ''' Otherwise it formats the value as a short date in the current culture and passes it to
    ''' clsFunction.DateofStr. Text that Convert.ToDateTime cannot parse throws to the caller.
    ''' </summary>
    Private Function getDate(ByVal val As Object) As String
        If val Is Nothing Then Return ""
        If val Is DBNull.Value Then Return ""
        If val.ToString.Trim = "" Then Return ""
        ' val is an Object, so this comparison with the Date is late-bound.
        If val = dbfEmptyDate Then Return ""

        If TypeOf (val) Is Date Then Return clsFunction.DateofStr(CDate(val).ToShortDateString())

        Return clsFunction.DateofStr(Convert.ToDateTime(val.ToString.Trim).ToShortDateString())
    End Function
    ''' <summary>
    ''' Runs on Click rather than CheckedChanged, so only user clicks, not code setting Checked,
    ''' trigger the exclusion of IP and OP.
    ''' </summary>
    Private Sub chkORF_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkORF.Click
        If chkORF.Checked Then
            chkIP.Checked = False
            chkOP.Checked = False
        End If
    End Sub
    Private Sub chkOI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkIP.Click, chkOP.Click
        If chkIP.Checked = True Or chkOP.Checked = True Then
            chkORF.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecks ORF as well as disabling it, so ORF cannot stay selected under any other right.
    ''' </summary>
    Private Sub cboInscl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboInscl.SelectedIndexChanged
        If cboInscl.Right_id = "UCS" Then
            chkORF.Enabled = True
        Else
            chkORF.Checked = False
            chkORF.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns False with a message when INS or PAT is missing or when both IPD and OPD are
    ''' missing. Otherwise it converts each present text file into the temporary DBF store.
    ''' </summary>
    Private Function txtToDbf() As Boolean
        Try
            txtFileList = Directory.GetFiles(sbr1.Text, "*.txt")
            ' The clone is overwritten entry by entry, so fileListUC stays index-parallel to
            ' txtFileList; later lookups rely on this, such as
            ' txtFileList(Array.IndexOf(fileListUC, "PAT")). With two files of the same type code,
            ' only the first is used.
            fileListUC = txtFileList.Clone
            For i As Integer = 0 To fileListUC.Length - 1
                ' The type code is the first three letters of the file name, upper-cased. A
                ' shorter name is kept whole and matches no type.
                fileListUC(i) = Microsoft.VisualBasic.Strings.Left(System.IO.Path.GetFileNameWithoutExtension(txtFileList(i)), 3).ToUpper
            Next
            Dim str As New StringBuilder
            For i As Integer = 0 To tableList.Length - 1
                If Array.IndexOf(fileListUC, tableList(i)) < 0 Then
                    str.Append(tableList(i) + " ")
                End If
            Next
            ' The trailing space leaves an empty last element; for example, missing ODX and IRF
            ' gives "ODX IRF " and then {"ODX", "IRF", ""}.
            missingFile = str.ToString.Split(New Char() {" "c})
            If Array.IndexOf(fileListUC, "INS") = -1 Or Array.IndexOf(fileListUC, "PAT") = -1 Or (Array.IndexOf(fileListUC, "IPD") = -1 And Array.IndexOf(fileListUC, "OPD") = -1) Then
                MessageBox.Show("ไม่พบไฟล์")
                Return False
            End If

            ' Sixteen is one step for each conversion when every type is present: PAT and INS, OPD
            ' with three children, IPD with four, and five standalone types.
            NewProgress(16, "", "Preparing data...")
            putTemplate()
            condbf = GetDbfConnection(Application.StartupPath + "/Datas/tempdbf")
            condbf.Open()

            ' PAT and INS run unconditionally because the check above guarantees both exist.
            Call patToDbf()
            addProgress()
            Call insToDbf()
            addProgress()
            ' ODX, OOP and ORF are converted only under OPD, and IDX, IOP, IRF and LVD only under
            ' IPD, so a child file without its parent is ignored.
            If Not Array.IndexOf(fileListUC, "OPD") = -1 Then
                Call opdToDbf()
                addProgress()
                If Not Array.IndexOf(fileListUC, "ODX") = -1 Then
                    Call odxToDbf()
                    addProgress()
                End If

                If Not Array.IndexOf(fileListUC, "OOP") = -1 Then
                    Call oopToDbf()
                    addProgress()
                End If
                If Not Array.IndexOf(fileListUC, "ORF") = -1 Then
                    Call orfToDbf()
                    addProgress()
                End If
            End If
            If Not Array.IndexOf(fileListUC, "IPD") = -1 Then
                Call ipdToDbf()
                addProgress()
                If Not Array.IndexOf(fileListUC, "IDX") = -1 Then
                    Call idxToDbf()
                    addProgress()
                End If
                If Not Array.IndexOf(fileListUC, "IOP") = -1 Then
                    Call iopToDbf()
                    addProgress()
                End If
                If Not Array.IndexOf(fileListUC, "IRF") = -1 Then
                    Call irfToDbf()
                    addProgress()
                End If
                If Not Array.IndexOf(fileListUC, "LVD") = -1 Then
                    Call lvdToDbf()
                    addProgress()
                End If
            End If

            If Not Array.IndexOf(fileListUC, "CHT") = -1 Then
                Call chtToDbf()
                addProgress()
            End If
            If Not Array.IndexOf(fileListUC, "CHA") = -1 Then
                Call chaToDbf()
                addProgress()
            End If
            If Not Array.IndexOf(fileListUC, "AER") = -1 Then
                Call aerToDbf()
                addProgress()
            End If
            If Not Array.IndexOf(fileListUC, "ADP") = -1 Then
                Call adpToDbf()
                addProgress()
            End If


            If Not Array.IndexOf(fileListUC, "DRU") = -1 Then
                Call druToDbf()
                addProgress()
            End If
            endProgress()

            Return True
        Catch ex As Exception
            ' Any conversion error ends the whole run with False; tables already filled stay in
            ' the temporary store.
            MessageBox.Show(ex.Message, "ไม่สำเร็จ")
            endProgress()
            Return False
        Finally
            ' Runs on success, on failure and on the early return, closing the connection whenever
            ' condbf is set.
            If Not condbf Is Nothing Then
                condbf.Close()
                condbf.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Accepts only an eight-digit year-month-day string; malformed text, or a year before 1899,
    ''' becomes dbfEmptyDate.
    ''' </summary>
    Private Function ParseDate(ByVal val As String) As DateTime
        Dim dt As DateTime = Nothing
        If Not DateTime.TryParseExact(val, "yyyyMMdd", provider, Globalization.DateTimeStyles.None, dt) Then dt = dbfEmptyDate
        If dt.Year < 1899 Then dt = dbfEmptyDate
        Return dt
    End Function
    ''' <summary>
    ''' The parameters are positional "?" markers, so their order in AddRange must match the column
    ''' list in the insert text. Each line is split on "|" and padded or cut to 15 fields. Fields 0,
    ''' 2 and 3 are not used.
    ''' </summary>
    Private Sub patToDbf()
        Using cmd As OleDbCommand = condbf.CreateCommand
            cmd.CommandText = "insert into pat (hn,dob,sex,marriage,occupa,nation,person_id,namepat,title,fname,lname,idtype)values(?,?,?,?,?,?,?,?,?,?,?,?)"
            Dim p1 As OleDbParameter = New OleDbParameter("@hn", OleDbType.Char, 15)
            Dim p2 As OleDbParameter = New OleDbParameter("@dob", OleDbType.Date, 8)
            Dim p3 As OleDbParameter = New OleDbParameter("@sex", OleDbType.Char, 1)
            Dim p4 As OleDbParameter = New OleDbParameter("@marriage", OleDbType.Char, 1)
            Dim p5 As OleDbParameter = New OleDbParameter("@occupa", OleDbType.Char, 3)
            Dim p6 As OleDbParameter = New OleDbParameter("@nation", OleDbType.Char, 3)
            Dim p7 As OleDbParameter = New OleDbParameter("@person_id", OleDbType.Char, 13)
            Dim p8 As OleDbParameter = New OleDbParameter("@namepat", OleDbType.Char, 36)
            Dim p9 As OleDbParameter = New OleDbParameter("@title", OleDbType.Char, 30)
            Dim p10 As OleDbParameter = New OleDbParameter("@fname", OleDbType.Char, 40)
            Dim p11 As OleDbParameter = New OleDbParameter("@lname", OleDbType.Char, 40)
            Dim p12 As OleDbParameter = New OleDbParameter("@idtype", OleDbType.Char, 1)
            cmd.Parameters.AddRange(New OleDbParameter() {p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12})
            cmd.Prepare()
            Dim f As String = txtFileList(Array.IndexOf(fileListUC, "PAT"))
            ' Uses the system default encoding unless a byte-order mark says otherwise.
            Using reader As StreamReader = New StreamReader(f, System.Text.Encoding.Default, True)
                Do While Not reader.EndOfStream
                    Dim val As String = reader.ReadLine
                    ' Reading stops at the first blank line, so any lines after it are not
                    ' imported.
                    If val.Trim = "" Then Exit Do
                    Dim valArr As String() = val.Split("|")
                    ' Padding fills the new slots with Nothing, and the loop below turns them into
                    ' empty strings so short lines insert blanks.
                    If Not valArr.Length = 15 Then Array.Resize(valArr, 15)
                    For k As Integer = 0 To valArr.Length - 1
                        If valArr(k) Is Nothing Then valArr(k) = ""
                    Next
                    p1.Value = valArr(1)
                    p2.Value = ParseDate(valArr(4))
                    p3.Value = valArr(5)
                    p4.Value = valArr(6)
                    p5.Value = valArr(7)
                    p6.Value = valArr(8)
                    p7.Value = valArr(9)
                    p8.Value = valArr(10)
                    p9.Value = valArr(11)
                    p10.Value = valArr(12)
                    p11.Value = valArr(13)
                    p12.Value = valArr(14)
                    cmd.ExecuteNonQuery()
                Loop
            End Using
        End Using
    End Sub

End Class
