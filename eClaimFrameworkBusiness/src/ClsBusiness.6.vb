Imports System.Text
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Runtime.CompilerServices
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports MySql.Data.MySqlClient

Partial Public Class ClsBusiness

#Region "Data helpers"

    ''' <summary>
    ''' The SELECT each loaded table came from, kept while the table lives, so AdapterUpdate can
    ''' write the table back to the same database table.
    ''' </summary>
    Private Shared ReadOnly Lc_SelectCommands As New ConditionalWeakTable(Of DataTable, DbCommand)

    Private Shared Sub RememberCommand(ByVal dt As DataTable, ByVal cmd As DbCommand)
        SyncLock Lc_SelectCommands
            Lc_SelectCommands.Remove(dt)
            Lc_SelectCommands.Add(dt, cmd)
        End SyncLock
    End Sub

    Private Function NewDataAdapter(ByVal cmd As DbCommand) As DbDataAdapter
        If TypeOf cmd Is MySqlCommand Then Return New MySqlDataAdapter(DirectCast(cmd, MySqlCommand))
        Return New OleDbDataAdapter(DirectCast(cmd, OleDbCommand))
    End Function

    ''' <summary>
    ''' Fills a table from the command. Errors reach the caller.
    ''' </summary>
    Private Function GetDataAdp(ByVal cmd As DbCommand) As DataTable
        Dim dt As New DataTable
        NewDataAdapter(cmd).Fill(dt)
        RememberCommand(dt, cmd)
        Return dt
    End Function

    ''' <summary>
    ''' The rows of the query as the single table of a DataSet, under TbName.
    ''' </summary>
    Private Function GetDataAdp(ByVal SqlStr As String, ByVal TbName As String) As DataSet
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath(SqlStr)
        Dim dt As DataTable = GetDataAdp(cmd)
        dt.TableName = TbName
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    Private Function GetDataAdp(ByVal SqlStr As String) As DataTable
        Return GetDataAdp(SqlStr, "Table1").Tables(0)
    End Function

    ''' <summary>
    ''' Runs a query and returns its rows. Opens the connection itself.
    ''' </summary>
    Public Function ExecuteQuery(ByVal sql As String) As DataTable
        Return GetDataAdp(sql)
    End Function

    ''' <summary>
    ''' The first column of the first row; DBNull when the query returns no row.
    ''' </summary>
    Public Function ExecuteValue(ByVal sql As String) As Object
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath(sql)
        Dim value As Object = cmd.ExecuteScalar()
        If value Is Nothing Then Return DBNull.Value
        Return value
    End Function

    ''' <summary>
    ''' "select * from " and the argument, a table name with an optional where clause, e.g.
    ''' "m_registerdata where status = 'Y'". The table of the result is named after the table, so
    ''' XML written from it reads back into it.
    ''' </summary>
    Public Function SelectAll(ByVal tableAndWhere As String) As DataSet
        Return GetDataAdp("select * from " & tableAndWhere, tableAndWhere.Trim.Split(" "c)(0))
    End Function

    ''' <summary>
    ''' The columns of the table with no rows, for rows to be added and saved with AdapterUpdate.
    ''' </summary>
    Public Function SelectEmptyTable(ByVal tableName As String) As DataSet
        Return GetDataAdp("select * from " & tableName & " where 1=0", tableName)
    End Function

    ''' <summary>
    ''' Saves the added, changed and deleted rows of a table loaded by this class back to the
    ''' table it was read from. A table built elsewhere is saved to the table its name gives.
    ''' Returns the number of rows saved.
    ''' </summary>
    Public Function AdapterUpdate(ByVal dt As DataTable) As Integer
        Dim cmd As DbCommand = Nothing
        If Not Lc_SelectCommands.TryGetValue(dt, cmd) Then
            cmd = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath("select * from " & dt.TableName & " where 1=0")
        End If
        Lc_DataAcc.getDB_Conn()
        Dim adp As DbDataAdapter = NewDataAdapter(cmd)
        Dim builder As DbCommandBuilder
        If TypeOf adp Is MySqlDataAdapter Then
            builder = New MySqlCommandBuilder(DirectCast(adp, MySqlDataAdapter))
        Else
            builder = New OleDbCommandBuilder(DirectCast(adp, OleDbDataAdapter))
        End If
        ' Rows are found by their key alone, so values changed by a merge still match.
        builder.ConflictOption = ConflictOption.OverwriteChanges
        Return adp.Update(dt)
    End Function

    ''' <summary>
    ''' Number of claims per person type and status, in column CountOfSTATUS.
    ''' </summary>
    Public Function CountAll() As DataSet
        Lc_SQL = "select person_type, status, count(status) as CountOfSTATUS from m_registerdata group by person_type, status"
        Return GetDataAdp(Lc_SQL, "Table1")
    End Function

