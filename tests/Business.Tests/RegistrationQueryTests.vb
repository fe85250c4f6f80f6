Imports Xunit
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business

' The registration screens (frmRegis_OPD, frmRegis_IPD, PatientForm) and the search screens
' query through ClsBusiness.Lc_Business; scheme "TA1" and keys starting "TA1" are this class's.
Public Class RegistrationQueryTests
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
        Exec("delete from l_demand where maininscl = 'TA1'")
        Exec("delete from m_serviceitem where eclaim_no like 'TA1%'")
        Exec("delete from m_registerdata where eclaim_no like 'TA1%'")
        Exec("delete from l_projectcode where code like 'TA1%'")
        Exec("delete from m_12_adp where id like 'TA1%'")
        Exec("delete from l_accessing_data where eclaim_no like 'TA1%'")
    End Sub

    ' The AE box lists LkTableDEMAND's rows; a saved claim's demand code selects the box's
    ' index from its SEQ, and CheckTableDEMAND reads the row back at that index. Rows not valid
    ' on the admit date are left out; with no date every row counts.
    <Fact>
    Public Sub ClaimTypesOfTheAdmitDateKeepTheirSeqAsTheAeBoxIndex()
        Exec("insert into l_demand (seq, name, maininscl, demand_claim, oprefer_mode, startdate, expdate) values " &
             "(0, 'choose', 'TA1', '', '', null, null), (1, 'old A', 'TA1', 'A', '', '2020-01-01', '2022-12-31'), " &
             "(1, 'AE', 'TA1', 'A', 'S', '2023-01-01', '2099-12-31'), (2, 'refer', 'TA1', 'R', 'N', '2023-01-01', '2099-12-31')")
        Dim listed As DataTable = biz.LkTableDEMAND("", "25670115", "TA1")
        Assert.Equal({"choose", "AE", "refer"}, listed.Rows.Cast(Of DataRow).Select(Function(r) r("name").ToString).ToArray)
        Dim saved As DataTable = biz.CheckTableDEMAND_validate("R", "25670115", "TA1")
        Dim index As Integer = CInt(saved.Rows(0)("SEQ"))
        Assert.Equal("R", biz.CheckTableDEMAND(index, "25670115", "TA1").Rows(0)("DEMAND_CLAIM"))
        Assert.Equal("old A", biz.CheckTableDEMAND16FILE("A", "25650115", "TA1").Rows(0)("name"))
        Assert.Equal(4, biz.LkSearchDEMAND("", "TA1").Rows.Count)
        ' Only a claim type paid as OP refer "S" makes special diagnoses part of the project.
        Assert.Equal(1, biz.CheckTableDEMAND_spec(1, "TA1").Rows.Count)
        Assert.Equal(0, biz.CheckTableDEMAND_spec(2, "TA1").Rows.Count)
    End Sub

    ' Saving a claim inserts its service item rows the first time and updates them after.
    <Fact>
    Public Sub ServiceItemRowIsAddedOnceThenEditedPerServiceType()
        Assert.Equal("add", biz.ChkDataTableM_SERVICEITEM("TA100000001", "0"))
        Exec("insert into m_serviceitem (eclaim_no, servicetype) values ('TA100000001', '0')")
        Assert.Equal("edit", biz.ChkDataTableM_SERVICEITEM("TA100000001", "0"))
        Assert.Equal("add", biz.ChkDataTableM_SERVICEITEM("TA100000001", "1"))
    End Sub

    <Fact>
    Public Sub CitizenIdPassesOnlyWithItsCheckDigit()
        Assert.True(biz.checkMod11("3100600123468"))
        Assert.True(biz.checkMod11("1101700203450"))
        Assert.False(biz.checkMod11("3100600123467"))
        Assert.False(biz.checkMod11("31006001234_8"))
    End Sub

    ' A project paid as OP refer moves the amounts to the refer fields, whether chosen on the
    ' screen or carried by an imported visit's ADP row of type 5 valid on its date.
    <Fact>
    Public Sub OpReferProjectsAreThoseFlaggedAndValidOnTheDate()
        Exec("insert into l_projectcode (code, con_chk_oprefer, con_chk_speclaidiag, startdate, expdate) values " &
             "('TA1P1', 'Y', 'Y', '2023-01-01', '2099-12-31'), ('TA1P2', 'N', null, '2023-01-01', '2023-12-31'), ('TA1P3', null, null, null, null)")
        Assert.Equal("Y", biz.chkProjectcode_oprefer("TA1P1").Rows(0)("con_chk_oprefer"))
        Assert.Equal(1, biz.chkProjectcode_oprefer("TA1P2").Rows.Count)
        Assert.Equal(0, biz.chkProjectcode_oprefer("TA1P3").Rows.Count)
        Assert.Equal(1, biz.chkProjectcode_speclaidiag("TA1P1").Rows.Count)
        Assert.Equal(0, biz.chkProjectcode_speclaidiag("TA1P2").Rows.Count)
        Exec("insert into m_12_adp (id, code, type) values ('TA1001', 'TA1P2', '5'), ('TA1002', 'TA1P1', '7'), ('TA1003', 'TA1P3', '5')")
        Assert.Equal(1, biz.chkProjectcode_adp("TA1001", "25660601").Rows.Count)
        Assert.Equal(0, biz.chkProjectcode_adp("TA1001", "25670601").Rows.Count)
        Assert.Equal(0, biz.chkProjectcode_adp("TA1002", "25670601").Rows.Count)
        Assert.Equal(0, biz.chkProjectcode_adp("TA1003", "25670601").Rows.Count)
    End Sub

    ' The search screen: in-patients are found by discharge date, others by admit date; the
    ' demand code is the first part of DEMAND_CLAIM_OPD; a PID of zeros and scheme "ALL" do not
    ' filter.
    <Fact>
    Public Sub ClaimSearchFiltersByTheScreensFields()
        Exec("insert into m_registerdata (eclaim_no, hn, pid, person_type, dateadm, datedsc, demand_claim_opd, maininscl, status) values " &
             "('TA100000001', 'TA1HN', '3100600123468', '1', '25670110', '', 'A|H|', 'UCS', '0'), " &
             "('TA100000002', 'TA1HN', '3100600123468', '1', '25670120', '', 'AE||', 'UCS', '0'), " &
             "('TA100000003', 'TA1HN', '3100600123468', '2', '25661225', '25670105', '', 'OFC', '2')")
        Dim found = Function(dt As DataTable) dt.Rows.Cast(Of DataRow).Select(Function(r) r("eclaim_no").ToString).ToArray
        Assert.Equal({"TA100000001"}, found(biz.SearchDataTable_M_REGISTERDATA("A", "0000000000000", "TA1HN", "", "", "", "", "", "1", "", "ALL")))
        Assert.Equal({"TA100000001", "TA100000002"}, found(biz.SearchDataTable_M_REGISTERDATA("", "3100600123468", "TA1HN", "", "25670101", "25670131", "", "0", "1", "", "UCS")))
        Assert.Equal({"TA100000003"}, found(biz.SearchDataTable_M_REGISTERDATA("", "", "TA1HN", "", "25670101", "25670131", "", "", "2", "", "")))
    End Sub

    ' Editing a claim someone else holds is refused with that user's name.
    <Fact>
    Public Sub ClaimInUseNamesItsEditor()
        Assert.Equal("", biz.DataInUse("TA100000001"))
        Exec("insert into l_accessing_data (user, eclaim_no) values ('nurse1', 'TA100000001')")
        Assert.Equal("nurse1", biz.DataInUse("TA100000001"))
    End Sub

End Class
