Imports Xunit
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business

' The program's screens and eClaimFrameworkWinAppTest's checks query through ClsBusiness.Lc_Business on MariaDB.
Public Class ClsBusinessTests
    Implements IDisposable

    Private ReadOnly biz As ClsBusiness = ClsBusiness.Lc_Business

    Public Sub New()
        clsDataAccess.Lc_DataAcc.TypeDB = "4"
        clsDataAccess.G_DBIPServer = "127.0.0.1"
        clsDataAccess.G_DBPortServer = "3306"
        clsDataAccess.G_DBUserName = "eclaim"
        clsDataAccess.G_DBPassword = "eclaim"
        Cleanup()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
        clsDataAccess.Lc_DataAcc.CloseConnection()
    End Sub

    Private Sub Exec(ByVal sql As String)
        Dim cmd = clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = sql
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub Cleanup()
        Exec("delete from l_c40drg where drg like 'T03%'")
        Exec("delete from l_specialdiag where code like 'T03%'")
        Exec("delete from m_registerdata where eclaim_no like 'T03%'")
        Exec("delete from l_drug where didstd like 'T03%'")
        Exec("delete from l_drug_lornetro where didstd like 'T03%'")
        Exec("delete from l_username where username like 'T03%'")
        Exec("delete from m_serviceitem where eclaim_no like 'T03%'")
        Exec("delete from m_diagnosis where eclaim_no like 'T03%'")
        Exec("delete from m_procedures where eclaim_no like 'T03%'")
        Exec("delete from l_projectcode where code like 'T03%'")
        Exec("delete from l_icd10_chk where code like 'T03%'")
        Exec("delete from l_icd09_chk where code like 'T03%'")
    End Sub

    ' A lookup: the DRG name of a code, "" for an unknown code.
    <Fact>
    Public Sub FnDRGNameGivesTheNameOfAKnownDrgOnly()
        Exec("insert into l_c40drg (drg, drgname) values ('T0301', 'Test DRG')")
        Assert.Equal("Test DRG", biz.FnDRGName("T0301"))
        Assert.Equal("", biz.FnDRGName("T0399"))
    End Sub

    ' eClaimFrameworkWinAppTest runs its checks with ExecuteQuery from a BackgroundWorker, never opening the connection.
    <Fact>
    Public Sub ExecuteQueryOpensTheConnectionItself()
        Exec("insert into l_specialdiag (code, cost) values ('T0301', 15000)")
        clsDataAccess.Lc_DataAcc.CloseConnection()
        Dim dt As DataTable = biz.ExecuteQuery("select * from l_specialdiag where code in ('T0301','T0302')")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(15000.0, CDbl(dt.Rows(0)("cost")))
    End Sub

    ' frmImportREP: rows read with SelectAll, changed, written back with AdapterUpdate.
    <Fact>
    Public Sub SelectAllThenAdapterUpdateSavesTheChangedRow()
        Exec("insert into m_registerdata (eclaim_no, hn, status) values ('T0300000001', 'HN1', '3')")
        Dim dt As DataTable = biz.SelectAll("m_registerdata where eclaim_no like 'T03%'").Tables(0)
        Assert.Equal("m_registerdata", dt.TableName)
        dt.Rows(0)("STATUS") = "4"
        Assert.Equal(1, biz.AdapterUpdate(dt))
        Assert.Equal("4", biz.ExecuteValue("select status from m_registerdata where eclaim_no = 'T0300000001'").ToString)
    End Sub

    ' frmTextAppeal: a claim read by FnTableRegisterData is saved again under a new number.
    <Fact>
    Public Sub AdapterUpdateInsertsACopyOfARowReadByALookup()
        Exec("insert into m_registerdata (eclaim_no, hn, status) values ('T0300000001', 'HN1', '4')")
        Dim dt As DataTable = biz.FnTableRegisterData("T0300000001", "").Tables(0)
        dt.Rows(0).SetAdded()
        dt.Rows(0)("ECLAIM_NO") = "T0300000002"
        Assert.Equal(1, biz.AdapterUpdate(dt))
        Assert.Equal("HN1", biz.ExecuteValue("select hn from m_registerdata where eclaim_no = 'T0300000002'").ToString)
    End Sub

    ' The MySQL branch of the drug search: "limit 50" before UNION needs its SELECT in parentheses.
    <Fact>
    Public Sub FnTableDrugFindsDrugsOfBothListsByName()
        Exec("insert into l_drug (didstd, tradename, genericname) values ('T0301', 'TESTDRUGA', 'X')")
        Exec("insert into l_drug_lornetro (didstd, tradename, genericname) values ('T0302', 'TESTDRUGB', 'X')")
        Dim ds As DataSet = biz.FnTableDrug("testdrug", "")
        Assert.NotNull(ds)
        Assert.Equal({"T0301", "T0302"}, ds.Tables("Table1").Rows.Cast(Of DataRow).Select(Function(r) r("didstd").ToString).OrderBy(Function(s) s).ToArray)
    End Sub

    ' frmLogin: a user made by frmFirstLogin logs in; a user set to status 0 is refused.
    <Fact>
    Public Sub LoginAdminGivesTheUsersRightsUnlessTheUserIsDisabled()
        Exec("insert into l_username (aid, username, passwords, auth, isnormal) values ('T03000001', 'T03admin', 'pw', 'T|T|T|T|T|T', '2')")
        Assert.Equal(New String() {"T|T|T|T|T|T", "2", "T03000001", "T03admin", ""}, biz.LoginAdmin("T03admin", "pw").Split("@"c))
        Assert.Equal("NULL", biz.LoginAdmin("T03admin", "wrong"))
        Exec("update l_username set isnormal = '0' where username = 'T03admin'")
        Assert.Equal("NULL", biz.LoginAdmin("T03admin", "pw"))
    End Sub

    ' frmImportREP shows an ORF file's claims with all their diagnosis and procedure codes.
    <Fact>
    Public Sub SelectRepOfAnOrfFileListsEveryDiagnosisAndProcedure()
        Exec("insert into m_registerdata (eclaim_no, hn, pid, person_type, dateadm, timeadm, titles, fname, lname, pdx, filename_send) values ('T0300000001', 'HN1', '1', '1', '25670101', '0800', '01 Mr', 'A', 'B', 'A01', 'T03ORF')")
        Exec("insert into m_serviceitem (eclaim_no, servicetype) values ('T0300000001', '0')")
        Exec("insert into m_diagnosis (eclaim_no, sdx1, seq) values ('T0300000001', 'A01', '1'), ('T0300000001', 'B02', '2')")
        Exec("insert into m_procedures (eclaim_no, proc1, seq) values ('T0300000001', '8801', '1')")
        Dim dt As DataTable = biz.SelectRep("T03ORF")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("A01,B02", dt.Rows(0)("dx").ToString)
        Assert.Equal("8801", dt.Rows(0)("proc1").ToString)
    End Sub

    ' frmValidateData: a project whose diagnosis rule (kind 4) ties A01 to procedure 8801, with
    ' the procedure rule of kind 1, passes a claim that has both.
    <Fact>
    Public Sub NewValidatePassesAClaimWithTheProcedureItsDiagnosisRuleNeeds()
        Exec("insert into l_projectcode (code, con_chk_icd10, con_chk_icd09) values ('T03PRJ', '4', '1')")
        Exec("insert into l_icd10_chk (icd10, flag, spc_code, code, type) values ('A01', 'Y', 'S1', 'T03PRJ', 'l_projectcode')")
        Exec("insert into l_icd09_chk (icd09, spc_code, code, type) values ('8801', 'S1', 'T03PRJ', 'l_projectcode')")
        Exec("insert into m_procedures (eclaim_no, proc1, seq) values ('T0300000001', '8801', '1')")
        Dim claim As New DataTable
        claim.Columns.Add("eclaim_no")
        claim.Columns.Add("projcode")
        claim.Columns.Add("pdx")
        Assert.Empty(biz.newValidate(claim.Rows.Add("T0300000001", "T03PRJ", "A01")))
    End Sub

    ' frmReportFund: an RW filter of "more than 1.2" keeps the claim of RW 1.4 and drops that of RW 1.1.
    <Fact>
    Public Sub SearchDataReportFundFiltersOnTheFractionalRw()
        Exec("insert into m_registerdata (eclaim_no, pid, person_type, dateadm, timeadm, titles, fname, lname, maininscl, rw_lornetro) values " &
             "('T0300000001', 'T03PID', '2', '25670101', '0800', '01 Mr', 'A', 'B', 'UCS', '1.4'), ('T0300000002', 'T03PID', '2', '25670101', '0800', '01 Mr', 'C', 'D', 'UCS', '1.1')")
        Dim dt As DataTable = biz.SearchDataReportFund("", "T03PID", "", "More", 1.2, "", "UCS", "", "", "", "", "", "", "")
        Assert.Equal({"T0300000001"}, dt.Rows.Cast(Of DataRow).Select(Function(r) r("eclaim_no").ToString).ToArray)
    End Sub

End Class
