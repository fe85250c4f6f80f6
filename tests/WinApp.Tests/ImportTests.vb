Imports System.IO
Imports Xunit
Imports ICSharpCode.SharpZipLib.Zip
Imports _eClaim.Framework.WinApp
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common

''' <summary>
''' The import screens: each reads files picked in its folder tree and writes claims or lookup rows.
''' Rows are hospital 10010's, HNs H10..., claim numbers 100109.....
''' </summary>
Public Class ImportTests
    Implements IDisposable

    Private Const HCODE As String = "10010"
    ''' <summary>The hospital as the program shows and stores it (Win_HCODE, claims' HCODE): code, space, name.</summary>
    Private Const HCODENAME As String = HCODE & " โรงพยาบาลทดสอบ"
    ''' <summary>
    ''' Each test instance gets its own folder, named with a GUID in N format (32 hex digits, no
    ''' dashes), so the folder trees the screens browse list only this test's files.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "b10import" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this setup runs before every test and Dispose
    ''' runs after it. The hospital is set in ClsVariableShare before any screen is created. Cleanup
    ''' also runs here so that rows left by an earlier failed run cannot change the counts.
    ''' </summary>
    Public Sub New()
        TestDatabase.Connect()
        ClsVariableShare.WinApp_HCode = HCODENAME
        Directory.CreateDirectory(dir)
        Cleanup()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Rows are removed before the folder. Directory.Delete with True also removes every file
        ' the test wrote inside the folder.
        Cleanup()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Shared because it uses no instance state. ImportXml_EcdFromExport and ImportXml_PlainZip
    ''' also call it mid-test, after the export file is written, so the claims then exist only in
    ''' that file.
    ''' </summary>
    Private Shared Sub Cleanup()
        ' The plain XML import gives the claims new numbers.
        For Each t In {"m_diagnosis", "m_serviceitem"}
            ' Child rows go first because the subquery finds their claims through m_registerdata,
            ' so deleting m_registerdata first would leave these rows behind. The pattern H1090%
            ' matches the seeded HNs H10901 and H10902 whatever claim number they were given.
            TestDatabase.Sql("delete from " & t & " where eclaim_no in (select eclaim_no from m_registerdata where hn like 'H1090%' and hcode = '" & HCODENAME & "')")
        Next
        TestDatabase.Sql("delete from m_registerdata where hn like 'H1090%' and hcode = '" & HCODENAME & "'")
        ' Then every row in the test number range goes: 10010900001 starts with 100109, as do the
        ' appeal claims 10010900003 and 10010900004.
        For Each t In {"m_registerdata", "m_diagnosis", "m_serviceitem", "m_sumfund"}
            TestDatabase.Sql("delete from " & t & " where eclaim_no like '100109%'")
        Next
        ' Payments are keyed by transaction, not by claim number: T101, T103 and T104 all match
        ' T10%.
        TestDatabase.Sql("delete from m_sum_subfund where tran_id like 'T10%'")
        ' Both drug tables are cleared of the 24-character codes beginning 100109 that the drug
        ' tests insert.
        TestDatabase.Sql("delete from l_drug_hosp where didstd like '100109%'")
        TestDatabase.Sql("delete from l_drug where didstd like '100109%'")
    End Sub

    ''' <summary>Two claims of hospital 10010 with a diagnosis each, in the state a sent claim has.</summary>
    Private Shared Sub SeedClaims(ByVal status As String)
        ' For i = 1 this gives claim 10010900001, HN H10901, PID 1100109000001, diagnosis J01 and
        ' transaction T101; i = 2 gives 10010900002, H10902, 1100109000002, J02 and T102. Both
        ' claims share filename_send, which the REP files refer to.
        For i = 1 To 2
            TestDatabase.Sql(String.Format("insert into m_registerdata (eclaim_no, hn, pid, fname, lname, hcode, person_type, dateadm, timeadm, status, tran_id, filename_send, maininscl) " &
                "values ('10010900{0:000}', 'H1090{0}', '110010900{0:0000}', 'ทดสอบ', 'นำเข้า', '{2}', '1', '2024-01-0{0}', '0800', '{1}', 'T10{0}', 'eclaim_10010_OP_25670101', 'UCS')", i, status, HCODENAME))
            TestDatabase.Sql(String.Format("insert into m_diagnosis (eclaim_no, hcode, class, subclass, seq, sdx1) values ('10010900{0:000}', '{1}', 'D', '1', '1', 'J0{0}')", i, HCODENAME))
        Next
    End Sub

    ''' <summary>
    ''' Runs a query through the program's business layer and returns the table, so the assertions
    ''' read values the way the program reads them.
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String) As DataTable
        Return ClsBusiness.Lc_Business.ExecuteQuery(sql)
    End Function

    ''' <summary>
    ''' Writes an .ecd the way frmExportData2 does: one XML per table in Datas\Export, zipped with
    ''' FastZip, the bytes passed through clsFunction.Encrypt.
    ''' </summary>
    Private Function WriteEcd(ByVal name As String, ByVal tables As IEnumerable(Of DataTable), Optional ByVal encrypt As Boolean = True) As String
        ' The XML files are staged in an Export subfolder so the zip holds only them. The folder
        ' is deleted after zipping so a later call does not pick up this call's files.
        Dim export = Path.Combine(dir, "Export")
        Directory.CreateDirectory(export)
        For Each t In tables
            ' Column names are upper-cased in place, which also changes the caller's table.
            For Each c As DataColumn In t.Columns
                c.ColumnName = c.ColumnName.ToUpper
            Next
            ' A table can belong to only one DataSet, and the tables from ExTable already sit in
            ' one, so only a free table gets a new DataSet. WriteXml on a DataSet writes every
            ' table it holds.
            Dim ds = If(t.DataSet, New DataSet)
            If t.DataSet Is Nothing Then ds.Tables.Add(t)
            ds.WriteXml(Path.Combine(export, t.TableName & ".xml"))
        Next
        Dim ecd = Path.Combine(dir, name)
        Call New FastZip().CreateZip(ecd, export, True, "")
        Directory.Delete(export, True)
        ' When encrypt is False the file stays a plain zip, which is the form the cmdImport path
        ' of frmImportXML reads in ImportXml_PlainZip.
        If encrypt Then File.WriteAllBytes(ecd, clsFunction.Encrypt(File.ReadAllBytes(ecd)))
        Return ecd
    End Function

    ''' <summary>A zip of the given XML entries, in order, passed through clsFunction.Encrypt: a file as the claims office returns it.</summary>
    Private Function WriteReturnFile(ByVal name As String, ByVal ParamArray entries() As DataTable) As String
        ' The zip is built in memory. Ending the Using closes the ZipOutputStream, which finishes
        ' the archive, and MemoryStream.ToArray still returns the bytes after the stream is
        ' closed.
        Dim ms As New MemoryStream
        Using zip As New ZipOutputStream(ms)
            For Each t In entries
                ' Entries keep the order of the arguments, each named after its table, e.g.
                ' M_REGISTERDATA.xml; AppealFile passes APPEAL_LORNETRO first.
                zip.PutNextEntry(New ZipEntry(t.TableName & ".xml"))
                ' Each table gets its own DataSet named Root, so Root is the top element of every
                ' entry's XML. The tables passed in must not already belong to another DataSet.
                Dim ds As New DataSet("Root")
                ds.Tables.Add(t)
                ds.WriteXml(zip)
            Next
        End Using
        ' The local is named file, so the File class is reached as IO.File on the next line.
        Dim file = Path.Combine(dir, name)
        IO.File.WriteAllBytes(file, clsFunction.Encrypt(ms.ToArray))
        Return file
    End Function

    ''' <summary>
    ''' Columns are added untyped, so they hold strings, and each row array fills the columns in
    ''' order. With no rows the result is a header-only table, which is what the column-check test
    ''' uses.
    ''' </summary>
    Private Shared Function Table(ByVal name As String, ByVal columns As String, ByVal ParamArray rows()() As Object) As DataTable
        Dim t As New DataTable(name)
        For Each c In columns.Split(","c)
            t.Columns.Add(c)
        Next
        For Each r In rows
            t.Rows.Add(r)
        Next
        Return t
    End Function

    ''' <summary>A statement (REP) for the two claims of file eclaim_10010_OP_25670101: claim 1 passed, claim 2 refused; and a payment.</summary>
    Private Function RepFile() As String
        ' The file's HCODE is the bare code, not HCODENAME. STATUS is 4 for claim 1 and 3 for
        ' claim 2, and the tests expect those values stored on the seeded claims together with
        ' REP10001.
        Const cols = "ECLAIM_NO,HCODE,HN,PID,DATEADM,STATUS,REP,TRAN_ID,FILENAME_SEND,IPACC,FUND_AF"
        Dim reg = Table("M_REGISTERDATA", cols,
            New Object() {"10010900001", "10010", "H10901", "1100109000001", "2024-01-01", "4", "REP10001", "T101", "eclaim_10010_OP_25670101", "1", "UCS"},
            New Object() {"10010900002", "10010", "H10902", "1100109000002", "2024-01-02", "3", "REP10001", "T102", "eclaim_10010_OP_25670101", "2", "UCS"})
        ' A single payment row, for transaction T101 of claim 1, with ACT_AMT 350.00; the tests
        ' read it back as that same text.
        Dim subfund = Table("M_SUM_SUBFUND", "TRAN_ID,IPACC,HCODE,SUB_FUND,ACT_AMT",
            New Object() {"T101", "1", "10010", "OP", "350.00"})
        Return WriteReturnFile("REP_10010_test.ecd", reg, subfund)
    End Function

    ''' <summary>The export of the seeded claims: every table of strTableList, read by claim number.</summary>
    Private Function ExportEcd(Optional ByVal encrypt As Boolean = True) As String
        ' These are the numbers SeedClaims gives its two claims.
        Dim claims = {"10010900001", "10010900002"}
        ' For each table named in strTableList, ExTable reads the rows for these claims and its
        ' first table is written to the file. The extension is .ecd when encrypted and .zip when
        ' not.
        Return WriteEcd(If(encrypt, "eclaim_10010_OP_test.ecd", "eclaim_10010_OP_test.zip"), EclaimModule.strTableList.Select(Function(t) ClsBusiness.Lc_Business.ExTable(t, claims).Tables(0)).ToList(), encrypt)
    End Function

    ''' <summary>Picks the folder in the screen's tree and ticks the file in its list, as a user does.</summary>
    Private Sub Pick(ByVal frm As Form, ByVal file As String)
        ' Controls are found by name, searching child controls too, and the first match is used,
        ' so a screen without ExpTree1 or lv1 fails here with an index error.
        Dim tree = DirectCast(frm.Controls.Find("ExpTree1", True)(0), ExpTreeLib.ExpTree)
        ' ExpandANode's result is asserted, so a folder the tree cannot open fails the test here
        ' rather than later.
        Assert.True(tree.ExpandANode(Path.GetDirectoryName(file)))
        Dim lv = DirectCast(frm.Controls.Find("lv1", True)(0), ListView)
        ' Every item is set, so only the file's own item ends up checked and any other file in the
        ' folder is unticked. The count check then proves the file was listed.
        For Each item As ListViewItem In lv.Items
            item.Checked = (item.Text = Path.GetFileName(file))
        Next
        Assert.Equal(1, lv.CheckedItems.Count)
    End Sub

    Private Shared Function ClaimRows() As String
        Dim sb As New Text.StringBuilder
        ' The left join keeps a claim that has no diagnosis, with an empty last field. Each row
        ' becomes one line of its values joined by |, and when there are no rows the result is the
        ' empty string that this class's export test checks after Cleanup.
        For Each r As DataRow In Rows("select r.eclaim_no, r.hn, r.pid, r.fname, r.status, d.sdx1 from m_registerdata r left join m_diagnosis d on r.eclaim_no = d.eclaim_no where r.eclaim_no like '100109%' order by r.eclaim_no").Rows
            sb.AppendLine(String.Join("|", r.ItemArray))
        Next
        Return sb.ToString
    End Function

    <Fact>
    Public Sub ImportXml_EcdFromExport_RestoresTheSameClaims()
        ' Status 1 is seeded. The export is taken before Cleanup, so when the import runs the
        ' claims exist only in the file.
        SeedClaims("1")
        Dim before = ClaimRows()
        Dim ecd = ExportEcd()
        Cleanup()
        Assert.Equal("", ClaimRows())

        Using frm As New frmImportXML, d As New Dialogs
            frm.Show()
            Pick(frm, ecd)
            ' btnImportecd reads the encrypted file. Equal ClaimRows before and after show the
            ' claims come back with the same numbers, HNs, PIDs, status and diagnoses.
            frm.btnImportecd.PerformClick()
            Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าสำเร็จ ข้อมูล 2 รายการ"))
        End Using
        Assert.Equal(before, ClaimRows())
    End Sub

    <Fact>
    Public Sub ImportREP_Statement_SetsStatusAndPayments()
        ' Both claims are seeded at status 1; the REP file then sets claim 1 to 4 and claim 2 to
        ' 3, and both get REP10001.
        SeedClaims("1")
        Dim rep = RepFile()
        Using frm As New frmImportREP, d As New Dialogs
            frm.Show()
            Pick(frm, rep)
            frm.btnImportREP.PerformClick()
                        Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าผลการตรวจสอบข้อมูลแล้ว"))
        End Using
        Assert.Equal("10010900001|4|REP10001;10010900002|3|REP10001;", StatusRows())
        ' The payment row did not exist before, because Cleanup removed all T10% rows, so finding
        ' it shows the import wrote m_sum_subfund.
        Assert.Equal("350.00", Rows("select act_amt from m_sum_subfund where tran_id = 'T101'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ImportREP2_Statement_SetsStatusFundsAndPayments()
        SeedClaims("1")
        Dim rep = RepFile()
        Using frm As New frmImportREP2, d As New Dialogs
            frm.Show()
            Pick(frm, rep)
            frm.btnImportREP.PerformClick()
                        Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าผลการตรวจสอบข้อมูลแล้ว"))
            ' The grid is expected to hold two rows, one for each of the file's two claims.
            Assert.Equal(2, frm.DataGridView1.Rows.Count)
        End Using
        Assert.Equal("10010900001|4|REP10001;10010900002|3|REP10001;", StatusRows())
        ' Unlike frmImportREP, this screen is also expected to write m_sumfund: two rows under the
        ' file name the claims were sent with.
        Assert.Equal(2, Rows("select * from m_sumfund where filename_send = 'eclaim_10010_OP_25670101'").Rows.Count)
        Assert.Equal("350.00", Rows("select act_amt from m_sum_subfund where tran_id = 'T101'").Rows(0)(0))
    End Sub

    ''' <summary>
    ''' Same shape as ClaimRows, but one string with a ; after each row. A null rep prints as
    ''' nothing, so a claim without one reads like 10010900002|4|;.
    ''' </summary>
    Private Shared Function StatusRows() As String
        Dim sb As New Text.StringBuilder
        For Each r As DataRow In Rows("select eclaim_no, status, rep from m_registerdata where eclaim_no like '100109%' order by eclaim_no").Rows
            sb.Append(String.Join("|", r.ItemArray) & ";")
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' The office's appeal result (APPEAL_LORNETRO first, then the claim's tables): appeal claim 3 of
    ''' claim 1 (transaction T101), with its diagnosis, payment and service item.
    ''' </summary>
    Private Function AppealFile() As String
        ' The appeal row links to claim 1 through PARENT_ECLAIM_NO and PARENT_TRAN_ID and carries
        ' EPAC_ID EP10001. Its own number, 10010900003, is in the test range, so Cleanup removes
        ' it.
        Dim reg = Table("APPEAL_LORNETRO", "ECLAIM_NO,HCODE,HN,PID,DATEADM,TIMEADM,PERSON_TYPE,STATUS,TRAN_ID,PARENT_TRAN_ID,PARENT_ECLAIM_NO,EPAC_ID,FILENAME_SEND,IPACC",
            New Object() {"10010900003", "10010", "H10901", "1100109000001", "2024-01-01", "0800", "1", "4", "T103", "T101", "10010900001", "EP10001", "APPEAL_10010_test", "1"})
        ' The diagnosis J09, the payment of 500.00 and the service item all belong to appeal claim
        ' 10010900003 or its transaction T103.
        Dim diag = Table("M_DIAGNOSIS", "ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,SDX1", New Object() {"10010900003", "10010", "D", "1", "1", "J09"})
        Dim subfund = Table("M_SUM_SUBFUND", "TRAN_ID,IPACC,HCODE,SUB_FUND,ACT_AMT", New Object() {"T103", "1", "10010", "OP", "500.00"})
        Dim item = Table("M_SERVICEITEM", "ECLAIM_NO,HCODE,SERVICETYPE", New Object() {"10010900003", "10010", "0"})
        Return WriteReturnFile("APPEAL_10010_test.ecd", reg, diag, subfund, item)
    End Function

    <Fact>
    Public Sub ImportREP2_Appeal_MarksTheAppealedClaimAndAddsTheAppeal()
        ' Both claims are seeded at status 4, the status the REP file gives a passed claim.
        SeedClaims("4")
        Dim appeal = AppealFile()
        Using frm As New frmImportREP2, d As New Dialogs
            frm.Show()
            Pick(frm, appeal)
            frm.btnImportREP.PerformClick()
            Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าข้อมูลอุทธรณ์โดยสปสช.แล้ว"))
        End Using
        ' After the import, the appealed claim 1 moves from 4 to 7, claim 2 keeps 4, and appeal
        ' claim 3 is added at 4; none of them has a rep.
        Assert.Equal("10010900001|7|;10010900002|4|;10010900003|4|;", StatusRows())
        ' The file's EPAC_ID is written onto the parent claim.
        Assert.Equal("EP10001", Rows("select epac_id from m_registerdata where eclaim_no = '10010900001'").Rows(0)(0))
        Assert.Equal("J09", Rows("select sdx1 from m_diagnosis where eclaim_no = '10010900003'").Rows(0)(0))
        Assert.Equal("500.00", Rows("select act_amt from m_sum_subfund where tran_id = 'T103'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ImportLornetroAppeal_ReplacesTheClaimsOfTheFile()
        SeedClaims("4")
        ' A stale claim 3 with its own diagnosis X01 and the bare hospital code; the assertions
        ' below require the import to replace it rather than add a second one.
        TestDatabase.Sql("insert into m_registerdata (eclaim_no, hcode, status) values ('10010900003', '10010', '1')")
        TestDatabase.Sql("insert into m_diagnosis (eclaim_no, hcode, sdx1) values ('10010900003', '10010', 'X01')")
        Dim appeal = AppealFile()
        Using frm As New frmImportLornetroAppeal, d As New Dialogs
            frm.Show()
            Pick(frm, appeal)
            frm.btnImportREP.PerformClick()
            Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าข้อมูลอุทธรณ์โดยสปสช.แล้ว"))
        End Using
        ' Unlike frmImportREP2, this screen leaves claim 1 at status 4.
        Assert.Equal("10010900001|4|;10010900002|4|;10010900003|4|;", StatusRows())
        Dim claim = Rows("select r.hcode, r.hn, r.tran_id, d.sdx1, d.hcode from m_registerdata r join m_diagnosis d on r.eclaim_no = d.eclaim_no where r.eclaim_no = '10010900003'")
        ' The file's bare HCODE 10010 is stored as HCODENAME on both the claim and its diagnosis.
        ' The join yields one row, so the old X01 diagnosis is gone.
        Assert.Equal(HCODENAME & "|H10901|T103|J09|" & HCODENAME, String.Join("|", claim.Rows(0).ItemArray))
        Assert.Equal(1, claim.Rows.Count)
    End Sub

    <Fact>
    Public Sub ImportLornetroAppeal_TwoFilesInOneClick_ImportsBoth()
        SeedClaims("4")
        Dim first = AppealFile()
        ' The second file has no parent columns, and its claim 10010900004 reuses claim 2's HN and
        ' PID.
        Dim reg = Table("APPEAL_LORNETRO", "ECLAIM_NO,HCODE,HN,PID,DATEADM,TIMEADM,PERSON_TYPE,STATUS,TRAN_ID,FILENAME_SEND",
            New Object() {"10010900004", "10010", "H10902", "1100109000002", "2024-01-02", "0800", "1", "4", "T104", "APPEAL_10010_test2"})
        Dim diag = Table("M_DIAGNOSIS", "ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,SDX1", New Object() {"10010900004", "10010", "D", "1", "1", "J10"})
        Dim second = WriteReturnFile("APPEAL_10010_test2.ecd", reg, diag)
        Using frm As New frmImportLornetroAppeal, d As New Dialogs
            frm.Show()
            Pick(frm, first)
            ' Pick unchecks everything but the first file; the second file is then ticked too, so
            ' two items are checked for one click.
            frm.lv1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = Path.GetFileName(second)).Checked = True
            frm.btnImportREP.PerformClick()
            ' One message is shown per imported file, so exactly two are expected.
            Assert.Equal(2, d.Seen.Where(Function(s) s.Contains("นำเข้าข้อมูลอุทธรณ์โดยสปสช.แล้ว")).Count)
        End Using
        ' The diagnoses from both files, in claim-number order.
        Assert.Equal("J09|J10", String.Join("|", Rows("select sdx1 from m_diagnosis where eclaim_no in ('10010900003', '10010900004') order by eclaim_no").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
    End Sub

    <Fact>
    Public Sub WrongKindOfFile_ShowsTheMessage_AndChangesNothing()
        ' ClaimRows is taken after the export, which only reads the claims.
        SeedClaims("1")
        Dim export = ExportEcd()
        Dim before = ClaimRows()
        Using frm As New frmImportREP2, d As New Dialogs
            frm.Show()
            Pick(frm, export)
            frm.btnImportREP.PerformClick()
            ' Each seen entry is split on | and its third field is the message text. The array
            ' equality requires exactly one message.
            Assert.Equal({"ไฟล์ที่นำเข้าผิดประเภท กรุณานำไฟล์ตอบกลับ(REP)นำเข้าใหม่อีกครั้ง"}, d.Seen.Select(Function(s) s.Split("|"c)(2).Trim))
        End Using
        ' The REP file is then offered to the appeal screen, which must refuse it too, with a
        ' shorter message.
        Dim rep = RepFile()
        Using frm As New frmImportLornetroAppeal, d As New Dialogs
            frm.Show()
            Pick(frm, rep)
            frm.btnImportREP.PerformClick()
            Assert.Equal({"ไฟล์ที่นำเข้าผิดประเภท"}, d.Seen.Select(Function(s) s.Split("|"c)(2).Trim))
        End Using
        Assert.Equal(before, ClaimRows())
        ' Neither refused file wrote a payment row.
        Assert.Equal(0, Rows("select * from m_sum_subfund where tran_id like 'T10%'").Rows.Count)
    End Sub

    <Fact>
    Public Sub HospDrugImport_ReadsCodesFromATextFile()
        ' Two catalogue drugs; only the second is already in the hospital's list.
        TestDatabase.Sql("insert into l_drug (didstd, tradename, genericname) values ('100109000000000000000001', 'ยาทดสอบหนึ่ง', 'TEST ONE'), ('100109000000000000000002', 'ยาทดสอบสอง', 'TEST TWO')")
        TestDatabase.Sql("insert into l_drug_hosp (didstd, flag_hosp, workingcode, hcode) values ('100109000000000000000002', '1', '100109000000000000000002', '10010')")
        Dim list = Path.Combine(dir, "drugs.txt")
        ' Four lines: a new drug, one already in the hospital list, one absent from l_drug, and a
        ' seven-character code shorter than the others. The last three are expected in the saved
        ' refusal file, each with a tab and its reason.
        File.WriteAllLines(list, {"100109000000000000000001", "100109000000000000000002", "100109000000000000000009", "1001090"})
        Dim saved = Path.Combine(dir, "refused.txt")
        ' Set once the result form has been handled, so later ticks do not click Save again while
        ' the form is still visible.
        Dim saving As Boolean = False
        ' The file dialog and the result form open while Dialogs is busy with the import form: a
        ' timer of their own answers them.
        Dim nested As New Timer With {.Interval = 50}
        ' A Windows Forms timer ticks on the UI thread, including while a modal dialog runs its
        ' own message loop. That lets the handler act on forms opened from inside the button
        ' clicks below.
        AddHandler nested.Tick, Sub()
                                    ' ToList copies the open forms first, because a click can
                                    ' close a form and change Application.OpenForms during the
                                    ' loop.
                                    For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                        Dim res = TryCast(f, frmHospDrugImportResult)
                                        If res IsNot Nothing AndAlso res.Visible AndAlso Not saving Then
                                            ' The user saves the refused codes to a file, then closes the list.
                                            saving = True
                                            res.SaveFileDialog1.FileName = saved
                                            ' BeginInvoke runs the clicks after this tick returns.
                                            ' cmdSave blocks while its file dialog is open, a
                                            ' later tick answers that dialog through the branch
                                            ' below, and cmdClose runs once Save returns.
                                            res.BeginInvoke(Sub()
                                                                res.cmdSave.PerformClick()
                                                                res.cmdClose.PerformClick()
                                                            End Sub)
                                        ElseIf f.Modal AndAlso f.Visible AndAlso f.GetType.Namespace = "System.Windows.Forms" Then
                                            ' AllControls searches nested controls because the
                                            ' button may sit inside a container; First throws if
                                            ' neither button is found.
                                            AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                                        End If
                                    Next
                                End Sub
        ' Started before the screen opens, so it is already running when the first modal form
        ' appears.
        nested.Start()
        Using frm As New frmHospDrug, d As New Dialogs
            ' Dialogs passes the import form to this handler. The file name is set before
            ' btnBrowse, so the browse step's file dialog already has it when the timer answers
            ' that dialog.
            d.OnDialog = Sub(f)
                             Dim import = DirectCast(f, frmHospDrugImport)
                             import.OpenFileDialog1.FileName = list
                             import.btnBrowse.PerformClick()
                             import.btnImport.PerformClick()
                         End Sub
            frm.Show()
            frm.btnImport.PerformClick()
            ' The new drug shows in the screen's grid of hospital drugs, with its code in the
            ' first cell.
            Assert.Contains(frm.dgvDrug.Rows.Cast(Of DataGridViewRow)(), Function(r) CStr(r.Cells(0).Value) = "100109000000000000000001")
        End Using
        ' Disposed once the screen is closed, so it cannot click in later tests.
        nested.Dispose()
        ' The accepted drug is stored with the bare hospital code.
        Assert.Equal("10010", Rows("select hcode from l_drug_hosp where didstd = '100109000000000000000001'").Rows(0)(0))
        ' Blank lines are filtered out of the saved file before comparing.
        Assert.Equal({"100109000000000000000002" & vbTab & "รหัสซ้ำ",
                      "100109000000000000000009" & vbTab & "ไม่มีข้อมูลยารหัสนี้",
                      "1001090" & vbTab & "รหัสไม่ครบ 24 หลัก"}, File.ReadAllLines(saved).Where(Function(l) l <> ""))
    End Sub

    ''' <summary>
    ''' Depth-first: each child, then all of that child's descendants, recursively; the control
    ''' itself is not included.
    ''' </summary>
    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function


    ''' <summary>Claims the text screens made for hospital 10010, with their diagnoses and service items.</summary>
    Private Shared Function TextClaims() As DataTable
        ' The left join on servicetype 0 adds the claim's sumsall_1 where such a service item
        ' exists. The fname filter B10% finds the claims the text tests made, since their numbers
        ' are not known in advance.
        Return Rows("select r.hn, r.an, r.fname, r.lname, r.person_type, r.dateadm, r.status, s.sumsall_1 from m_registerdata r left join m_serviceitem s on r.eclaim_no = s.eclaim_no and s.servicetype = '0' where r.hcode = '" & HCODENAME & "' and r.fname like 'B10%' order by r.fname")
    End Function

    Private Shared Sub CleanupTextClaims()
        ' Child tables go first, as in Cleanup, because the subquery finds the claims through
        ' m_registerdata.
        For Each t In {"m_diagnosis", "m_procedures", "m_serviceitem", "m_hc", "m_hc_opheart", "m_serviceother", "m_instrument", "m_specialdiag"}
            TestDatabase.Sql("delete from " & t & " where eclaim_no in (select eclaim_no from m_registerdata where hcode = '" & HCODENAME & "' and fname like 'B10%')")
        Next
        TestDatabase.Sql("delete from m_registerdata where hcode = '" & HCODENAME & "' and fname like 'B10%'")
    End Sub

    <Fact>
    Public Sub ImportText_CsvFile_MakesAClaimPerLine()
        ' Cleaned at the start too, in case a failed earlier run left B10 claims behind.
        CleanupTextClaims()
        Dim csv = Path.Combine(dir, "opd.txt")
        ' The screen reads the file in the machine's ANSI code page (Encoding.Default).
        File.WriteAllLines(csv, {"1,B10ONE,IMPORT,1,19800101,20240105,20240105,1,1,,,J00,,,,", "1,B10TWO,IMPORT,2,19900101,20240106,20240106,1,1,,,J01,,,,"}, Text.Encoding.Default)
        Try
            Using frm As New frmImportText, d As New Dialogs
                frm.Show()
                ' Unlike Pick, the file is selected rather than checked, and ExpandANode's result
                ' is not asserted.
                DirectCast(frm.Controls.Find("ExpTree1", True)(0), ExpTreeLib.ExpTree).ExpandANode(dir)
                frm.lv1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "opd.txt").Selected = True
                frm.btnImport.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าข้อมูลไม่สำเร็จ 0 record"))
            End Using
            Dim claims = TextClaims()
            Assert.Equal(2, claims.Rows.Count)
            ' Skipping hn and an leaves fname, lname, person_type and dateadm. The file's
            ' admission year is expected back 543 higher, e.g. 20240105 becomes 25670105.
            Assert.Equal("B10ONE|IMPORT|1|25670105", String.Join("|", claims.Rows(0).ItemArray.Skip(2).Take(4)))
            ' The file's charges: 500 in SEV05 and 500 in SEV11.
            Assert.Equal(1000D, CDec(claims.Rows(0)("sumsall_1")))
        Finally
            CleanupTextClaims()
        End Try
    End Sub

    <Fact>
    Public Sub ImportText_ClaimFailingItsProjectRule_IsCountedAndStoredAsNotPassed()
        CleanupTextClaims()
        ' Project B10PRJ requires diagnosis A011 (rule kind 1 of l_projectcode / l_icd10_chk).
        TestDatabase.Sql("delete from l_projectcode where code = 'B10PRJ'")
        TestDatabase.Sql("delete from l_icd10_chk where code = 'B10PRJ'")
        TestDatabase.Sql("insert into l_projectcode(code, name, maininscl, con_chk_icd10, con_chk_icd09) values('B10PRJ', 'B10 project', 'UCS', '1', '3')")
        TestDatabase.Sql("insert into l_icd10_chk(icd10, flag, code, type) values('A011', 'Y', 'B10PRJ', 'l_projectcode')")
        Dim csv = Path.Combine(dir, "opd.txt")
        ' Both lines name project B10PRJ in field 10; B10FAIL has diagnosis J00 and B10PASS has
        ' A011.
        File.WriteAllLines(csv, {"1,B10FAIL,IMPORT,1,19800101,20240105,20240105,1,1,B10PRJ,,J00,,,,", "1,B10PASS,IMPORT,2,19900101,20240106,20240106,1,1,B10PRJ,,A011,,,,"}, Text.Encoding.Default)
        Try
            Using frm As New frmImportText, d As New Dialogs
                frm.Show()
                DirectCast(frm.Controls.Find("ExpTree1", True)(0), ExpTreeLib.ExpTree).ExpandANode(dir)
                frm.lv1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "opd.txt").Selected = True
                frm.btnImport.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("- ผ่านการตรวจสอบขั้นต้น 1 record") AndAlso s.Contains("ไม่ผ่านการตรวจสอบขั้นต้น 1 record"))
            End Using
            ' Both claims are stored, the failing one with status 2 and the passing one with 0,
            ' listed in fname order.
            Assert.Equal("B10FAIL|2|B10PASS|0", String.Join("|", TextClaims().Rows.Cast(Of DataRow).SelectMany(Function(r) {r("fname"), r("status")})))
        Finally
            CleanupTextClaims()
            ' The rule rows are removed here even when an assertion fails.
            TestDatabase.Sql("delete from l_projectcode where code = 'B10PRJ'")
            TestDatabase.Sql("delete from l_icd10_chk where code = 'B10PRJ'")
        End Try
    End Sub

    <Fact>
    Public Sub ImportFormatText_IpdFormattedText_MakesTheAdmission()
        CleanupTextClaims()
        ' Pipe-separated IPADT fields: AN, HN, PID, the name B10IPD IMPORT, which is expected to
        ' come back as fname B10IPD and lname IMPORT, and the hospital code 10010 further on.
        Dim ipadt = String.Join("|", {"AN10001", "H10001", "0", "3100109000001", "B10IPD IMPORT", "19800101", "1", "", "", "099", "20240105", "0800", "20240107", "1000", "", "2", "1", "1", "", "IP",
                                      "", "", "", "", "", "", "", "10010", "", "", "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Dim txt = Path.Combine(dir, "ipd.txt")
        ' Sections are bracketed by tags and joined with LF. The IPBILL line gives AN10001 an
        ' amount of 1200.00, which is expected as sumsall_1.
        File.WriteAllText(txt, String.Join(vbLf, {"<IPADT>", ipadt, "</IPADT>", "<IPBILL>", "AN10001|1|1|1200.00", "</IPBILL>", "<IPADDPAY>", "</IPADDPAY>", "<IPDX>", "</IPDX>", "<IPOP>", "</IPOP>"}), Text.Encoding.Default)
        Try
            Using frm As New frmImportFormatText, d As New Dialogs
                frm.Show()
                DirectCast(frm.Controls.Find("ExpTree1", True)(0), ExpTreeLib.ExpTree).ExpandANode(dir)
                frm.lv1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "ipd.txt").Selected = True
                frm.btnImport.PerformClick()
                Assert.Equal(0, frm.lsvPrevalidate.Items.Count)
                Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าข้อมูลสำเร็จ"))
            End Using
            Dim claims = TextClaims()
            ' Take(6) gives hn, an, fname, lname, person_type and dateadm; person_type is 2 and
            ' the dateadm year is 543 higher than in the file.
            Assert.Equal("H10001|AN10001|B10IPD|IMPORT|2|25670105", String.Join("|", claims.Rows(0).ItemArray.Take(6)))
            Assert.Equal(1200D, CDec(claims.Rows(0)("sumsall_1")))
        Finally
            CleanupTextClaims()
        End Try
    End Sub

    <Fact>
    Public Sub ImportFormatText_IpdInstrumentLine_IsPricedFromTheInstrumentList()
        CleanupTextClaims()
        ' Delete then insert, so a leftover row cannot duplicate it. The row's
        ' startdate-to-expdate span covers the admission, and its maininscl is UCS.
        TestDatabase.Sql("delete from l_instrumentitem where code = 'B10INST'")
        TestDatabase.Sql("insert into l_instrumentitem (code, name, unit, cost, maininscl, startdate, expdate) values ('B10INST', 'B10 instrument', 'u', 100, 'UCS', '2023-10-01', '2024-09-30')")
        Dim ipadt = String.Join("|", {"AN10002", "H10002", "0", "3100109000002", "B10INST IMPORT", "19800101", "1", "", "", "099", "20240105", "0800", "20240107", "1000", "", "2", "1", "1", "", "IP",
                                      "", "", "", "", "", "", "", "10010", "", "", "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""})
        Dim txt = Path.Combine(dir, "ipd.txt")
        ' The IPADDPAY line names B10INST with quantity 2 at 100.00 each, 200.00 in total.
        File.WriteAllText(txt, String.Join(vbLf, {"<IPADT>", ipadt, "</IPADT>", "<IPBILL>", "AN10002|1|1|1200.00", "</IPBILL>", "<IPADDPAY>", "AN10002|2|B10INST|||100.00|2|200.00|0.00", "</IPADDPAY>", "<IPDX>", "</IPDX>", "<IPOP>", "</IPOP>"}), Text.Encoding.Default)
        Try
            Using frm As New frmImportFormatText, d As New Dialogs
                frm.Show()
                DirectCast(frm.Controls.Find("ExpTree1", True)(0), ExpTreeLib.ExpTree).ExpandANode(dir)
                frm.lv1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "ipd.txt").Selected = True
                frm.btnImport.PerformClick()
                Assert.Equal(0, frm.lsvPrevalidate.Items.Count)
                Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าข้อมูลสำเร็จ"))
            End Using
            ' The stored code joins the list's code and name with a space. The unit u comes from
            ' l_instrumentitem and the quantity 2 from the file.
            Assert.Equal("B10INST B10 instrument|u|2|100.00", String.Join("|", Rows("select i.code, i.unit, i.qty, i.cost from m_instrument i join m_registerdata r on r.eclaim_no = i.eclaim_no where r.an = 'AN10002' and r.fname like 'B10%'").Rows(0).ItemArray))
        Finally
            CleanupTextClaims()
            TestDatabase.Sql("delete from l_instrumentitem where code = 'B10INST'")
        End Try
    End Sub

    <Fact>
    Public Sub Import18File_TextFiles_FillTheM18Tables()
        ' The four files get a folder of their own, and the screen is given that folder rather
        ' than a picked file.
        Dim folder = Path.Combine(dir, "18files")
        Directory.CreateDirectory(folder)
        ' Joins fields with |; each file holds one line ending in LF.
        Dim line = Function(f As String()) String.Join("|", f)
        File.WriteAllText(Path.Combine(folder, "person.txt"), line({"HOSP", "B10NAME", "B10P1", "", "", "H10181", "19800101", "HID1", "10010", "1", "", "", "", "", "", "1", "2", "", "1"}) & vbLf, Text.Encoding.Default)
        File.WriteAllText(Path.Combine(folder, "service.txt"), line({"HOSP", "B10P1", "S1", "20240105", "", "", "", "", "", "", "", "", "", "0800", "1", "0900"}) & vbLf, Text.Encoding.Default)
        ' As frmExport18File writes DIAG.txt: the type in field 4, the code in field 5.
        File.WriteAllText(Path.Combine(folder, "diag.txt"), line({"HOSP", "B10P1", "S1", "20240105", "1", "J00"}) & vbLf, Text.Encoding.Default)
        File.WriteAllText(Path.Combine(folder, "procedure.txt"), line({"HOSP", "B10P1", "S1", "20240105", "8901"}) & vbLf, Text.Encoding.Default)
        Try
            Using frm As New frmImport18FileNew, d As New Dialogs
                frm.Show()
                ' Here the tree's expansion is asserted, through the form's ExpTree1 field.
                Assert.True(frm.ExpTree1.ExpandANode(folder))
                frm.btnImport18.PerformClick()
                Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าข้อมูลเสร็จเรียบร้อย"))
            End Using
            ' Every file keys its rows by B10P1, which the m_18 tables hold in 18fpid.
            Assert.Equal("B10P1|HID1|B10NAME|H10181|19800101|1|10010|1|1|2", String.Join("|", Rows("select * from m_18_person where 18fpid = 'B10P1'").Rows(0).ItemArray))
            Assert.Equal("B10P1|S1|20240105|1|0800|0900", String.Join("|", Rows("select * from m_18_service where 18fpid = 'B10P1'").Rows(0).ItemArray))
            Assert.Equal("J00", Rows("select diag from m_18_diag where 18fpid = 'B10P1'").Rows(0)(0))
            Assert.Equal("8901", Rows("select proc1 from m_18_proc where 18fpid = 'B10P1'").Rows(0)(0))
        Finally
            ' All four tables are emptied by the B10 key even if an assertion failed.
            For Each t In {"m_18_person", "m_18_service", "m_18_diag", "m_18_proc"}
                TestDatabase.Sql("delete from " & t & " where 18fpid like 'B10%'")
            Next
        End Try
    End Sub

    <Fact>
    Public Sub ImportXml_PlainZip_AddsTheClaimsUnderNewNumbers()
        SeedClaims("1")
        Dim zip = ExportEcd(False)
        Cleanup()
        ' Read after Cleanup and before the import, so this is the number the first imported claim
        ' should get.
        Dim next1 = CLng(ClsBusiness.Lc_Business.GetNewClaimNo())

        Using frm As New frmImportXML, d As New Dialogs
            frm.Show()
            Pick(frm, zip)
            frm.cmdImport.PerformClick()
            Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าสำเร็จ ข้อมูล 2 รายการ"))
        End Using
        Dim claims = Rows("select r.eclaim_no, r.hn, d.sdx1 from m_registerdata r left join m_diagnosis d on r.eclaim_no = d.eclaim_no where r.hn like 'H1090%' and r.hcode = '" & HCODENAME & "' order by r.hn")
        ' If next1 were 12345, the expected claims would be 00000012345 for H10901 and 00000012346
        ' for H10902: the new numbers follow HN order, padded to 11 digits.
        Assert.Equal((next1).ToString("00000000000") & "|H10901|J01;" & (next1 + 1).ToString("00000000000") & "|H10902|J02;",
                     String.Concat(claims.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray) & ";")))
    End Sub

    <Fact>
    Public Sub ImportREP2_Op43File_ReplacesTheClaimsAndTheirTables()
        SeedClaims("1")
        ' The registration table here is M_REGISTER, and its FILENAME_SEND matches the file's
        ' name.
        Dim reg = Table("M_REGISTER", "ECLAIM_NO,HCODE,HN,PID,DATEADM,TIMEADM,PERSON_TYPE,STATUS,REP,TRAN_ID,FILENAME_SEND,IPACC",
            New Object() {"10010900001", "10010", "H10901", "1100109000001", "25670101", "0800", "1", "4", "REP10043", "T101", "eclaim_10010_OP43_25670101", "1"})
        Dim diag = Table("M_DIAGNOSIS", "ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,SDX1", New Object() {"10010900001", "10010", "D", "1", "1", "J43"})
        Dim op43 = WriteReturnFile("eclaim_10010_OP43_25670101.ecd", reg, diag)
        Using frm As New frmImportREP2, d As New Dialogs
            frm.Show()
            Pick(frm, op43)
            frm.Button1.PerformClick()
            Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าผลการตรวจสอบข้อมูลแล้ว"))
        End Using
        ' Only claim 1 is in the file: it gets status 4 and REP10043, while claim 2 keeps its
        ' seeded status 1 and no rep.
        Assert.Equal("10010900001|4|REP10043;10010900002|1|;", StatusRows())
        Assert.Equal("J43", Rows("select sdx1 from m_diagnosis where eclaim_no = '10010900001'").Rows(0)(0))
        ' One m_sumfund row is written under the OP43 file name.
        Assert.Equal(1, Rows("select * from m_sumfund where filename_send = 'eclaim_10010_OP43_25670101'").Rows.Count)
    End Sub

    ''' <summary>
    ''' After a good preview the grid keeps its table; a later read that fails leaves the screen's
    ''' table new and empty (Mono has no OLE DB, so the read itself cannot run here). The column
    ''' check must refuse it, since Import reads that table, not the grid.
    ''' </summary>
    <Fact>
    Public Sub CatalogueImports_ReadFailingAfterAGoodPreview_IsRefusedByTheColumnCheck()
        ' The preview grid gets a table with the catalogue's headers and no rows. validateDT is
        ' private, so it is reached by reflection, and Invoke returns its Boolean boxed.
        Using frm As New frmImportDrugCatalog, d As New Dialogs
            frm.Show()
            frm.dgvPreview.DataSource = Table("Sheet0", "HOSPDRUGCODE,PRODUCTCAT,TMTID,SPECPREP,GENERICNAME,TRADENAME,DFSCODE,DOSAGEFORM,STRENGTH,CONTENT,UNITPRICE,DISTRIBUTOR,MANUFACTURER,ISED_APPROVED,NDC24_APPROVED,PACKSIZE,PACKPRICE,UPDATEFLAG,DATECHANGE,DATEUPDATE,DATEEFFECTIVE")
            Assert.False(CBool(frm.GetType.GetMethod("validateDT", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing)))
        End Using
        ' The same check for the TMLT screen, whose preview grid is dgvPreviewTMTL.
        Using frm As New frmImportDataTMLT, d As New Dialogs
            frm.Show()
            frm.dgvPreviewTMTL.DataSource = Table("Sheet0", "CODE,NAME,UNIT,COST,GYEAR,EXPDATE,STARTDATE,FLAG,TYPE_INSERT,LABCODE,TMLTCODE,TMLTNAME,HCODE_PRICE,LOINC,TYPE_L,MAININSCL")
            Assert.False(CBool(frm.GetType.GetMethod("validateDT", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing)))
        End Using
    End Sub

    ''' <summary>
    ''' Import of the drug catalogue and of the TMLT lab list. Date cells the sheet holds as dates
    ''' come from the provider as Date values, not as text (the read itself cannot run here, so the
    ''' read table is handed to the screen).
    ''' </summary>
    <Fact>
    Public Sub CatalogueImports_TakeDateCellsThatComeAsDates()
        TestDatabase.Sql("insert into l_databaseversion (version) values ('25630601')")
        ' The lab row's MAININSCL, T5X, matches this l_labcat row.
        TestDatabase.Sql("insert into l_labcat (maininscl) values ('T5X')")
        ' One Date value fills every date cell, so each stored date can be compared with it.
        Dim day As New Date(2021, 1, 5)
        Dim drugs = Table("Sheet0", "HOSPDRUGCODE,PRODUCTCAT,TMTID,SPECPREP,GENERICNAME,TRADENAME,DFSCODE,DOSAGEFORM,STRENGTH,CONTENT,UNITPRICE,DISTRIBUTOR,MANUFACTURER,ISED_APPROVED,NDC24_APPROVED,PACKSIZE,PACKPRICE,UPDATEFLAG")
        Dim labs = Table("Sheet0", "CODE,NAME,UNIT,COST,GYEAR,FLAG,TYPE_INSERT,LABCODE,TMLTCODE,TMLTNAME,HCODE_PRICE,LOINC,TYPE_L,MAININSCL")
        ' The date columns are added after the text ones and typed as Date. Each row array ends
        ' with its date values in column order: three for drugs, two for labs.
        For Each c In {"DATECHANGE", "DATEUPDATE", "DATEEFFECTIVE"}
            drugs.Columns.Add(c, GetType(Date))
        Next
        labs.Columns.Add("EXPDATE", GetType(Date))
        labs.Columns.Add("STARTDATE", GetType(Date))
        drugs.Rows.Add("T5DRUG1", "1", "", "", "T5 GENERIC", "T5 TRADE", "", "TABLET", "", "", "10", "", "", "E", "", "", "100", "A", day, day, day)
        labs.Rows.Add("T5LAB1", "T5 lab", "test", "80", "2564", "", "1", "T5LC1", "T5TMLT1", "T5 tmlt", "75", "", "SEV7", "T5X", day, day)
        Try
            ' Both forms are built before the loop, and each is disposed by its Using.
            For Each screen As Form In {New frmImportDrugCatalog, New frmImportDataTMLT}
                Dim sheet = If(TypeOf screen Is frmImportDrugCatalog, drugs, labs)
                Using frm = screen, d As New Dialogs
                    frm.Show()
                    ' The sheet is put straight into the private field sdt, which import reads,
                    ' and import is then invoked directly.
                    frm.GetType.GetField("sdt", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(frm, sheet)
                    frm.GetType.GetMethod("import", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, Nothing)
                    ' import is expected to set the row's STATUS to Success once it accepts the
                    ' Date cells.
                    Assert.Equal("Success", sheet.Rows(0)("STATUS"))
                End Using
            Next
        Finally
            ' The version row would make the patch screen take later patches as old.
            TestDatabase.Sql("delete from l_databaseversion where version = '25630601'")
        End Try
        ' The drug's dateeffective and the lab's startdate, stored in l_sev7 (the lab row's TYPE_L
        ' is SEV7), come back as the same day.
        Assert.Equal(day, CDate(Rows("select dateeffective from l_drug_catalog where hospdrugcode = 'T5DRUG1'").Rows(0)(0)))
        Assert.Equal(day, CDate(Rows("select startdate from l_sev7 where code = 'T5LAB1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub HospDrug_AddAndDeleteADrug()
        ' A 24-character code in the 100109 range, so Cleanup removes it.
        Const code = "100109000000000000000003"
        TestDatabase.Sql("insert into l_drug (didstd, tradename, genericname, unit, cost) values ('" & code & "', 'B10DRUG', 'B10 GENERIC', 'TAB', 2.5)")
        Using frm As New frmHospDrug, d As New Dialogs
            frm.Show()
            ' Typing the code makes the list of matching drugs under the box visible.
            frm.txtDrugID.Text = code
            Assert.True(frm.dvgDisplayDrug.Visible)
            ' The user double-clicks the drug in the list under the code box.
            frm.GetType.GetMethod("dvgDisplayDrug_CellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {frm.dvgDisplayDrug, New DataGridViewCellEventArgs(0, 0)})
            ' The double-click copies the drug's tradename into the name box.
            Assert.Equal("B10DRUG", frm.txtDrugName.Text)
            frm.cmdAdd_INSTRUMENT.PerformClick()
            ' The drug is added with the bare hospital code.
            Assert.Equal("10010", Rows("select hcode from l_drug_hosp where didstd = '" & code & "'").Rows(0)(0))

            Dim row = frm.dgvDrug.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = code)
            frm.dgvDrug.ClearSelection()
            ' Only this row is selected, so the delete acts on it alone.
            row.Selected = True
            frm.cmdDel_INSTRUMENT.PerformClick()
            ' An empty Seen shows that no dialog appeared during the add or the delete.
            Assert.Empty(d.Seen)
        End Using
        Assert.Equal(0, Rows("select * from l_drug_hosp where didstd = '" & code & "'").Rows.Count)
    End Sub

    <Fact>
    Public Sub HospDrug_PickedDrugFillsItsDetailBoxes()
        Const code = "100109000000000000000004"
        TestDatabase.Sql("insert into l_drug (didstd, tradename, genericname, companyname, strength, dosageform, unit, cost) values ('" & code & "', 'B10DRUG', 'B10 GENERIC', 'B10 COMPANY', '500 MG', 'TABLET', 'TAB', 1234.5)")
        Using frm As New frmHospDrug, d As New Dialogs
            frm.Show()
            ' Enter in the code box, Enter in the list, and a double-click on the drug's row.
            For Each way In {"txtDrugID_KeyDown", "dvgDisplayDrug_KeyDown", "dvgDisplayDrug_CellDoubleClick"}
                Dim boxes = {frm.txtDrug_Strength, frm.txtDrug_Dosageform, frm.txtDrug_Unit, frm.txtDrug_RateCost}
                ' The boxes and the code are cleared before each way, so values left by the
                ' previous way cannot pass the check. Setting the code to empty first makes the
                ' next assignment a real text change.
                For Each box In boxes : box.Text = "" : Next
                frm.txtDrugID.Text = ""
                frm.txtDrugID.Text = code
                Dim sender As Control = If(way.StartsWith("txt"), frm.txtDrugID, frm.dvgDisplayDrug)
                ' The key handlers get an Enter KeyEventArgs; the double-click handler gets row 0,
                ' column 0.
                Dim args As EventArgs = If(way.EndsWith("KeyDown"), New KeyEventArgs(Keys.Enter), New DataGridViewCellEventArgs(0, 0))
                frm.GetType.GetMethod(way, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {sender, args})
                ' The cost 1234.5 is expected as 1,234.50, with a group separator and two
                ' decimals.
                Assert.Equal({"500 MG", "TABLET", "TAB", "1,234.50"}, boxes.Select(Function(b) b.Text))
            Next
        End Using
    End Sub

End Class
