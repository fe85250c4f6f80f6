Imports Xunit
Imports _eClaim.Framework.WinApp
Imports _eClaim.Framework.BusinessEntity
Imports Lucene.Net.Analysis.Standard
Imports Lucene.Net.Documents
Imports Lucene.Net.Index
Imports Lucene.Net.Store
Imports Lucene.Net.Util

''' <summary>
''' Reference rows for the DRG screens: the grouper's own rows in drg4 (it loads them once per
''' process, so all are in place before the first grouping), the DRG name, the error explanation
''' and the hospital setting frmRegis_IPD needs.
''' </summary>
Public Class DrgScreenRows
    Implements IDisposable

    ' frmRegis_IPD lists the service types of the claim's scheme (l_demand_ipd) and selects one.
    ' Principal F115 in MDC 20, PDC 20B, gives DC 2051; with no CC the level is 0, DRG 20510.
    Private Shared ReadOnly Rows As String() = {
        "INSERT INTO drg4.drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('F115','20','20B',0,'',0,'','','B','Y','N',0,124,0)",
        "INSERT INTO drg4.drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('Z736','23','23C',0,'',0,'','','B','Y','N',0,124,0)",
        "INSERT INTO drg4.drg_c51dc (mdc,dc,dccol,drgx,cname) VALUES ('20','2051',1,0,'part-b12 DC')",
        "INSERT INTO drg4.drg_c51drg (mdc,dc,drg,rw,wtlos,ot,mdf,drgname) VALUES ('20','2051','20510',2,4,8,0,'part-b12 DRG')",
        "INSERT INTO l_c40drg (drg,drgname) VALUES ('20510','B12 grouped')",
        "INSERT INTO l_warning_error (type,code,`explain`) VALUES ('e','2','B12 PDx not in I10')",
        "INSERT INTO l_confighcode (hcode,province_id) SELECT '10012','10' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM l_confighcode)",
        "INSERT INTO l_demand_ipd (seq,name,maininscl,svctype) VALUES (0,'B12 IP','NHS','I')",
        "INSERT INTO l_occupation (occ_code,occ_name) VALUES ('912','B12 occupation')"}

    ''' <summary>
    ''' Each delete is keyed on the values Rows inserts, so running Cleanup before the inserts
    ''' clears rows left by an aborted run, and running it after the tests removes what Rows added.
    ''' </summary>
    Private Shared ReadOnly Cleanup As String() = {
        "DELETE FROM drg4.drg_c51i10 WHERE code IN ('F115','Z736')",
        "DELETE FROM drg4.drg_c51dc WHERE dc = '2051'",
        "DELETE FROM drg4.drg_c51drg WHERE drg = '20510'",
        "DELETE FROM l_c40drg WHERE drg = '20510' AND drgname = 'B12 grouped'",
        "DELETE FROM l_warning_error WHERE type = 'e' AND code = '2' AND `explain` = 'B12 PDx not in I10'",
        "DELETE FROM l_confighcode WHERE hcode = '10012'",
        "DELETE FROM l_demand_ipd WHERE name = 'B12 IP'",
        "DELETE FROM l_occupation WHERE occ_code = '912'"}

    ''' <summary>
    ''' xUnit builds this fixture once for DrgAndIcdRuleTests, before its first test, and disposes
    ''' it after the last. Cleanup runs before Rows so that no leftover row can make an INSERT
    ''' collide with an existing key.
    ''' </summary>
    Public Sub New()
        TestDatabase.Connect()
        For Each s In Cleanup : TestDatabase.Sql(s) : Next
        ' The l_confighcode INSERT adds hospital 10012 only when that table is empty (SELECT …
        ' FROM DUAL WHERE NOT EXISTS), so a hospital setting that is already there stays in place.
        For Each s In Rows : TestDatabase.Sql(s) : Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs the same deletes as the constructor, once, after the class's last test.
        For Each s In Cleanup : TestDatabase.Sql(s) : Next
        ' frmRegis_IPD keeps the hospital it loaded for later screens.
        ClsVariableShare.WinApp_HCode = ""
    End Sub
End Class

