Imports System.Data.Common
Imports _eClaim.Framework.DataAccess.clsDataAccess

Partial Public Class ClsBusiness

#Region "Claim item pop-ups"

    ''' <summary>
    ''' The items of a scheme in one of the claim-item lookups, valid on gdate, whose code or name
    ''' contains code (an empty code lists them all), in code order. openDates is the condition
    ''' under which a row is valid on any date, as the Map functions of the same table have it.
    ''' </summary>
    Private Function ItemLookupCommand(ByVal columns As String, ByVal table As String, ByVal openDates As String, ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DbCommand
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = String.Format("select {0} from {1} where (code like @code or name like @name) and maininscl = @maininscl and ({2} or @gdate between startdate and expdate)", columns, table, openDates)
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", "%" & UCase(If(code, "").Trim) & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", "%" & If(code, "").Trim & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", gdate))
        Return cmd
    End Function

    Private Function ItemLookup(ByVal table As String, ByVal openDates As String, ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Dim cmd As DbCommand = ItemLookupCommand("CODE, NAME, COST, UNIT", table, openDates, code, maininscl, gdate)
        cmd.CommandText = MapDBpath(cmd.CommandText & " order by code")
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' Blood and blood component items (l_sev6): CODE, NAME, COST, UNIT. A row without expdate
    ''' is valid on any date.
    ''' </summary>
    Public Function FnTableSev6(ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Return ItemLookup("l_sev6", "expdate is null", code, maininscl, gdate)
    End Function

    ''' <summary>
    ''' Laboratory items (l_sev7) with their TMLT code: CODE, NAME, COST, UNIT, LABCODE, TMLTCODE,
    ''' TMLTNAME, HCODE_PRICE, LOINC. As in MapSev7, rows of the project proj are left out and
    ''' rows of no project kept.
    ''' </summary>
    Public Function FnTableSev7(ByVal code As String, ByVal maininscl As String, ByVal gdate As Date, ByVal proj As String) As DataTable
        Dim cmd As DbCommand = ItemLookupCommand("CODE, NAME, COST, UNIT, LABCODE, TMLTCODE, TMLTNAME, HCODE_PRICE, LOINC", "l_sev7", "expdate is null", code, maininscl, gdate)
        cmd.CommandText = MapDBpath(cmd.CommandText & " and (projectcode <> @proj or projectcode is null) order by code")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@proj", If(proj, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The l_sev7 rows that have a lab code (those FnTableChecklabcode counts), searched by TMLT
    ''' code or TMLT name: the columns of FnTableSev7.
    ''' </summary>
    Public Function FnTableSev7labcode(ByVal tmltcode As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select CODE, NAME, COST, UNIT, LABCODE, TMLTCODE, TMLTNAME, HCODE_PRICE, LOINC from l_sev7 where labcode is not null and (tmltcode like @code or tmltname like @name) and maininscl = @maininscl and (expdate is null or @gdate between startdate and expdate) order by tmltcode")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", "%" & UCase(If(tmltcode, "").Trim) & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", "%" & If(tmltcode, "").Trim & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", gdate))
        Return GetDataAdp(cmd)
    End Function

    Public Function FnTableSev8(ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Return ItemLookup("l_sev8", "expdate is null", code, maininscl, gdate)
    End Function

    Public Function FnTableSev12(ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Return ItemLookup("l_sev12", "expdate is null", code, maininscl, gdate)
    End Function

    ''' <summary>
    ''' Here, as in MapSev13 and MapSev15, a row without startdate is valid on any date.
    ''' </summary>
    Public Function FnTableSev13(ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Return ItemLookup("l_sev13", "startdate is null", code, maininscl, gdate)
    End Function

    Public Function FnTableSev15(ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Return ItemLookup("l_sev15", "startdate is null", code, maininscl, gdate)
    End Function

    ''' <summary>
    ''' Intensive care items; as in MapIcu, a row missing either date is valid on any date.
    ''' </summary>
    Public Function FnTableIcu(ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Return ItemLookup("l_intensive_care_units", "startdate is null or expdate is null", code, maininscl, gdate)
    End Function

    ''' <summary>
    ''' The hospitels (HCODE, HNAME) enabled for the scheme and the intensive care item code,
    ''' whose code or name contains hotel. Like FnTableCheckHospitel, no date filter.
    ''' </summary>
    Public Function FnTableHotel(ByVal hotel As String, ByVal code As String, ByVal maininscl As String, ByVal gdate As Date) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select HCODE, HNAME from l_hospitel where code = @code and maininscl = @maininscl and enabled = 'Y' and (hcode like @hcode or hname like @hname) order by hcode")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", If(code, "").Trim))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", "%" & If(hotel, "").Trim & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@hname", "%" & If(hotel, "").Trim & "%"))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The protocols of a cancer drug group: CAPCODE, CAPNAME.
    ''' </summary>
    Public Function FnCAProtocol(ByVal cagcode As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select CAPCODE, CAPNAME from l_caprotocol where cagcode = @cagcode order by capcode")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@cagcode", If(cagcode, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The formulas of a group's protocol valid on checkdate, for the formula list.
    ''' </summary>
    Public Function ListCAFormula(ByVal cagcode As String, ByVal capcode As String, ByVal checkdate As String) As DataTable
        Return FnCAFormula(cagcode, capcode, "", checkdate, "", "")
    End Function

#End Region

End Class
