Imports System.IO
Imports Xunit
Imports ICSharpCode.SharpZipLib.Zip
Imports NPOI.HSSF.UserModel
Imports _eClaim.Framework.WinApp
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common

''' <summary>
''' Export, first-stage validation and reports (frmExportData2 and the screens it opens, frmReport,
''' frmReportFund), on claims of hospital 10011 saved with clsBusinessEntity's writers as the registration screen
''' saves them. The claims are of scheme NHS, so the screens' lists of waiting claims hold no other
''' helper's rows.
''' </summary>
Public Class ExportAndReportTests
    Implements IDisposable

    ''' <summary>
    ''' Every claim of this class has this PID. The summary report finds them by it, and each
    ''' PERSON.txt line of the 18-file export starts with it after the hospital code.
    ''' </summary>
    Private Const Pid As String = "1100000000111"
    ''' <summary>A visit date only these claims have: the fund report's date filter finds just them.</summary>
    Private Shared ReadOnly Visit As New Date(1998, 3, 11)
    ''' <summary>
    ''' Holds the claim numbers SaveClaim made, in order. ExportScreen checks exactly these, and
    ''' Dispose deletes their rows.
    ''' </summary>
    Private ReadOnly claims As New List(Of String)
    ''' <summary>
    ''' Holds delete statements for reference rows this class added, run in Dispose in the order
    ''' they were added.
    ''' </summary>
    Private ReadOnly made As New List(Of String)
    ''' <summary>
    ''' Holds output files a test produced, deleted in Dispose.
    ''' </summary>
    Private ReadOnly files As New List(Of String)
    ''' <summary>
    ''' The program looks beside its exe for Datas and Reports. Under the runner, that folder is the
    ''' runner's.
    ''' </summary>
    Private ReadOnly startup As String = Application.StartupPath

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so every test starts
    ''' with empty lists and leftover H11 claims of hospital 10011 removed.
    ''' </summary>
    Public Sub New()
        TestDatabase.Connect()
        TestDatabase.Sql("delete from m_registerdata where hcode='10011' and hn like 'H11%'")
        ' The screens take the hospital from l_confighcode and close without one.
        MakeRow("l_confighcode", "select count(*) from l_confighcode", "insert into l_confighcode(hcode,province_id) values('10011','10')", "delete from l_confighcode where hcode='10011'")
        ' The folders and templates the program has beside its exe (the runner's folder here).
        Directory.CreateDirectory(startup & "/Datas/Attach")
        ' The report screens read their .xls templates from Reports under the startup folder. The
        ' test build's templates are copied there.
        Directory.CreateDirectory(startup & "/Reports")
        For Each template In Directory.GetFiles(Path.Combine(Path.GetDirectoryName(GetType(ExportAndReportTests).Assembly.Location), "Reports"))
            Dim target As String = Path.GetFullPath(startup & "/Reports/" & Path.GetFileName(template))
            ' The copy is skipped when source and target are the same file, which happens when the
            ' startup folder is the test assembly's own folder; File.Copy onto itself would throw.
            If target <> Path.GetFullPath(template) Then File.Copy(template, target, True)
        Next
    End Sub

    ''' <summary>
    ''' The row is inserted only when the count query returns 0, and only then is its delete queued.
    ''' A row that already existed is left in place after the test. For l_confighcode, any existing
    ''' hospital means nothing is inserted.
    ''' </summary>
    Private Sub MakeRow(ByVal name As String, ByVal count As String, ByVal insert As String, ByVal delete As String)
        If CInt(ClsBusiness.Lc_Business.ExecuteValue(count)) = 0 Then
            TestDatabase.Sql(insert)
            made.Add(delete)
        End If
    End Sub

    ''' <summary>
    ''' Claim rows go first, then the queued reference deletes, then the tracked files and every
    ''' staging file under Datas/Export.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each no In claims
            For Each table In {"m_registerdata", "m_diagnosis", "m_procedures"}
                TestDatabase.Sql("delete from " & table & " where eclaim_no='" & no & "'")
            Next
        Next
        For Each statement In made
            TestDatabase.Sql(statement)
        Next
        ' The export's staging files in Datas\Export too.
        For Each f In files.Concat(Directory.GetFiles(startup & "/Datas/Export"))
            ' A tracked file may not exist if its test failed before writing it.
            If File.Exists(f) Then File.Delete(f)
        Next
    End Sub

    ''' <summary>
    ''' Saves an outpatient claim as frmRegis_OPD's Save does: RegisterData.Insert under a new claim
    ''' number, then the validation result and hash.
    ''' </summary>
    Private Function SaveClaim(ByVal hn As String, Optional ByVal pdx As String = "J00", Optional ByVal projcode As String = "", Optional ByVal scheme As String = "NHS") As String
        Dim reg As New RegisterData
        ' Numbers of this test's own: other helpers' rows in the shared database can upset GetNewClaimNo.
        reg.ECLAIM_NO = "110110000" & (claims.Count + 1).ToString("00")
        reg.HCODE = "10011"
        reg.HN = hn
        reg.PID = Pid
        reg.PERSON_TYPE = "1"
        reg.MAININSCL = scheme
        reg.TITLES = "3 นาย"
        reg.FNAME = "ทดสอบ"
        reg.LNAME = hn
        reg.SEX = "1"
        reg.DOB = "19700101"
        ' InvariantCulture keeps the Gregorian year whatever the thread's culture, so Visit gives
        ' "19980311".
        reg.DATEADM = Visit.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
        reg.TIMEADM = "0930"
        ' Discharge is the admission day, so each claim is a same-day outpatient visit.
        reg.DATEDSC = reg.DATEADM
        reg.TIMEDSC = "1030"
        reg.PDX = pdx
        reg.PROJCODE = projcode
        reg.SUMS_SERVICEITEM = "150"
        reg.STATUS = "0"
        ' The claim number is added to claims only after Insert returns True.
        Assert.True(reg.Insert())
        claims.Add(reg.ECLAIM_NO)
        ' An empty validation result and the claim's hash are stored, as the registration screen's
        ' Save does.
        clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(reg.ECLAIM_NO, "", reg.getEclaimHashCode(Nothing))
        Return reg.ECLAIM_NO
    End Function

    ''' <summary>
    ''' Sets DialogResult on every modal form except the two screens a test drives itself. In
    ''' WinForms, that ends a ShowDialog with the given answer, so the form is no longer visible and
    ''' Dialogs skips its Close.
    ''' </summary>
    Private Shared Function Answer(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dlg) If TypeOf dlg IsNot frmExport18File AndAlso TypeOf dlg IsNot frmValidateData Then dlg.DialogResult = result
    End Function

    ''' <summary>frmExportData2 as frmMain opens it, showing the waiting NHS outpatient claims in the given mode, only this test's checked.</summary>
    Private Function ExportScreen(ByVal mode As Integer) As frmExportData2
        ' The form is shown before its controls are set, so its Load has filled the combos. mode
        ' is the cboExportSource index: 1 for the .ecd export and 5 for the 18 files, as the tests
        ' use them.
        Dim f As New frmExportData2
        f.Show()
        f.cboMainInscl.Right_id = "NHS"
        f.cboType.SelectedValue = "1"
        f.cboExportSource.SelectedIndex = mode
        f.cmdDisplayData.PerformClick()
        For Each item As ListViewItem In f.lsvResult.Items
            ' Every other listed claim is unchecked. The assertion fails if any of this test's
            ' claims is missing from the list.
            item.Checked = claims.Contains(item.Text)
        Next
        Assert.Equal(claims.Count, f.lsvResult.CheckedItems.Count)
        Return f
    End Function

    ''' <summary>The tables of an .ecd: undone with clsFunction.Decrypt, then unzipped.</summary>
    Private Shared Function ReadEcd(ByVal file As String, ByVal entry As String) As DataTable
        ' The whole file is decrypted in memory, opened as a zip, and the named entry read as
        ' DataSet XML. Only its first table is returned.
        Dim zip As New ZipFile(New MemoryStream(clsFunction.Decrypt(IO.File.ReadAllBytes(file))))
        Dim ds As New DataSet
        ds.ReadXml(zip.GetInputStream(zip.GetEntry(entry)))
        Return ds.Tables(0)
    End Function

    Private Function NewestEcd() As String
        ' Picks the .ecd with the latest write time. Last throws when the folder has none. The
        ' file is queued for deletion.
        Dim ecd = New DirectoryInfo(startup & "/Datas/export_ecd").GetFiles("*.ecd").OrderBy(Function(x) x.LastWriteTimeUtc).Last().FullName
        files.Add(ecd)
        Return ecd
    End Function

    <Fact>
    Public Sub EcdExportOfTwoClaimsIsReadBackByTheImportScreen()
        Dim a = SaveClaim("H11E1"), b = SaveClaim("H11E2")
        Dim ecd As String
        ' Yes answers each confirmation the export raises.
        Using d As New Dialogs With {.OnDialog = Answer(DialogResult.Yes)}
            Dim f = ExportScreen(1)
            f.cmdExport.PerformClick()
            f.Close()
            Assert.Contains(d.Seen, Function(s) s.Contains("เรียบร้อยแล้ว"))
        End Using
        ecd = NewestEcd()
        ' The file name starts with "eclaim_", the first five characters of the hospital code,
        ' then "_OPNHS_" for outpatient NHS.
        StringAssert(Path.GetFileName(ecd), "eclaim_" & Mid(ClsVariableShare.WinApp_HCode, 1, 5) & "_OPNHS_")
        Dim reg = ReadEcd(ecd, "M_REGISTERDATA.xml")
        ' The claim numbers are sorted before comparing, so the order of rows in the file does not
        ' matter.
        Assert.Equal({a, b}, reg.Rows.Cast(Of DataRow).Select(Function(r) r("ECLAIM_NO").ToString).OrderBy(Function(x) x).ToArray)
        Assert.Equal("2", ReadEcd(ecd, "ControlXml.xml").Rows(0)("OPDCount").ToString)
        ' The export marks each sent claim with status 1 and stores the .ecd's name in
        ' filename_send.
        Assert.Equal("1", ClsBusiness.Lc_Business.ExecuteValue("select status from m_registerdata where eclaim_no='" & a & "'").ToString)
        Assert.Equal(Path.GetFileName(ecd), ClsBusiness.Lc_Business.ExecuteValue("select filename_send from m_registerdata where eclaim_no='" & b & "'").ToString)

        ' The import screen reads the file back into the database.
        TestDatabase.Sql("delete from m_registerdata where eclaim_no in ('" & a & "','" & b & "')")
        ' The register rows were deleted just before this, so the HN found afterwards can only
        ' have come from the file.
        Using d As New Dialogs
            Dim imp As New frmImportXML
            imp.Show()
            ' The status bar's text gives the folder, and the checked item in lv1 gives the file
            ' to import.
            imp.sbr1.Text = Path.GetDirectoryName(ecd)
            imp.lv1.Items.Add(Path.GetFileName(ecd)).Checked = True
            imp.btnImportecd.PerformClick()
            imp.Close()
            Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าสำเร็จ ข้อมูล 2 รายการ"))
        End Using
        Assert.Equal("H11E2", ClsBusiness.Lc_Business.ExecuteValue("select hn from m_registerdata where eclaim_no='" & b & "'").ToString)
    End Sub

    ''' <summary>
    ''' Puts the arguments in Assert.StartsWith's order: expected prefix first, then the actual
    ''' text.
    ''' </summary>
    Private Shared Sub StringAssert(ByVal text As String, ByVal start As String)
        Assert.StartsWith(start, text)
    End Sub

    <Fact>
    Public Sub UploadSendsTheEcdToTheServerWhichAnswersTheCounts()
        Dim a = SaveClaim("H11U1"), b = SaveClaim("H11U2")
        ' A folder name unique to each run, where the stub server stores what it receives.
        Dim folder = Path.Combine(Path.GetTempPath(), "b11-received-" & Guid.NewGuid.ToString("N"))
        ' The stub server's exe is found four folders above the test assembly, under stubs.
        Dim server = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(ExportAndReportTests).Assembly.Location), "../../../../stubs/InsertDBServer/bin/Debug/InsertDBServer.exe"))
        ' The proxy's URL setting points at the server on 127.0.0.1:8090.
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & server & """ 8090 """ & folder & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' ReadLine blocks until the server prints its first line, so the upload does not start
            ' before the server listens.
            p.StandardOutput.ReadLine() ' it has started listening
            Using d As New Dialogs With {.OnDialog = Answer(DialogResult.Yes)}
                Dim f = ExportScreen(1)
                f.cmdExport.PerformClick()
                ' Nothing on the screen shows the login panel (see the report); it is shown as the user would see it.
                f.pnlLoginWS.Visible = True
                ' The login sends the exported .ecd to the stub. The message box that follows
                ' reports the counts the server answered.
                f.cmdLogin.PerformClick()
                f.Close()
                Assert.Contains(d.Seen, Function(s) s.Contains("ข้อมูลผู้ป่วยนอก 2 รายการ"))
            End Using
            files.Add(NewestEcd())
            Dim sent = ClsBusiness.Lc_Business.ExecuteValue("select filename_send from m_registerdata where eclaim_no='" & a & "'").ToString
            ' The server stored the file under the same name the export wrote into filename_send.
            Assert.True(File.Exists(Path.Combine(folder, sent)))
        Finally
            ' The server is killed in Finally even when an assertion fails, so port 8090 is freed
            ' for the next run.
            p.Kill()
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Export18FileWritesItsFourFilesWithTheClaimsRows()
        ' Claim a gets J01 plus a secondary J11, and claim b gets J02 plus procedure 8801, so
        ' DIAG.txt has three lines and PROCED.txt has one.
        Dim a = SaveClaim("H11F1", "J01"), b = SaveClaim("H11F2", "J02")
        clsBusinessEntity.Lc_BusinessEntity.InstTables_M_DIAGNOSIS(a, "10011", "OP", "2", 1, "J11", "", "", "25410311", "0930")
        clsBusinessEntity.Lc_BusinessEntity.InstTables_M_PROCEDURES(b, "10011", "OP", "", 1, "8801", "", "", "25410311", "0930")
        Dim target = Path.Combine(Path.GetTempPath(), "b11-18file-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(target)
        Dim seen As New List(Of String)
        Try
            Using d As New Dialogs
                ' Only frmExport18File is handled. Any other modal form is just recorded and
                ' closed. The screen's folder tree is pointed at the temp target first.
                d.OnDialog = Sub(dlg)
                                 Dim exp = TryCast(dlg, frmExport18File)
                                 If exp Is Nothing Then Return
                                 exp.ExpTree1.ExpandANode(target)
                                 ' The message boxes it opens in turn: this dialog's own answerer.
                                 Using inner As New Dialogs
                                     exp.cmdExport.PerformClick()
                                     ' The texts are copied out before inner is disposed. They are
                                     ' asserted on after the outer Dialogs has ended.
                                     seen.AddRange(inner.Seen)
                                 End Using
                             End Sub
                Dim f = ExportScreen(5)
                f.cmdExport.PerformClick()
                f.Close()
                Assert.Contains(seen, Function(s) s.Contains("18 แฟ้ม เสร็จเรียบร้อย"))
            End Using
            ' One PERSON line per claim, each starting with hospital 10011 and the shared PID.
            Dim person = File.ReadAllLines(Path.Combine(target, "PERSON.txt"))
            Assert.Equal(2, person.Length)
            Assert.All(person, Sub(l) Assert.StartsWith("10011|" & Pid & "|", l))
            Dim diag = File.ReadAllLines(Path.Combine(target, "DIAG.txt"))
            ' Field 5 of each DIAG line is the code, in the order J11, J01, J02.
            Assert.Equal({"J11", "J01", "J02"}, diag.Select(Function(l) l.Split("|"c)(5)).ToArray)
            Assert.Equal({"8801"}, File.ReadAllLines(Path.Combine(target, "PROCED.txt")).Select(Function(l) l.Split("|"c)(4)).ToArray)
            Assert.Equal(2, File.ReadAllLines(Path.Combine(target, "SERVICE.txt")).Length)
        Finally
            Directory.Delete(target, True)
        End Try
    End Sub

    <Fact>
    Public Sub ValidationFailsAClaimMissingItsRequiredDiagnosisAndExportsTheFailures()
        ' Project T11PRJ requires diagnosis A011 (rule kind 1 of l_projectcode / l_icd10_chk).
        TestDatabase.Sql("insert into l_projectcode(code,name,maininscl,con_chk_icd10,con_chk_icd09) values('T11PRJ','โครงการทดสอบ 11','NHS','1','3')")
        made.Add("delete from l_projectcode where code='T11PRJ'")
        TestDatabase.Sql("insert into l_icd10_chk(icd10,flag,code,type) values('A011','Y','T11PRJ','l_projectcode')")
        made.Add("delete from l_icd10_chk where code='T11PRJ'")
        MakeRow("PJ10", "select count(*) from l_validatedata where code_id='PJ10'", "insert into l_validatedata(code_id,code_name,type_data) values('PJ10','รหัสวินิจฉัยไม่ตรงเงื่อนไขโครงการ','3')", "delete from l_validatedata where code_id='PJ10'")
        ' The failing claim's J00 is not the A011 that T11PRJ requires. The passing claim has A011
        ' as principal.
        Dim failing = SaveClaim("H11V1", "J00", "T11PRJ"), passing = SaveClaim("H11V2", "A011", "T11PRJ")
        ' The failure export writes Book1.xls in the temp folder. Any old copy is deleted first,
        ' so the file read later is this run's.
        Dim book = Path.Combine(Path.GetTempPath(), "Book1.xls")
        files.Add(book)
        If File.Exists(book) Then File.Delete(book)
        Dim notPassed As New List(Of String), passed As New List(Of String)
        Using d As New Dialogs
            d.OnDialog = Sub(dlg)
                             Dim v = TryCast(dlg, frmValidateData)
                             If v Is Nothing Then Return
                             ' The data is shown, then validated, then the two result lists are
                             ' read, and finally the failures are exported.
                             v.cmdShowData.PerformClick()
                             v.cmdValidate.PerformClick()
                             notPassed.AddRange(v.lsvNotResult.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                             passed.AddRange(v.lsvResult.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                             v.cmdExp.PerformClick()
                         End Sub
            Dim f As New frmExportData2
            f.Show()
            f.cboMainInscl.Right_id = "NHS"
            f.cboType.SelectedValue = "1"
            ' cmdValidateData opens frmValidateData modally, and the handler above drives it.
            f.cmdValidateData.PerformClick()
            f.Close()
        End Using
        Assert.Equal({failing}, notPassed.ToArray)
        Assert.Equal({passing}, passed.ToArray)
        ' A failed claim is left with status 2 and the failed check's code in code_id.
        Assert.Equal("2", ClsBusiness.Lc_Business.ExecuteValue("select status from m_registerdata where eclaim_no='" & failing & "'").ToString)
        Assert.Equal("PJ10", ClsBusiness.Lc_Business.ExecuteValue("select code_id from m_registerdata where eclaim_no='" & failing & "'").ToString)
        Using s = File.OpenRead(book)
            Dim sheet = New HSSFWorkbook(s).GetSheetAt(0)
            ' Row 1 holds the only failure: its claim number in cell 0 and a text starting with
            ' PJ10 in cell 11. Row 2 does not exist.
            Assert.Equal(failing, sheet.GetRow(1).GetCell(0).ToString)
            Assert.StartsWith("PJ10", sheet.GetRow(1).GetCell(11).ToString)
            Assert.Null(sheet.GetRow(2))
        End Using
    End Sub

    <Fact>
    Public Sub SummaryReportFillsItsTemplateWithTheClaims()
        Dim a = SaveClaim("H11R1"), b = SaveClaim("H11R2")
        Dim book = Path.Combine(Path.GetTempPath(), "Report1.xls")
        files.Add(book)
        Using d As New Dialogs
            Dim f As New frmReport
            f.Show()
            ' Only the two claims with Pid are found, so the count box shows 2.
            f.cboPersonType.SelectedIndex = 3 ' one person, by PID
            f.txtID_Card.Text = Pid
            f.cmdFind.PerformClick()
            Assert.Equal("2", f.txtAllData.Text)
            f.cmdExp.PerformClick()
            f.Close()
            ' An empty Seen shows the export ran without any message box.
            Assert.Empty(d.Seen)
        End Using
        Using s = File.OpenRead(book)
            Dim sheet = New HSSFWorkbook(s).GetSheetAt(0)
            ' Both header cells hold the count, followed by two spaces and the unit.
            Assert.Equal("2  รายการ", sheet.GetRow(3).GetCell(3).StringCellValue)
            Assert.Equal("2  รายการ", sheet.GetRow(3).GetCell(12).StringCellValue)
            ' The claims fill rows 5 and 6 in claim-number order, and the second row's service
            ' total prints as 150.00.
            Assert.Equal({a, b}, {sheet.GetRow(5).GetCell(0).ToString, sheet.GetRow(6).GetCell(0).ToString})
            Assert.Equal("H11R2", sheet.GetRow(6).GetCell(2).ToString)
            Assert.Equal("150.00", sheet.GetRow(6).GetCell(14).ToString)
        End Using
    End Sub

    <Fact>
    Public Sub FundReportFillsItsTemplateWithTheClaims()
        ' These claims are under scheme UCS, which the fund report lists through DefaultMaininscl.
        Dim a = SaveClaim("H11D1", scheme:="UCS"), b = SaveClaim("H11D2", scheme:="UCS")
        Dim book = Path.Combine(Path.GetTempPath(), "Report.xls")
        files.Add(book)
        ' The default scheme, as the program's start reads it from its settings.
        EclaimModule.DefaultMaininscl = "UCS"
        Using d As New Dialogs
            Dim f As New frmReportFund
            f.Show()
            ' The admission-date filter on the Visit day finds only this class's claims.
            f.chkAdm.Checked = True
            f.dateAdm1.Value = Visit
            f.dateAdm2.Value = Visit
            f.cmdFind.PerformClick()
            Assert.Equal("2", f.txtAllData.Text)
            f.cmdExp.PerformClick()
            f.Close()
            Assert.Empty(d.Seen)
        End Using
        Using s = File.OpenRead(book)
            Dim sheet = New HSSFWorkbook(s).GetSheetAt(0)
            Assert.Equal("2  รายการ", sheet.GetRow(3).GetCell(3).ToString)
            Assert.Equal("2  รายการ", sheet.GetRow(3).GetCell(12).ToString)
            Dim rows = {sheet.GetRow(7), sheet.GetRow(8)}
            ' The data rows start at row 7 and are numbered 1 and 2 in cell 0.
            Assert.Equal({"1", "2"}, rows.Select(Function(r) r.GetCell(0).ToString).ToArray)
            Dim text = String.Join("|", rows.SelectMany(Function(r) r.Cells).Select(Function(c) c.ToString))
            Assert.Contains("H11D1", text)
            Assert.Contains("H11D2", text)
            ' When row 9 is missing, CreateRow gives an empty row, so the check passes for a sheet
            ' that ends at row 8.
            Assert.DoesNotContain(If(sheet.GetRow(9), sheet.CreateRow(9)).Cells, Function(c) c.ToString.Contains("H11D"))
        End Using
    End Sub

    <Fact>
    Public Sub StatementListOpensTheInvoiceOfItsFile()
        Dim a = SaveClaim("H11S1"), b = SaveClaim("H11S2")
        ' As the REP import leaves claims paid by the fund: status 4, a transaction and its fund rows.
        made.Add("delete from m_sum_subfund where tran_id like 'T11%'")
        For Each no In {a, b}
            ' Both claims get the same statement file name and status 4, each with its own
            ' transaction "T11" plus the claim number.
            TestDatabase.Sql("update m_registerdata set status='4', tran_id='T11" & no & "', filename='H11STATEMENT', date_send='25690101' where eclaim_no='" & no & "'")
            ' Each transaction pays 120, so the statement's row shows 240 in cell 2.
            TestDatabase.Sql("insert into m_sum_subfund(tran_id,hcode,fund_type,act_amt) values('T11" & no & "','10011','OP','120')")
        Next
        Dim invoice As DataTable = Nothing
        Using d As New Dialogs
            ' The invoice view's grid table is kept so that it can be read after the form is
            ' closed.
            d.OnDialog = Sub(dlg) If TypeOf dlg Is frmReportInvoiceView Then invoice = CType(CType(dlg, frmReportInvoiceView).dgv1.DataSource, DataTable)
            Dim f As New frmReport2
            f.Show()
            f.cmdSearchData.PerformClick()
            ' Single fails unless exactly one listed statement has the file name H11STATEMENT.
            Dim row = f.dgv1.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("filename").Value.ToString = "H11STATEMENT")
            Assert.Equal(240.0, CDbl(row.Cells(2).Value))
            row.Selected = True
            ' The statement row is selected before display, so the invoice opened is that file's.
            f.cmdDisplayData.PerformClick()
            f.Close()
        End Using
        Assert.Equal({"H11S1", "H11S2"}, invoice.Rows.Cast(Of DataRow).Select(Function(r) r("hn").ToString).OrderBy(Function(x) x).ToArray)
    End Sub

    <Fact>
    Public Sub ValidationResultNamesTheDenyCodesOfAClaimThatPassedValidation()
        Dim a = SaveClaim("H11W1")
        ' As the REP import leaves a claim whose fund item was denied with a validation code.
        TestDatabase.Sql("insert into l_validatedata(code_id,code_name,type_data) values('T11D','รหัสปฏิเสธทดสอบ 11','3')")
        made.Add("delete from l_validatedata where code_id='T11D'")
        made.Add("delete from m_sum_subfund where tran_id like 'T11%'")
        ' The fund row denies item OP01 with code T11D, whose name the test inserted into
        ' l_validatedata.
        TestDatabase.Sql("insert into m_sum_subfund(tran_id,hcode,fund_type,item_code,deny) values('T11W1','10011','OP','OP01','T11D')")
        Dim f As New frmValidateResult
        ' The first deny row shows the code, the item and the code's name from l_validatedata, in
        ' that order.
        Assert.True(f.loadResult(a, "T11W1"))
        Assert.Equal({"T11D", "OP01", "รหัสปฏิเสธทดสอบ 11"}, f.lsvDenyResult.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text).ToArray)
    End Sub

    ' A claim number with no register row: the load stops, and says so.
    <Fact>
    Public Sub ValidationResultOfAnUnknownClaimShowsTheError()
        Using d As New Dialogs
            Dim f As New frmValidateResult
            ' The load returns False, and the message box it raises is recorded with its title
            ' first, which the assertion checks.
            Assert.False(f.loadResult("11011NONE", ""))
            Assert.Contains(d.Seen, Function(s) s.StartsWith("ผลการตรวจสอบ"))
        End Using
    End Sub

End Class