#End Region

#Region "Settings"

    ''' <summary>
    ''' The hospital this installation serves: hcode, hcodename (code and name), province_id and
    ''' province_name, in table "Table1". Nothing when the query fails.
    ''' </summary>
    Public Function ConfigHcode() As DataSet
        Dim Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                _sqlBuilder.Append("SELECT c.hcode, concat(c.hcode, ' ', ifnull(h.hname, '')) as hcodename, c.province_id, p.province_name ")
            Else
                _sqlBuilder.Append("SELECT c.hcode, c.hcode & ' ' & h.hname as hcodename, c.province_id, p.province_name ")
            End If
            _sqlBuilder.Append(" FROM (l_confighcode c left join l_hospital h on c.hcode = h.hmain)")
            _sqlBuilder.Append(" left join l_province p on c.province_id = p.province_id ")
            Lc_SQL = _sqlBuilder.ToString
            Ds = GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    ''' <summary>
    ''' The highest version in l_databaseversion, "" when there is none.
    ''' </summary>
    Public Function ChkDatabaseVersion() As String
        Return ExecuteValue("select max(version) from l_databaseversion").ToString
    End Function

    ''' <summary>
    ''' Which schemes take lab items from the lab catalogue: the rows of l_labcat for maininscl.
    ''' </summary>
    Public Function FnChklabcat(ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_labcat where maininscl = @maininscl"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        Return GetDataAdp(cmd)
    End Function

#End Region

#Region "Claim numbers"

    ''' <summary>
    ''' The next claim number: the highest ECLAIM_NO plus one, as 11 digits.
    ''' </summary>
    Public Function GetNewClaimNo() As String
        Dim maxNo As Object = ExecuteValue("select max(eclaim_no) from m_registerdata")
        Return (CLng(Val(maxNo.ToString)) + 1).ToString("00000000000")
    End Function

    ''' <summary>
    ''' A new claim number for a visit, or "edit" and the claim number of the visit already on
    ''' record with the same hospital, HN, PID, person type, admit date and time. A claim with a
    ''' parent (an appeal of that visit) always gets a new number.
    ''' </summary>
    Public Function AutoClaimNo(ByVal hcode As String, ByVal hn As String, ByVal dateadm As String, ByVal timeadm As String, ByVal person_type As String, ByVal pid As String, ByVal parent_eclaim_no As String, ByVal svctype As String) As String
        If parent_eclaim_no = "" Then
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = "select eclaim_no from m_registerdata where hcode = @hcode and hn = @hn and pid = @pid and person_type = @person_type and dateadm = @dateadm and timeadm = @timeadm"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", If(hcode, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@hn", If(hn, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@pid", If(pid, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@person_type", If(person_type, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@dateadm", If(dateadm, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@timeadm", If(timeadm, "")))
            Dim dt As DataTable = GetDataAdp(cmd)
            If dt.Rows.Count > 0 Then Return "edit" & dt.Rows(0)("eclaim_no").ToString
        End If
        Return GetNewClaimNo()
    End Function

#End Region

#Region "Lookups"

    ''' <summary>
    ''' Titles, in table "Table1": titlecode, titlename and name1 (code, a space, the name).
    ''' </summary>
    Public Function LkTableTITLES() As DataSet
        Dim Ds As DataSet = Nothing
        Try
            If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                Lc_SQL = "SELECT titlecode, titlename, concat(titlecode, ' ', titlename) as name1 FROM l_titles order by titlecode"
            Else
                Lc_SQL = "SELECT titlecode, titlename, titlecode & ' ' & titlename as name1 FROM l_titles order by titlecode"
            End If
            Ds = GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    ''' <summary>
    ''' The name of an ICD-10 code, "" when the code is unknown. A valid flag, when given, must
    ''' match too.
    ''' </summary>
    Public Function FnNameICD10(ByVal code As String, ByVal valid As String) As String
        Return FnCodeName("l_icd101", code, valid)
    End Function

    ''' <summary>
    ''' The name of an ICD-9-CM procedure code, "" when the code is unknown.
    ''' </summary>
    Public Function FnNameICDCM(ByVal code As String, ByVal valid As String) As String
        Return FnCodeName("l_icdcm", code, valid)
    End Function

    Private Function FnCodeName(ByVal table As String, ByVal code As String, ByVal valid As String) As String
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select desc_r from " & table & " where code = @code"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", If(code, "")))
        If valid IsNot Nothing Then
            cmd.CommandText &= " and valid = @valid"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@valid", valid))
        End If
        cmd.CommandText = MapDBpath(cmd.CommandText)
        Dim dt As DataTable = GetDataAdp(cmd)
        If dt.Rows.Count = 0 Then Return ""
        Return dt.Rows(0)("desc_r").ToString
    End Function

    ''' <summary>
    ''' The drugs of the hospital's own list (l_drug_hosp), searched like FnTableDrug: by code
    ''' when sType is "Code" or val is numeric, otherwise by trade or generic name.
    ''' </summary>
    Public Function FnTableDrug2(ByVal val As String, ByVal sType As String) As DataSet
        Dim Lc_Ds As DataSet = Nothing
        If IsNumeric(val) Then sType = "Code"
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT d.didstd,d.tradename,d.genericname,d.regno,d.companyname,d.strength,d.dosageform,d.unit,d.cost,d.grpcode")
            _sqlBuilder.Append(" FROM l_drug d inner join l_drug_hosp h on d.didstd = h.didstd ")
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            If sType = "Code" Then
                _sqlBuilder.Append(" Where d.didstd like @q1 order by d.didstd asc")
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", "%" & val.Trim & "%"))
            Else
                _sqlBuilder.Append(" Where d.tradename like @q1 Or d.genericname like @q2 order by d.tradename asc")
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", "%" & UCase(val.Trim) & "%"))
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@q2", "%" & UCase(val.Trim) & "%"))
            End If
            cmd.CommandText = MapDBpath(_sqlBuilder.ToString)
            Dim Lc_Dt As DataTable = GetDataAdp(cmd)
            Lc_Dt.TableName = "Table1"
            Lc_Ds = New DataSet
            Lc_Ds.Tables.Add(Lc_Dt)
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function

    ''' <summary>
    ''' Medical supplies of a scheme valid on gdate (yyyyMMdd, Buddhist era): code, name, unit,
    ''' cost, editable. An empty code lists them all, otherwise code or name must match.
    ''' </summary>
    Public Function FnTableMedSupplies(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select code,name,unit,cost,editable from l_medical_supplies where maininscl = @maininscl")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        If code <> "" Then
            _sqlBuilder.Append(" and (code = @code or name = @name)")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", UCase(code.Trim)))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", code.Trim))
        End If
        _sqlBuilder.Append(" and (startdate is null or @gdate between startdate and expdate) order by code")
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString)
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' Cancer drug groups: CAGCODE, CAGNAME. An empty code lists them all.
    ''' </summary>
    Public Function FnCAGroup(ByVal cagcode As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select cagcode, cagname from l_cagroup"
        If cagcode <> "" Then
            cmd.CommandText &= " where cagcode = @cagcode"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@cagcode", cagcode))
        End If
        cmd.CommandText = MapDBpath(cmd.CommandText & " order by cagcode")
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' Cancer drug formulas valid on checkdate (yyyyMMdd, Buddhist era), with their protocol and
    ''' group. Group, protocol and formula code each filter when not empty.
    ''' </summary>
    Public Function FnCAFormula(ByVal cagcode As String, ByVal capcode As String, ByVal cafcode As String, ByVal checkdate As String, ByVal cyear As String, ByVal ca_type As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append(CAFormulaSelect())
        If cagcode <> "" Then
            _sqlBuilder.Append(" and f.cagcode = @cagcode")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@cagcode", cagcode))
        End If
        If capcode <> "" Then
            _sqlBuilder.Append(" and f.capcode = @capcode")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@capcode", capcode))
        End If
        If cafcode <> "" Then
            _sqlBuilder.Append(" and f.caf_claimcode = @cafcode")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@cafcode", cafcode))
        End If
        Return CAFormulaRows(cmd, checkdate)
    End Function

    ''' <summary>
    ''' Cancer drug formulas valid on checkdate whose code or name contains text.
    ''' </summary>
    Public Function FnCAFormula(ByVal text As String, ByVal checkdate As String, ByVal cyear As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append(CAFormulaSelect())
        _sqlBuilder.Append(" and (f.caf_claimcode like @q1 or f.cafname like @q2)")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", "%" & text & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@q2", "%" & text & "%"))
        Return CAFormulaRows(cmd, checkdate)
    End Function

    Private Function CAFormulaSelect() As String
        Return "select f.caf_claimcode, f.cafname, f.capcode, p.capname, f.cagcode, g.cagname, f.ca_type, f.caf_rate, f.caf_unit, f.dose, f.strength, f.strength_unit, f.input_type" &
               " from (l_caformula f left join l_caprotocol p on f.capcode = p.capcode) left join l_cagroup g on f.cagcode = g.cagcode where true"
    End Function

    Private Function CAFormulaRows(ByVal cmd As DbCommand, ByVal checkdate As String) As DataTable
        _sqlBuilder.Append(" and (f.startdate is null or @gdate between f.startdate and f.expdate) order by f.caf_claimcode")
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(checkdate)))
        cmd.CommandText = MapDBpath(_sqlBuilder.ToString)
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' The claim type chosen in the AE box: the row at position index among the l_demand rows of
    ''' the scheme valid on the admit date (yyyyMMdd, Buddhist era), in seq order, with
    ''' DEMAND_CLAIM, SVCTYPE, PAGE6-PAGE8 and OPREFER_MODE. Empty when there is no such row.
    ''' </summary>
    Public Function CheckTableDEMAND(ByVal index As Integer, ByVal dateadm As String, ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select * from l_demand where maininscl = @maininscl and (startdate is null or @gdate between startdate and expdate) order by seq")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(dateadm)))
        Dim dt As DataTable = GetDataAdp(cmd)
        Dim result As DataTable = dt.Clone
        If index >= 0 AndAlso index < dt.Rows.Count Then result.ImportRow(dt.Rows(index))
        Return result
    End Function

#End Region

#Region "Users"

    ''' <summary>
    ''' Logs a user in: "auth@isnormal@aid@username@ontimes" for a user whose name and password
    ''' match and who is not disabled (isnormal 1 = user, 2 = administrator, 0 = disabled),
    ''' "NULL" when none matches, "error" when the query fails.
    ''' </summary>
    Public Function LoginAdmin(ByVal username As String, ByVal password As String) As String
        Try
            Dim dr As DataRow = FindUser(username, password)
            If dr Is Nothing OrElse dr("isnormal").ToString = "0" Then Return "NULL"
            Return String.Join("@", {dr("auth").ToString, dr("isnormal").ToString, dr("aid").ToString, dr("username").ToString, dr("ontimes").ToString})
        Catch ex As Exception
            Return "error"
        End Try
    End Function

    Private Function FindUser(ByVal username As String, ByVal password As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select * from l_username where username = @username and passwords = @passwords")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@username", If(username, "")))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@passwords", If(password, "")))
        Dim dt As DataTable = GetDataAdp(cmd)
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>
    ''' True while no user exists yet, so the first one must be made.
    ''' </summary>
    Public Function EmptyUser() As Boolean
        Return CastInt(ExecuteValue("select count(*) from l_username")) = 0
    End Function

    ''' <summary>
    ''' "True|aid" when name and password match a user, otherwise "False|".
    ''' </summary>
    Public Function ChkAdmin(ByVal username As String, ByVal password As String) As String
        Dim dr As DataRow = FindUser(username, password)
        If dr Is Nothing Then Return "False|"
        Return "True|" & dr("aid").ToString
    End Function

    ''' <summary>
    ''' True when name and password match an administrator (isnormal 2).
    ''' </summary>
    Public Function SetAdmin(ByVal username As String, ByVal password As String) As Boolean
        Dim dr As DataRow = FindUser(username, password)
        Return dr IsNot Nothing AndAlso dr("isnormal").ToString = "2"
    End Function

    Public Function ChkUserNameDup(ByVal username As String) As Boolean
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select count(*) from l_username where username = @username")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@username", If(username, "")))
        Return CastInt(cmd.ExecuteScalar()) > 0
    End Function

    ''' <summary>
    ''' The id for a new user: "A" and the highest number in use plus one, 9 digits
    ''' ("A000000001" is the first user's).
    ''' </summary>
    Public Function ChkMaxUserName() As String
        Dim maxId As String = ExecuteValue("select max(aid) from l_username").ToString
        Return "A" & (CLng(Val(maxId.TrimStart("A"c))) + 1).ToString("000000000")
    End Function

    ''' <summary>
    ''' Every user: username, passwords, auth, in table "Table1".
    ''' </summary>
    Public Function ReadData_LUsername() As DataSet
        Return GetDataAdp("select username, passwords, auth, isnormal, aid from l_username order by aid", "Table1")
    End Function

#End Region

#Region "Lookups of the registration screens"

    ''' <summary>
    ''' The highest version in l_lookupversion, "" when there is none.
    ''' </summary>
    Public Function ChkLookupVersion() As String
        Return ExecuteValue("select max(version) from l_lookupversion").ToString
    End Function

    ''' <summary>
    ''' Sub-schemes of a main scheme: INSCL, INSCL_SHORT_NAME.
    ''' </summary>
    Public Function LkTableInscl(ByVal maininscl As String) As DataTable
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = MapDBpath("select inscl, inscl_short_name from l_inscl where maininscl = @maininscl order by inscl")
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
        Return GetDataAdp(cmd)
    End Function

    ''' <summary>
    ''' Project codes valid on gdate (yyyyMMdd, Buddhist era; "" for all): code, name, maininscl,
    ''' in table "Table1".
    ''' </summary>
    Public Function LkTableProjCode(ByVal gdate As String) As DataSet
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_projectcode"
        If gdate <> "" Then
            cmd.CommandText &= " where (startdate is null or @gdate between startdate and expdate)"
            cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        End If
        cmd.CommandText = MapDBpath(cmd.CommandText & " order by code")
        Dim dt As DataTable = GetDataAdp(cmd)
        dt.TableName = "Table1"
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

    ''' <summary>
    ''' Relations to the right holder: RELATION_FLAG, DESCRIPTION.
    ''' </summary>
    Public Function LkTableRelation() As DataTable
        Return GetDataAdp("select relation_flag, description from l_relation order by relation_flag")
    End Function