''' <summary>frmCheckDRG_Person, frmCheckDRG_Group and frmCheckICDRule over IPD claims saved with clsBusinessEntity's writers.</summary>
Public Class DrgAndIcdRuleTests
    Implements IClassFixture(Of DrgScreenRows)

    ' Discharged on 11/11/2011 (25541111), a day no other claim of the tests uses.
    Private Const Discharge As String = "20111111"

    ''' <summary>Saves an IPD claim of hospital 10012 as frmRegis_IPD does: m_registerdata, then its secondary diagnoses.</summary>
    Private Shared Sub SaveClaim(ByVal claimNo As String, ByVal pdx As String, ByVal ParamArray sdx As String())
        ' Deletes the claim first, so each test starts from a claim holding only the diagnoses
        ' passed here, even when an earlier run left one under the same number.
        DeleteClaim(claimNo)
        Dim reg As New RegisterData
        reg.ECLAIM_NO = claimNo
        reg.HCODE = "10012"
        ' HN and AN are built from the last four characters of the claim number: "H12DRG0000001"
        ' gives HN "H120001" and AN "A0001".
        reg.HN = "H12" & claimNo.Substring(claimNo.Length - 4)
        reg.AN = "A" & claimNo.Substring(claimNo.Length - 4)
        reg.PERSON_TYPE = "2"
        reg.PID = "1100000000012"
        reg.IDTYPE = "1"
        reg.FNAME = "B12"
        reg.LNAME = "Test"
        ' Born on 10 May 1980 and admitted on 1 November 2011, the patient is 31 on admission, the
        ' age the first test reads from txtManAge.
        reg.DOB = "19800510"
        reg.SEX = "1"
        ' Admission on 1 November and discharge on Discharge (11 November) make the ten-day stay
        ' that the adjusted RW assertion is built on.
        reg.DATEADM = "20111101"
        reg.TIMEADM = "0930"
        reg.DATEDSC = Discharge
        reg.TIMEDSC = "1000"
        reg.WEIGHT = "60"
        reg.DISCHS = "2"
        reg.DISCHT = "1"
        reg.LOS = "0"
        reg.STATUS = "0"
        reg.MAININSCL = "NHS"
        reg.SVCTYPE = "I"
        reg.PDX = pdx
        Assert.True(ClsBusinessEntity_.InstTables_M_REGISTERDATA(reg))
        For k As Integer = 0 To sdx.Length - 1
            ' Each secondary diagnosis is saved with type "2" and sequence k + 1, so sdx(0)
            ' becomes sequence 1, the first entry the DRG screen lists in SdxList.
            Assert.True(ClsBusinessEntity_.InstTables_M_DIAGNOSIS(claimNo, "10012", "D", "2", k + 1, sdx(k), "", "", "", ""))
        Next
    End Sub

    ''' <summary>
    ''' Returns clsBusinessEntity.Lc_BusinessEntity on every read. The trailing underscore keeps the
    ''' property's name apart from the type's name, because VB names ignore case.
    ''' </summary>
    Private Shared ReadOnly Property ClsBusinessEntity_ As clsBusinessEntity
        Get
            Return clsBusinessEntity.Lc_BusinessEntity
        End Get
    End Property

    ''' <summary>
    ''' The diagnoses go through the entity's own delete. The register row is then removed by SQL
    ''' keyed on eclaim_no.
    ''' </summary>
    Private Shared Sub DeleteClaim(ByVal claimNo As String)
        ClsBusinessEntity_.DelTables_M_DIAGNOSIS(claimNo)
        TestDatabase.Sql("DELETE FROM m_registerdata WHERE eclaim_no = '" & claimNo & "'")
    End Sub

    ''' <summary>Opens the claim on frmRegis_IPD and clicks its ExplorerBar item, as a user does.</summary>
    Private Shared Sub ClickRegisItem(ByVal claimNo As String, ByVal key As String, ByVal onDialog As Action(Of Form), ByVal d As Dialogs)
        ' The claim's attachments are looked up beside the exe; the runner's folder has none.
        Dim attachPath As String = EclaimModule.attachPath
        ' The module-wide path is swapped for the temp folder, and the Finally block puts the
        ' saved value back, even when a dialog handler's assertion throws.
        EclaimModule.attachPath = IO.Path.GetTempPath()
        Dim regis As New frmRegis_IPD
        Try
            ' Show comes first, so the form's Load has run before SearchReg loads the claim into
            ' it.
            regis.Show()
            regis.SearchReg(claimNo)
            ' The handler is set only after the claim is loaded. Any dialog raised while loading
            ' is closed without it, and only the form opened by the click reaches a handler that
            ' casts to a specific screen.
            d.OnDialog = onDialog
            Dim bar = regis.ExplorerBar1
            ' Finds the LinkLabel whose Tag is the ExplorerBarItem with the given Key. First
            ' throws if the bar has no such item.
            Dim link = bar.Controls.OfType(Of LinkLabel)().First(Function(l) CType(l.Tag, Janus.Windows.ExplorerBar.ExplorerBarItem).Key = key)
            ' Calls the bar's private click handler by reflection, with the link as sender and no
            ' event args, as a click would. While Invoke is blocked in the modal loop of the
            ' screen it opens, Dialogs' timer hands that screen to onDialog and then closes it.
            bar.GetType().GetMethod("Link_LinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, New Object() {link, Nothing})
        Finally
            regis.Close()
            regis.Dispose()
            EclaimModule.attachPath = attachPath
        End Try
    End Sub

    <Fact>
    Public Sub IpdClaimOpensCheckDrgPersonAndCalculateShowsTheGroupersResult()
        TestDatabase.Connect()
        ' The handler copies the texts into this dictionary because the screen is closed as soon
        ' as the handler returns. The assertions run after the claim has been deleted.
        Dim shown As New Dictionary(Of String, String)
        Try
            ' F115 as principal and Z736 as secondary are both rows the fixture adds to
            ' drg4.drg_c51i10.
            SaveClaim("H12DRG0000001", "F115", "Z736")
            Using d As New Dialogs
                ' Item4 opens frmCheckDRG_Person, the type the handler casts to.
                ClickRegisItem("H12DRG0000001", "Item4",
                    Sub(f)
                        Dim p = DirectCast(f, frmCheckDRG_Person)
                        shown("sdx") = p.SdxList.Items(0).Text
                        ' The results are read only after cmdDRG has run the grouping on the open
                        ' screen.
                        p.cmdDRG.PerformClick()
                        shown("drg") = p.txtDRG.Text
                        shown("rw") = p.txtRW.Text
                        shown("adjrw") = p.txtAdjRW.Text
                        shown("mdc") = p.txtMDC.Text
                        shown("age") = p.txtManAge.Text
                        shown("error") = p.txtError.Text
                    End Sub, d)
                ' A count of one shows that the check screen was the only modal form the click
                ' opened.
                Assert.Equal(1, d.Seen.Count)
            End Using
        Finally
            DeleteClaim("H12DRG0000001")
        End Try
        Assert.Equal("Z736", shown("sdx"))
        ' The DRG code is shown with its name from l_c40drg, not from drg_c51drg.
        Assert.Equal("20510 B12 grouped", shown("drg"))
        ' RW 2 comes from the rw column of the fixture's drg_c51drg row for 20510.
        Assert.Equal("2", shown("rw"))
        ' A 10-day stay is two days past the outlier threshold 8: 2 * (1 + 0.0481 * 2 / 4).
        Assert.Equal(2.0481, CDbl(shown("adjrw")), 4)
        Assert.Equal("20", shown("mdc"))
        Assert.Equal("31", shown("age"))
        ' A principal diagnosis the grouper knows leaves the error box empty.
        Assert.Equal("", shown("error"))
    End Sub

    <Fact>
    Public Sub PrincipalDiagnosisNotInI10ShowsTheErrorCodeAndItsExplanation()
        TestDatabase.Connect()
        Dim shownError As String = Nothing
        Try
            ' Q998 has no drg_c51i10 row, so grouping fails with error 2. The screen shows that
            ' code with the l_warning_error explanation the fixture inserts.
            SaveClaim("H12DRG0000002", "Q998")
            Using d As New Dialogs
                ClickRegisItem("H12DRG0000002", "Item4",
                    Sub(f)
                        Dim p = DirectCast(f, frmCheckDRG_Person)
                        p.cmdDRG.PerformClick()
                        shownError = p.txtError.Text
                    End Sub, d)
            End Using
        Finally
            DeleteClaim("H12DRG0000002")
        End Try
        Assert.Equal("2 B12 PDx not in I10", shownError)
    End Sub

    <Fact>
    Public Sub CheckDrgGroupGroupsTheListedClaims()
        TestDatabase.Connect()
        ' The form is created before Try, so the Finally block can close it even when a save
        ' fails.
        Dim frm As New frmCheckDRG_Group
        Try
            SaveClaim("H12DRG0000003", "F115")
            SaveClaim("H12DRG0000004", "Q998")
            frm.Show()
            ' Both dates are the Discharge day, so the list holds only claims discharged on that
            ' day.
            frm.date1.Value = New Date(2011, 11, 11)
            frm.date2.Value = New Date(2011, 11, 11)
            frm.cboStatus.SelectedIndex = 0
            ' The display must run before the calculation, which groups the rows listed in lsvIPD.
            frm.cmdDisplayData.PerformClick()
            frm.cmdCulateDRG.PerformClick()
            ' Single fails if a claim is missing from the list or listed twice. cell looks up the
            ' column by its key, so the assertions do not depend on column order.
            Dim row = Function(claimNo As String) frm.lsvIPD.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(0).Text = claimNo)
            Dim cell = Function(claimNo As String, column As String) row(claimNo).SubItems(frm.lsvIPD.Columns(column).Index).Text
            Assert.Equal("20510", cell("H12DRG0000003", "DRG"))
            Assert.Equal("2", cell("H12DRG0000003", "RW"))
            Assert.Equal("0", cell("H12DRG0000003", "Error"))
            ' The claim whose principal is unknown is still listed and grouped, and carries error
            ' 2 in its Error column.
            Assert.Equal("26509", cell("H12DRG0000004", "DRG"))
            Assert.Equal("2", cell("H12DRG0000004", "Error"))
        Finally
            frm.Close()
            frm.Dispose()
            DeleteClaim("H12DRG0000003")
            DeleteClaim("H12DRG0000004")
        End Try
    End Sub

    ''' <summary>Where APIRule reads "c:\ICDdat\data\rules" on this file system (IcdRule.Tests builds its own there in turn).</summary>
    Private Const RulePath As String = "/ICDdat/data/rules"

    ''' <summary>
    ''' condition is a TextField, so it is analyzed into searchable terms and also stored. execute
    ''' is only stored, so it comes back with a hit but is never searched.
    ''' </summary>
    Private Shared Sub AddRule(ByVal writer As IndexWriter, ByVal condition As String, ByVal execute As String)
        Dim doc As New Document
        doc.Add(New TextField("condition", condition, Field.Store.YES))
        doc.Add(New StoredField("execute", execute))
        writer.AddDocument(doc)
    End Sub

    <Fact>
    Public Sub CheckIcdRuleShowsEachClaimsMergeReplaceOrReorderRule()
        TestDatabase.Connect()
        Dim frm As New frmCheckICDRule
        Try
            ' One rule of each form APIRule queries: merge, replace, reorder.
            Using dir = FSDirectory.Open(RulePath)
                ' OpenMode.CREATE replaces any index already at RulePath, so the three rules below
                ' are the only ones the screen can find.
                Using writer As New IndexWriter(dir, New IndexWriterConfig(LuceneVersion.LUCENE_48, New StandardAnalyzer(LuceneVersion.LUCENE_30)) With {.OpenMode = OpenMode.CREATE})
                    AddRule(writer, "k11 k12", "combine = k19")
                    AddRule(writer, "k21 staywith k22", "change icd k21 to k29")
                    AddRule(writer, "when_k31 comewith k32", "first dx: k32")
                End Using
            End Using
            ' Claims 1 to 3 each hold the codes of one rule (merge, replace, reorder). Claim 4's
            ' K41 and K42 match none of the rules, and the screen then shows "NO Rule Result".
            SaveClaim("H12ICD0000001", "K11", "K12", "K13")
            SaveClaim("H12ICD0000002", "K21", "K22")
            SaveClaim("H12ICD0000003", "K31", "K32")
            SaveClaim("H12ICD0000004", "K41", "K42")
            frm.Show()
            frm.date1.Value = New Date(2011, 11, 11)
            frm.date2.Value = New Date(2011, 11, 11)
            frm.cboStatus.SelectedIndex = 0
            frm.cmdDisplayData.PerformClick()
            frm.cmdCulateDRG.PerformClick()
            Dim result = Function(claimNo As String) frm.lsvIPD.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(0).Text = claimNo).SubItems(frm.lsvIPD.Columns("Result").Index).Text
            ' Each expected result is the query the screen built from the claim's codes, followed
            ' by the matching rule's execute text.
            Assert.Equal("k11 AND k12 NOT staywith combine = k19", result("H12ICD0000001"))
            Assert.Equal("k21 AND staywith AND k22 change icd k21 to k29", result("H12ICD0000002"))
            Assert.Equal("when_k31 AND comewith AND k32 first dx: k32", result("H12ICD0000003"))
            Assert.Equal("NO Rule Result", result("H12ICD0000004"))
        Finally
            frm.Close()
            frm.Dispose()
            For Each claimNo In {"H12ICD0000001", "H12ICD0000002", "H12ICD0000003", "H12ICD0000004"}
                DeleteClaim(claimNo)
            Next
            ' The rule index is deleted after the test, so other tests that build their own at
            ' RulePath start from nothing.
            If IO.Directory.Exists(RulePath) Then IO.Directory.Delete(RulePath, True)
        End Try
    End Sub

End Class
