Imports Xunit
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business

' The tests share the one connection of clsDataAccess, so the test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The claim-item pop-ups (frmCalSev6/7/8/12, frmSev13/15, frmCalculateICU) list the items of the
' claim's scheme valid on its date as the user types a code or a name.
Public Class ClaimItemQueryTests
    Implements IDisposable

    Private ReadOnly biz As ClsBusiness = ClsBusiness.Lc_Business
    Private ReadOnly onDate As New Date(2024, 1, 15)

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
        For Each t In {"l_sev6", "l_sev7", "l_sev13", "l_hospitel"}
            Exec("delete from " & t & " where maininscl in ('TA2', 'TA2B')")
        Next
    End Sub

    Private Shared Function Codes(ByVal dt As DataTable, Optional ByVal col As String = "CODE") As String
        Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r(col).ToString))
    End Function

    ' By part of the code or of the name, only the scheme's rows valid on the date; an unknown
    ' code finds nothing. l_sev6 takes a row without expdate as always valid, l_sev13 one without
    ' startdate.
    <Fact>
    Public Sub ItemsMatchByCodeOrNameInTheSchemeOnTheDate()
        Exec("insert into l_sev6 (code, name, unit, cost, maininscl, startdate, expdate) values " &
             "('TA201', 'Packed red cells', 'unit', 450, 'TA2', '2023-01-01', '2024-12-31'), " &
             "('TA202', 'Platelets', 'unit', 600, 'TA2', '2020-01-01', null), " &
             "('TA203', 'Old plasma', 'unit', 300, 'TA2', '2020-01-01', '2023-12-31'), " &
             "('TA204', 'Cryo', 'unit', 300, 'TA2', null, '2030-01-01'), " &
             "('TA205', 'Red cells B', 'unit', 300, 'TA2B', '2023-01-01', '2024-12-31')")
        Exec("insert into l_sev13 (code, name, unit, cost, maininscl, startdate, expdate) values " &
             "('TA204', 'Cryo', 'unit', 300, 'TA2', null, '2023-01-01')")

        Dim dt As DataTable = biz.FnTableSev6("ta20", "TA2", onDate)
        Assert.Equal("TA201,TA202", Codes(dt))
        Assert.Equal("450.0000", dt.Rows(0)("COST").ToString)
        Assert.Equal("unit", dt.Rows(0)("UNIT").ToString)
        Assert.Equal("TA201", Codes(biz.FnTableSev6("red cells", "TA2", onDate)))
        Assert.Equal(0, biz.FnTableSev6("TA299", "TA2", onDate).Rows.Count)
        Assert.Equal("TA204", Codes(biz.FnTableSev13("", "TA2", onDate)))
    End Sub

    ' frmCalSev7: rows of the claim's project are left out, rows of another or no project kept; the
    ' TMLT box lists only rows with a lab code, by TMLT code or name.
    <Fact>
    Public Sub LabItemsFollowTheProjectAndTheLabCode()
        Exec("insert into l_sev7 (code, name, unit, cost, maininscl, startdate, expdate, projectcode, labcode, tmltcode, tmltname, loinc) values " &
             "('TA211', 'CBC', 'test', 120, 'TA2', '2020-01-01', null, null, 'L1', 'TA2T1', 'Complete blood count', '58410-2'), " &
             "('TA212', 'CBC project', 'test', 100, 'TA2', '2020-01-01', null, 'P01', null, null, null, null), " &
             "('TA213', 'CBC other', 'test', 90, 'TA2', '2020-01-01', null, 'P02', null, null, null, null)")

        Assert.Equal("TA211,TA213", Codes(biz.FnTableSev7("TA21", "TA2", onDate, "P01")))
        Dim lab As DataTable = biz.FnTableSev7labcode("blood count", "TA2", onDate)
        Assert.Equal("TA2T1", Codes(lab, "TMLTCODE"))
        Assert.Equal("58410-2", lab.Rows(0)("LOINC").ToString)
        Assert.Equal(1, biz.FnTableSev7labcode("", "TA2", onDate).Rows.Count)
    End Sub

    ' frmCalculateICU: the hospitels enabled for the scheme and the chosen intensive care item.
    <Fact>
    Public Sub HospitelsOfTheChosenItemOnly()
        Exec("insert into l_hospitel (maininscl, enabled, code, hcode, hname) values " &
             "('TA2', 'Y', 'ICU1', 'TA2H1', 'Hotel One'), ('TA2', 'N', 'ICU1', 'TA2H2', 'Hotel Two'), " &
             "('TA2', 'Y', 'ICU2', 'TA2H3', 'Hotel Three')")

        Assert.Equal("TA2H1", Codes(biz.FnTableHotel("", "ICU1", "TA2", onDate), "HCODE"))
        Assert.Equal("TA2H3", Codes(biz.FnTableHotel("three", "ICU2", "TA2", onDate), "HCODE"))
        Assert.Equal(0, biz.FnTableHotel("TA2H1", "ICU2", "TA2", onDate).Rows.Count)
    End Sub

End Class