#End Region

#Region "Validate"

    ''' <summary>
    ''' Checks a saved claim (a row of m_registerdata) against the diagnosis and procedure rules
    ''' of its project code: the rule kinds con_chk_icd10 / con_chk_icd09 of l_projectcode and the
    ''' code lists of l_icd10_chk / l_icd09_chk of type 'l_projectcode'. Returns the CODE_ID (of
    ''' l_validatedata) of each failed check, "PJ10" for the diagnoses and "PJ09" for the
    ''' procedures; an empty array when the claim passes.
    ''' </summary>
    Public Function newValidate(ByVal dr As DataRow) As String()
        Dim errors As New List(Of String)
        Dim eclaimNo As String = dr("eclaim_no").ToString
        Dim projcode As String = dr("projcode").ToString.Trim
        If projcode = "" Then Return errors.ToArray

        ' The principal diagnosis comes first: some rules look at it alone.
        Dim icd10 As New List(Of String)
        If dr("pdx").ToString.Trim <> "" Then icd10.Add(dr("pdx").ToString.Trim)
        Dim diag As DataTable = GetDiagnosis(eclaimNo)
        If diag IsNot Nothing Then
            For Each r As DataRow In diag.Rows
                If Not icd10.Contains(r("sdx1").ToString.Trim) Then icd10.Add(r("sdx1").ToString.Trim)
            Next
        End If
        Dim icd09 As New List(Of String)
        Dim proc As DataTable = GetProcedures(eclaimNo)
        If proc IsNot Nothing Then
            For Each r As DataRow In proc.Rows
                icd09.Add(r("proc1").ToString.Trim)
            Next
        End If

        If icd10.Count > 0 AndAlso ValidateIcd10(projcode, "l_projectcode", icd10.ToArray, icd09.ToArray) = ValidateResult.NotPass Then errors.Add("PJ10")
        If ValidateIcd09(projcode, "l_projectcode", icd09.ToArray) = ValidateResult.NotPass Then errors.Add("PJ09")
        Return errors.ToArray
    End Function

#End Region

End Class
