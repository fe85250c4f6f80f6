Imports System.Text
Imports System.Data.Common
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.DataAccess.clsDataAccess

Partial Public Class ClsBusiness

#Region "Registration screens"

    ''' <summary>
    ''' The user editing a claim (its row in l_accessing_data), "" when nobody holds it.
    ''' </summary>
    Public Function DataInUse(ByVal eclaim_no As String) As String
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select user from l_accessing_data where eclaim_no = @eclaim_no")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", If(eclaim_no, "")))
        Dim dt As DataTable = GetDataAdp(cmd)
        If dt.Rows.Count = 0 Then Return ""
        Return dt.Rows(0)("user").ToString
    End Function

    ''' <summary>
    ''' "add" when the claim has no m_serviceitem row of the service type yet, otherwise "edit".
    ''' </summary>
    Public Function ChkDataTableM_SERVICEITEM(ByVal eclaim_no As String, ByVal servicetype As String) As String
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select count(*) from m_serviceitem where eclaim_no = @eclaim_no and servicetype = @servicetype")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", If(eclaim_no, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@servicetype", If(servicetype, "")))
        If CastInt(cmd.ExecuteScalar()) = 0 Then Return "add"
        Return "edit"
    End Function

    ''' <summary>
    ''' True when the 13th digit of a citizen ID is the check digit of the first twelve.
    ''' </summary>
    Public Function checkMod11(ByVal pid As String) As Boolean
        Try
            Return pid.Length = 13 AndAlso findMod11(pid.Substring(0, 12)) = pid.Substring(12, 1)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Appeal reasons of a scheme: reason_id, reason_name.
    ''' </summary>
    Public Function LkTableAppealReason(ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select reason_id, reason_name from l_appeal_reason where maininscl = @maininscl order by reason_id")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' ICD-9-CM procedures whose code starts with, or whose name contains, the text: code,
    ''' desc_r, in table "Table1".
    ''' </summary>
    Public Function FnTableICDCM(ByVal text As String) As DataSet
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select code, desc_r from l_icdcm where code like @q1 or desc_r like @q2 order by code")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", UCase(text.Trim) & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@q2", "%" & text.Trim & "%"))
        Dim dt As DataTable = GetDataAdp(cmd)
        dt.TableName = "Table1"
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    ''' <summary>
    ''' Occupations, in table "Table1": occ_code, occ_name and name1 (code, a space, the name).
    ''' </summary>
    Public Function LkTableOccs() As DataSet
        If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
            Lc_SQL = "SELECT occ_code, occ_name, concat(occ_code, ' ', occ_name) as name1 FROM l_occupation order by occ_code"
        Else
            Lc_SQL = "SELECT occ_code, occ_name, occ_code & ' ' & occ_name as name1 FROM l_occupation order by occ_code"
        End If
        Return GetDataAdp(Lc_SQL, "Table1")
    End Function

    ''' <summary>
    ''' Leukemia/lymphoma types of the in-patient (ipd True) or out-patient screen: LL_TYPE,
    ''' LL_NAME. A type with ptype "B" serves both.
    ''' </summary>
    Public Function LkTableLLType(ByVal ipd As Boolean) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select ll_type, ll_name from l_ll_type where ptype in ('B', @ptype) order by ll_type")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@ptype", If(ipd, "I", "O")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The protocols of a leukemia/lymphoma type on the in-patient (ipd True) or out-patient
    ''' screen: PROTOCOLCODE.
    ''' </summary>
    Public Function LkTableLProtocol(ByVal ipd As Boolean, ByVal ll_type As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select protocolcode from l_ll_protocol where ll_type = @ll_type and ptype in ('B', @ptype) order by protocolcode")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@ll_type", If(ll_type, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@ptype", If(ipd, "I", "O")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The promotion and prevention groups (l_ppcom ppgroup and titlename): ppgroup, name1
    ''' ("3 Palliative Care"). The date is gdate (yyyyMMdd, Buddhist era) or, when that is empty,
    ''' the date text strDate (dd/MM/yyyy); no date, sex or scheme given lists them all. A row
    ''' of sex "3" serves either sex, a row of scheme "ALL" every scheme.
    ''' </summary>
    Public Function LkTablePPComs(ByVal strDate As String, ByVal gdate As String, ByVal sex As String, ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
            _sqlBuilder.Append("select distinct ppgroup, concat(ppgroup, ' ', titlename) as name1 from l_ppcom where flag = 'Y'")
        Else
            _sqlBuilder.Append("select distinct ppgroup, ppgroup & ' ' & titlename as name1 from l_ppcom where flag = 'Y'")
        End If
        If sex <> "" Then
            _sqlBuilder.Append(" and sex in ('3', @sex)")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@sex", sex))
        End If
        If maininscl <> "" Then
            _sqlBuilder.Append(" and maininscl in (@maininscl, 'ALL')")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        End If
        If gdate = "" Then gdate = DateofStr(strDate)
        AppendValidOn(cmd, gdate, "")
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by ppgroup")
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' Adds the validity test of startdate/expdate for gdate (yyyyMMdd, Buddhist era); an empty
    ''' gdate adds none. A row with no startdate is always valid.
    ''' </summary>
    Private Sub AppendValidOn(ByVal cmd As DbCommand, ByVal gdate As String, ByVal prefix As String)
        If gdate = "" Then Exit Sub
        _sqlBuilder.Append(String.Format(" and ({0}startdate is null or @gdate between {0}startdate and {0}expdate)", prefix))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
    End Sub

#End Region

#Region "Claim types (l_demand)"

    ''' <summary>
    ''' The claim types of the out-patient screen's AE box: the l_demand rows of the scheme
    ''' valid on gdate (yyyyMMdd, Buddhist era; "" for all dates), in seq order, as
    ''' CheckTableDEMAND numbers them. A demand code, when given, keeps only its rows.
    ''' </summary>
    Public Function LkTableDEMAND(ByVal demand_claim As String, ByVal gdate As String, ByVal maininscl As String) As DataTable
        Return DemandRows("l_demand", "demand_claim", demand_claim, gdate, maininscl)
    End Function

    ''' <summary>
    ''' The claim types of a scheme for the search screen, whatever their dates.
    ''' </summary>
    Public Function LkSearchDEMAND(ByVal demand_claim As String, ByVal maininscl As String) As DataTable
        Return DemandRows("l_demand", "demand_claim", demand_claim, "", maininscl)
    End Function

    ''' <summary>
    ''' The claim type of a saved claim's demand code (DEMAND_CLAIM_OPD), with its SEQ (the AE
    ''' box's index) and OPREFER_MODE.
    ''' </summary>
    Public Function CheckTableDEMAND_validate(ByVal demand_claim As String, ByVal gdate As String, ByVal maininscl As String) As DataTable
        Return DemandRows("l_demand", "demand_claim", demand_claim, gdate, maininscl)
    End Function

    ''' <summary>
    ''' The claim type of an imported visit's UCAE code, with SEQ, SVCTYPE and OPREFER_MODE.
    ''' </summary>
    Public Function CheckTableDEMAND16FILE(ByVal ucae As String, ByVal gdate As String, ByVal maininscl As String) As DataTable
        Return DemandRows("l_demand", "demand_claim", ucae, gdate, maininscl)
    End Function

    ''' <summary>
    ''' The claim type at the AE box's index (its SEQ) when it pays special diagnoses in full
    ''' (OPREFER_MODE "S"); empty otherwise.
    ''' </summary>
    Public Function CheckTableDEMAND_spec(ByVal index As Integer, ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select * from l_demand where maininscl = @maininscl and seq = @seq and oprefer_mode = 'S'")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", index))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The service types of the in-patient screen (l_demand_ipd): SEQ (the box's index),
    ''' SVCTYPE, NAME, of the scheme valid on gdate, in seq order. A service type, when given,
    ''' keeps only its rows.
    ''' </summary>
    Public Function CheckTableDEMAND_IPD(ByVal svctype As String, ByVal gdate As String, ByVal maininscl As String) As DataTable
        Return DemandRows("l_demand_ipd", "svctype", svctype, gdate, maininscl)
    End Function

    Private Function DemandRows(ByVal table As String, ByVal codeColumn As String, ByVal code As String, ByVal gdate As String, ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select * from " & table & " where maininscl = @maininscl")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        If code <> "" Then
            _sqlBuilder.Append(" and " & codeColumn & " = @code")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        End If
        AppendValidOn(cmd, gdate, "")
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by seq")
        Return GetDataAdp(cmd)
    End Function

#End Region

#Region "Project codes"

    ''' <summary>
    ''' The project code when its claims are paid as OP refer (con_chk_oprefer set: "Y" also
    ''' counts HC, "N" does not): code, con_chk_oprefer. Empty for any other code.
    ''' </summary>
    Public Function chkProjectcode_oprefer(ByVal projcode As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select code, con_chk_oprefer from l_projectcode where code = @code and con_chk_oprefer <> ''")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", If(projcode, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The project code when its special diagnoses are paid in full (con_chk_speclaidiag "Y").
    ''' </summary>
    Public Function chkProjectcode_speclaidiag(ByVal projcode As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select code, con_chk_speclaidiag from l_projectcode where code = @code and con_chk_speclaidiag = 'Y'")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", If(projcode, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The OP-refer project codes (as chkProjectcode_oprefer) an imported visit carries in its
    ''' ADP rows of type 5, valid on gdate (yyyyMMdd, Buddhist era).
    ''' </summary>
    Public Function chkProjectcode_adp(ByVal id As String, ByVal gdate As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select p.code, p.con_chk_oprefer from m_12_adp a inner join l_projectcode p on a.code = p.code")
        _sqlBuilder.Append(" where a.id = @id and a.type = '5' and p.con_chk_oprefer <> ''")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@id", If(id, "")))
        AppendValidOn(cmd, gdate, "p.")
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString)
        Return GetDataAdp(cmd)
    End Function

#End Region

#Region "Cancer treatment"

    ''' <summary>
    ''' The doses of a cancer drug formula: dose, caf_unit, caf_rate, strength, strength_unit,
    ''' totdose, totdose_unit, input_type. A CA type and a year (valid in that year), when
    ''' given, filter too.
    ''' </summary>
    Public Function FnCADose(ByVal caf_claimcode As String, ByVal cyear As String, ByVal ca_type As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select caf_claimcode, dose, caf_unit, caf_rate, strength, strength_unit, totdose, totdose_unit, input_type from l_caformula where caf_claimcode = @code")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", If(caf_claimcode, "").Trim))
        If ca_type <> "" Then
            _sqlBuilder.Append(" and ca_type = @ca_type")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@ca_type", ca_type))
        End If
        If cyear <> "" Then
            _sqlBuilder.Append(" and (startdate is null or @cyear between year(startdate) and year(expdate))")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@cyear", CastInt(cyear)))
        End If
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by dose")
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' Radiotherapy items whose code or name contains the text, valid on gdate (yyyyMMdd,
    ''' Buddhist era): car_claimcode, car_name, car_unit, car_rate, cagcode, ca_type, startdate,
    ''' expdate.
    ''' </summary>
    Public Function FnCARadio(ByVal text As String, ByVal gdate As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select car_claimcode, car_name, car_unit, car_rate, cagcode, ca_type, startdate, expdate from l_caradio where (car_claimcode like @q1 or car_name like @q2)")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", "%" & If(text, "").Trim & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@q2", "%" & If(text, "").Trim & "%"))
        AppendValidOn(cmd, gdate, "")
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by car_claimcode")
        Return GetDataAdp(cmd)
    End Function

#End Region

#Region "Search screens"

    ''' <summary>
    ''' Claims matching the search screen's fields; an empty field (a PID of zeros, scheme "ALL")
    ''' does not filter. The dates (yyyyMMdd, Buddhist era) bound the discharge date of
    ''' in-patients (person type "2"), otherwise the admit date. The demand code matches the
    ''' first part of DEMAND_CLAIM_OPD.
    ''' </summary>
    Public Function SearchDataTable_M_REGISTERDATA(ByVal demand_claim As String, ByVal pid As String, ByVal hn As String, ByVal an As String, ByVal dateFrom As String, ByVal dateTo As String, ByVal eclaim_no As String, ByVal status As String, ByVal person_type As String, ByVal rep As String, ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select * from m_registerdata where 1 = 1")
        If pid = "0000000000000" Then pid = ""
        If maininscl = "ALL" Then maininscl = ""
        AppendEqual(cmd, "pid", pid)
        AppendEqual(cmd, "hn", hn)
        AppendEqual(cmd, "an", an)
        AppendEqual(cmd, "eclaim_no", eclaim_no)
        AppendEqual(cmd, "status", status)
        AppendEqual(cmd, "person_type", person_type)
        AppendEqual(cmd, "rep", rep)
        AppendEqual(cmd, "maininscl", maininscl)
        If demand_claim <> "" Then
            _sqlBuilder.Append(" and (demand_claim_opd = @demand or demand_claim_opd like @demand_part)")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@demand", demand_claim))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@demand_part", demand_claim & "|%"))
        End If
        AppendSearchDates(cmd, If(person_type = "2", "datedsc", "dateadm"), dateFrom, dateTo)
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by eclaim_no")
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' Imported 16-file visits (m_12_registerdata) matching the search screen's fields; an empty
    ''' field (a PID of zeros) does not filter. The dates bound the discharge date of
    ''' in-patients (person type "2"), otherwise the admit date. status "0" is not yet saved as a
    ''' claim, "1" saved.
    ''' </summary>
    Public Function searchDataTable_M_12_REGISTERDATA(ByVal hn As String, ByVal an As String, ByVal dateFrom As String, ByVal dateTo As String, ByVal pid As String, ByVal person_type As String, ByVal status As String, ByVal svctype As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select * from m_12_registerdata where 1 = 1")
        If pid = "0000000000000" Then pid = ""
        AppendEqual(cmd, "hn", hn)
        AppendEqual(cmd, "an", an)
        AppendEqual(cmd, "pid", pid)
        AppendEqual(cmd, "person_type", person_type)
        AppendEqual(cmd, "status", status)
        AppendEqual(cmd, "svctype", svctype)
        AppendSearchDates(cmd, If(person_type = "2", "datedsc", "dateadm"), dateFrom, dateTo)
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by id")
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The imported OP-refer visits (person type "3") for the search screen's fields.
    ''' </summary>
    Public Function searchDataTable_M_12_REGISTERDATA_OPREFER(ByVal hn As String, ByVal an As String, ByVal dateFrom As String, ByVal dateTo As String, ByVal pid As String, ByVal person_type As String, ByVal status As String) As DataTable
        Return searchDataTable_M_12_REGISTERDATA(hn, an, dateFrom, dateTo, pid, person_type, status, "")
    End Function

    ''' <summary>
    ''' Imported 18-file visits with their person (m_18_service s joined to m_18_person), in
    ''' table "Table1"; an empty PID (or zeros), HN or admit date does not filter.
    ''' </summary>
    Public Function searchDataTable_M_18_SERVICE(ByVal pid As String, ByVal hn As String, ByVal dateadm As String) As DataSet
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
            _sqlBuilder.Append("select * from m_18_service s left join m_18_person p on s.`18fpid` = p.`18fpid` where 1 = 1")
        Else
            _sqlBuilder.Append("select * from m_18_service s left join m_18_person p on s.[18fpid] = p.[18fpid] where 1 = 1")
        End If
        If pid = "0000000000000" Then pid = ""
        AppendEqual(cmd, "p.pid", pid)
        AppendEqual(cmd, "p.hn", hn)
        AppendEqual(cmd, "s.dateadm", dateadm)
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString & " order by s.dateadm")
        Dim dt As DataTable = GetDataAdp(cmd)
        dt.TableName = "Table1"
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    Private Sub AppendEqual(ByVal cmd As DbCommand, ByVal column As String, ByVal value As String)
        If value Is Nothing OrElse value.Trim = "" Then Exit Sub
        Dim name As String = "@" & column.Replace(".", "_")
        _sqlBuilder.Append(" and " & column & " = " & name)
        cmd.Parameters.Add(Lc_DataAcc.createParameter(name, value.Trim))
    End Sub

    Private Sub AppendSearchDates(ByVal cmd As DbCommand, ByVal column As String, ByVal dateFrom As String, ByVal dateTo As String)
        If dateFrom <> "" Then
            _sqlBuilder.Append(" and " & column & " >= @datefrom")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@datefrom", dateFrom))
        End If
        If dateTo <> "" Then
            _sqlBuilder.Append(" and " & column & " <= @dateto")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@dateto", dateTo))
        End If
    End Sub

#End Region

End Class
