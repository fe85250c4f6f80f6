Imports Xunit
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity

' The import screens (12 files, 18 files, REP) and the export and preliminary-check screens, through
' the ClsBusiness members they call, on MariaDB. Rows of scheme 'TA3' and keys starting TA3 are
' this file's own.
Public Class ImportExportQueryTests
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
        For Each t As String In {"m_18_person", "m_18_service", "m_18_diag", "m_18_proc"}
            Exec("delete from " & t & " where 18fpid like 'TA3%'")
        Next
        Exec("delete from m_12_registerdata where hn like 'TA3%'")
        Exec("delete from m_registerdata where eclaim_no like 'TA3%'")
    End Sub

    Private Function ClaimNos(ByVal dt As DataTable) As String()
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) r("eclaim_no").ToString).OrderBy(Function(s) s).ToArray
    End Function

    ' frmImport18FileNew: each file's fields go in by position, merged by key and saved; a second
    ' import of a person updates the row. frmRegis_OPD reads the visit back by column name.
    <Fact>
    Public Sub Import18FilesSavesByPositionAndUpdatesOnReimport()
        For Each lname As String In {"Old", "Jaidee"}
            Dim person As DataTable = biz.ImportDataTable_M_18_Person("", "").Tables(0)
            person.PrimaryKey = New DataColumn() {person.Columns("18FPID")}
            person.LoadDataRow(New Object() {"TA3P1", "HN1", "1234567890123", "Somchai", lname, "25300101", "1", "2", "099", "001"}, LoadOption.Upsert)
            biz.AdapterUpdate(person)
        Next
        Dim service As DataTable = biz.ImportDataTable_M_18_Service().Tables(0)
        service.PrimaryKey = New DataColumn() {service.Columns("18FPID"), service.Columns("SEQ"), service.Columns("DATEADM")}
        service.LoadDataRow(New Object() {"TA3P1", "1", "25600101", "1", "10001", "10002"}, LoadOption.Upsert)
        biz.AdapterUpdate(service)
        Dim diag As DataTable = biz.ImportDataTable_M_18_DIAG().Tables(0)
        diag.PrimaryKey = New DataColumn() {diag.Columns("18FPID"), diag.Columns("SEQ"), diag.Columns("DATEADM"), diag.Columns("DIAG")}
        diag.LoadDataRow(New Object() {"TA3P1", "1", "25600101", "2", "I10"}, LoadOption.Upsert)
        diag.LoadDataRow(New Object() {"TA3P1", "1", "25600101", "2", "E119"}, LoadOption.Upsert)
        biz.AdapterUpdate(diag)

        Dim visit As DataTable = biz.FnTable18Service("TA3P1", "", "", "").Tables("Table1")
        Assert.Equal(1, visit.Rows.Count)
        Assert.Equal({"HN1", "1234567890123", "Jaidee", "2", "099", "001", "1", "10001", "10002"},
                     {"HN", "PID", "LNAME", "MARRY_STATUS", "NATIONS", "OCCUPA", "REFER_STATUS", "HMAIN_REFER_IN", "HMAIN_REFER_OUT"}.Select(Function(c) visit.Rows(0)(c).ToString).ToArray)
        Dim dx As DataTable = biz.FnTable18Diag("TA3P1", "1", "25600101").Tables("Table1")
        Assert.Equal({"E119", "I10"}, dx.Rows.Cast(Of DataRow).Select(Function(r) r("DIAG").ToString).OrderBy(Function(s) s).ToArray)
    End Sub

    ' frmImport12File: the rows of one run are found by its key and type; a repeat of an admission
    ' is found by AN, a repeat of a visit by HN, date, SEQ and type (OPD and ORF kept apart).
    <Fact>
    Public Sub Import12FilesFindsTheRunsRowsAndRepeats()
        Dim t As New M12DS.M_12_REGISTERDATADataTable
        ' The screen sets every field before Insert_M12Register reads them all.
        For Each c As DataColumn In t.Columns
            If c.DataType Is GetType(String) Then c.DefaultValue = ""
        Next
        Dim ip As M12DS.M_12_REGISTERDATARow = t.NewM_12_REGISTERDATARow
        ip.HN = "TA3H1" : ip.AN = "TA3A1" : ip.PERSON_TYPE = "2" : ip.IMPORTKEY = "TA3K1"
        clsBusinessEntity.Lc_BusinessEntity.Insert_M12Register(ip)
        Dim op As M12DS.M_12_REGISTERDATARow = t.NewM_12_REGISTERDATARow
        op.HN = "TA3H2" : op.SEQ = "5" : op.DATEADM = "25600101" : op.PERSON_TYPE = "1" : op.IMPORTKEY = "TA3K1"
        clsBusinessEntity.Lc_BusinessEntity.Insert_M12Register(op)

        Dim ipd As DataTable = biz.SearchM12WithImportKey("TA3K1", "2")
        Assert.Equal({"TA3A1"}, ipd.Rows.Cast(Of DataRow).Select(Function(r) r("AN").ToString).ToArray)
        Dim opd As DataTable = biz.SearchM12WithImportKey("TA3K1", "1")
        Assert.Equal(1, opd.Rows.Count)

        Dim again As M12DS.M_12_REGISTERDATARow = t.NewM_12_REGISTERDATARow
        again.HN = "TA3H9" : again.AN = "TA3A1" : again.PERSON_TYPE = "2"
        Assert.Equal(ipd.Rows(0)("ID").ToString, biz.CheckDup12File(again))
        op.PERSON_TYPE = "3"
        Assert.Null(biz.CheckDup12File(op))
        op.PERSON_TYPE = "1"
        Assert.Equal(opd.Rows(0)("ID").ToString, biz.CheckDup12File(op))
    End Sub

    Private Sub InsertClaims()
        Exec("insert into m_registerdata (eclaim_no, maininscl, person_type, svctype, demand_claim_opd, projcode, source, status, dateadm) values " &
             "('TA300000001','TA3','1',null,null,null,null,'0','25600101'), ('TA300000002','TA3','1','9','R1',null,null,'0','25600102'), " &
             "('TA300000003','TA3','2',null,null,'Z75REF',null,'0','25600103'), ('TA300000004','TA3','1',null,null,null,'A','0','25600104'), " &
             "('TA300000005','TA3','1',null,null,null,null,'1','25600105')")
    End Sub

    ' frmExportData2: each kind of claim of the scheme, appeals never, the bed centre's claims only
    ' under their own kind; status and admit dates narrow the list; the sent rows are saved back.
    <Fact>
    Public Sub ExportListsEachKindOfClaimWithoutAppeals()
        InsertClaims()
        Assert.Equal({"TA300000001", "TA300000005"}, ClaimNos(biz.ExTableRegisterNoAppeal2("1", "TA3", "", "", "", "", "").Tables(0)))
        Assert.Equal({"TA300000002"}, ClaimNos(biz.ExTableRegisterNoAppeal2("3", "TA3", "", "", "", "", "").Tables(0)))
        Assert.Empty(ClaimNos(biz.ExTableRegisterNoAppeal2("2", "TA3", "", "", "", "", "").Tables(0)))
        Assert.Equal({"TA300000003"}, ClaimNos(biz.ExTableRegisterNoAppeal2("5", "TA3", "", "", "", "", "").Tables(0)))
        Assert.Equal({"TA300000005"}, ClaimNos(biz.ExTableRegisterNoAppeal2("1", "TA3", "1", "25600101", "25600105", "", "").Tables(0)))
        Assert.Equal({"TA300000001"}, ClaimNos(biz.ExTableRegisterNoAppeal2("1", "TA3", "", "25600101", "", "", "").Tables(0)))

        Dim sent As DataTable = biz.ExTableRegisterNoAppeal2("1", "TA3", "0", "", "", "", "").Tables(0)
        sent.Rows(0)("STATUS") = "1"
        sent.Rows(0)("FILENAME_SEND") = "TA3FILE"
        biz.AdapterUpdate(sent)
        Assert.Equal("1TA3FILE", biz.ExecuteValue("select concat(status, filename_send) from m_registerdata where eclaim_no = 'TA300000001'").ToString)
    End Sub

    ' frmValidateData: only claims waiting to be sent are checked; the appeal mode checks appeals.
    <Fact>
    Public Sub ValidateLoadsTheUnsentClaimsOfTheKindOrTheAppeals()
        InsertClaims()
        Assert.Equal({"TA300000001"}, ClaimNos(biz.LoadValidate_con("TA3", "1", "1").Tables("Table1")))
        Assert.Equal({"TA300000004"}, ClaimNos(biz.LoadValidate_con("TA3", "A", "A").Tables("Table1")))
    End Sub

    ' frmImportREP2: the REP's statuses are merged into the claims of the sent file and saved;
    ' REP rows with no claim on record are not added.
    <Fact>
    Public Sub RepResultsAreMergedIntoTheSentClaims()
        Exec("insert into m_registerdata (eclaim_no, pid, dateadm, status, filename_send) values ('TA300000006', 'P1', '25600101', '1', 'TA3FILE')")
        Dim rep As New DataTable
        For Each c As String In {"ECLAIM_NO", "PID", "DATEADM", "STATUS"}
            rep.Columns.Add(c)
        Next
        rep.Rows.Add("TA300000006", "P1", "25600101", "4")
        rep.Rows.Add("TA399999999", "P9", "25600101", "4")

        Dim dt1 As DataTable = biz.SelectForUpdateRep("m_registerdata where STATUS in ('1','3','4','W','P','X') and FILENAME_SEND= 'TA3FILE'  ")
        dt1.PrimaryKey = New DataColumn() {dt1.Columns("ECLAIM_NO"), dt1.Columns("PID"), dt1.Columns("DATEADM")}
        dt1.Merge(rep, False, MissingSchemaAction.Ignore)
        For Each dr As DataRow In dt1.Select("", "", DataViewRowState.Added)
            dr.Delete()
        Next
        biz.AdapterUpdate(dt1)

        Assert.Equal("4", biz.ExecuteValue("select group_concat(status) from m_registerdata where eclaim_no like 'TA3%'").ToString)
    End Sub

End Class
