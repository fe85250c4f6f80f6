' Builds and runs SQL for e-claim reference checks and report queries, and returns DataTables or
' single strings. Every user-supplied value goes through SqlValue before it is put into the SQL
' text. The two Validate functions map a code's configured check type onto rules held in
' l_icd10_chk and l_icd09_chk. ValidateIcd10 can hand off to ValidateIcd09 for procedure checks.
' The report selectors share the Lc_SQL and _sqlBuilder members, so each one rebuilds them before
' it runs GetDataAdp. ORF-style files use a wider query based on service items, and it is
' post-processed by formatSumfundReport and fillDx_Proc.
Imports System.Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity

Partial Public Class ClsBusiness
    ''' <summary>
    ''' Select list used by the subfund queries, so every query that uses it must alias
    ''' m_registerdata as a and the joined fund table as b.
    ''' </summary>
    Private subfundfield As String = "a.eclaim_no,a.hn,a.an,a.pid,a.titles,a.fname,a.lname,a.dateadm,a.datedsc,a.status,a.filename,a.filename_send,b.item_code,b.item_req_qty,b.totl_amt,b.item_pay_qty,b.act_amt,b.deny,b.tran_id,b.fund_type,b.ipacc,b.hcode,b.sub_fund,b.total_rate,b.ps_af,b.adjrw_lornetro,b.pre_payment_rate,b.pre_payment_act_amt,b.point,b.item_source,b.fund_af,b.cancel_payment,b.charge_rule,b.expense_amt"

    ''' <summary>
    ''' Doubles single quotes so a value stays inside its '...' literal, for example O'Neil becomes
    ''' O''Neil. On MySQL, backslashes are doubled first, because MySQL also treats them as escapes
    ''' inside string literals. Nothing is returned unchanged.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As String) As String
        If value Is Nothing Then Return value
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then value = value.Replace("\", "\\")
        Return value.Replace("'", "''")
    End Function

#Region "Vallidate"
    ''' <summary>
    ''' Returns NotCheck when the code has no check type or no rule rows. A non-empty checktype
    ''' argument skips the lookup of con_chk_icd10 from the given table. For types 2, 5 and 6,
    ''' icd10Arr must hold at least one element, because icd10Arr(0) is read as the principal
    ''' diagnosis.
    ''' </summary>
    Private Function ValidateIcd10(ByVal code As String, ByVal table As String, ByVal icd10Arr() As String, ByVal icd09Arr() As String, Optional ByVal gyear As String = "", Optional ByVal checktype As String = "", Optional ByVal field As String = "code", Optional ByVal group As String = "") As ValidateResult
        Dim sql As String = "select con_chk_icd10 from " & table & " where " & field & " = '" & SqlValue(code) & "'"
        Console.WriteLine(code + " 1 " + table + " 2 " + gyear + " 3 " + checktype + " 4 " + field + " 5 " + group)
        Console.WriteLine(String.Join(",", icd10Arr.ToArray))
        ' The gyear filter is added to this lookup only when the type is read from the table.
        If checktype = "" Then
            If gyear <> "" Then sql &= " and gyear = '" & SqlValue(gyear) & "'"
            checktype = ExecuteValue(sql).ToString
        End If
        ' Type 3 means the rule is switched off. An empty result means the code has no configured
        ' type.
        If checktype = "3" Or checktype = "" Then Return ValidateResult.NotCheck
        ' Rule rows are keyed by the code and by the name of the source table. This lets one rule
        ' table serve several lookup tables.
        sql = "select distinct icd10,flag,spc_code from l_icd10_chk where code = '" & SqlValue(code) & "' and type = '" & table & "'"
        If gyear <> "" Then sql &= " and gyear = '" & SqlValue(gyear) & "'"
        If group <> "" Then sql &= String.Format(" and validate_grp = '{0}'", SqlValue(group))
        Dim dt As DataTable = ExecuteQuery(sql)
        If dt.Rows.Count = 0 Then Return ValidateResult.NotCheck
        Select Case checktype
            ' Every listed diagnosis must be present. For example, rules {A, B} against a claim
            ' with [A, C] fail on B.
            Case "1"
                For Each r As DataRow In dt.Rows
                    If Array.IndexOf(icd10Arr, r("icd10").ToString.Trim) = -1 Then Return ValidateResult.NotPass
                Next
                Return ValidateResult.Pass
            ' R rows are required and must all be present. If any P row exists, the principal
            ' diagnosis (first element) must be one of the P codes. After that, at least one Y
            ' code must be present. If there are no Y rows, the result is NotCheck even when the R
            ' and P tests passed.
            Case "2"
                For Each r As DataRow In dt.Select("Flag = 'R'")
                    If Array.IndexOf(icd10Arr, r("icd10").ToString.Trim) = -1 Then Return ValidateResult.NotPass
                Next
                If dt.Select("Flag = 'P'").Length > 0 Then
                    If dt.Select(String.Format("Flag = 'P' and icd10 = '{0}'", icd10Arr(0))).Length = 0 Then Return ValidateResult.NotPass
                End If
                Dim cond = dt.Select("Flag = 'Y' ")
                If cond.Length > 0 Then
                    For Each r As DataRow In cond
                        If Array.IndexOf(icd10Arr, r("icd10").ToString.Trim) <> -1 Then Return ValidateResult.Pass
                    Next
                Else
                    Return ValidateResult.NotCheck
                End If
                Return ValidateResult.NotPass
            ' Passes when a listed diagnosis is present and ValidateIcd09 passes for the same
            ' code, restricted to that row's spc_code. ValidateIcd09 looks up its own
            ' con_chk_icd09 type, because no checktype is passed to it.
            Case "4"
                For Each r As DataRow In dt.Rows
                    If Array.IndexOf(icd10Arr, r("icd10").ToString.Trim) <> -1 Then
                        If ValidateIcd09(code, table, icd09Arr, gyear, r("spc_code").ToString) = ValidateResult.Pass Then Return ValidateResult.Pass
                    End If
                Next
                Return ValidateResult.NotPass
            ' Branches on whether the principal diagnosis is listed. Example: rules {X, Y} with
            ' claim [X, Z] pass, but [X, Y] fail because Y shows up among the secondary diagnoses.
            Case "5"
                If dt.Select(String.Format("icd10 = '{0}'", icd10Arr(0))).Length > 0 Then
                    ' Copies the secondary diagnoses only. With a single-element input, the upper
                    ' bound is -1, which makes an empty array.
                    Dim icd10Arr2(icd10Arr.Length - 2) As String
                    Array.Copy(icd10Arr, 1, icd10Arr2, 0, icd10Arr2.Length)
                    For Each r As DataRow In dt.Rows
                        If Array.IndexOf(icd10Arr2, r("icd10").ToString.Trim) <> -1 Then Return ValidateResult.NotPass
                    Next
                    Return ValidateResult.Pass
                Else
                    For Each r As DataRow In dt.Rows
                        If Array.IndexOf(icd10Arr, r("icd10").ToString.Trim) <> -1 Then Return ValidateResult.Pass
                    Next
                    Return ValidateResult.NotPass
                End If
            ' Uses the same R, P and Y logic as type 2.
            Case "6"
                For Each r As DataRow In dt.Select("Flag = 'R'")
                    Console.WriteLine(Array.IndexOf(icd10Arr, r("icd10").ToString.Trim))
                    If Array.IndexOf(icd10Arr, r("icd10").ToString.Trim) = -1 Then Return ValidateResult.NotPass
                Next
                If dt.Select("Flag = 'P'").Length > 0 Then
                    If dt.Select(String.Format("Flag = 'P' and icd10 = '{0}'", icd10Arr(0))).Length = 0 Then Return ValidateResult.NotPass
                End If
                Dim cond = dt.Select("Flag = 'Y' ")
                If cond.Length > 0 Then
                    For Each r As DataRow In cond
                        If Array.IndexOf(icd10Arr, r("icd10").ToString.Trim) <> -1 Then Return ValidateResult.Pass
                    Next
                Else
                    Return ValidateResult.NotCheck
                End If
                Return ValidateResult.NotPass
            ' Works as an exclusion list: any claimed diagnosis that matches a Y-flagged row
            ' fails. Rows with other flags are ignored here.
            Case "9"
                For Each icd In icd10Arr
                    If dt.Select(String.Format("icd10 = '{0}' AND FLAG='Y'", icd)).Length > 0 Then
                        Return ValidateResult.NotPass
                    End If
                Next
                Return ValidateResult.Pass
        End Select
        ' Any type value not handled above is treated as not checked.
        Return ValidateResult.NotCheck
    End Function
    ''' <summary>
    ''' Works like ValidateIcd10 but for procedure codes. The spc_code and validateGRP arguments
    ''' narrow the rule rows when they are non-empty.
    ''' </summary>
    Private Function ValidateIcd09(ByVal code As String, ByVal table As String, ByVal icd09Arr() As String, Optional ByVal gyear As String = "", Optional ByVal spc_code As String = "", Optional ByVal checktype As String = "", Optional ByVal field As String = "code", Optional ByVal validateGRP As String = "") As ValidateResult
        Dim sql As String = "select con_chk_icd09 from " & table & " where " & field & " = '" & SqlValue(code) & "'"
        If checktype = "" Then
            If gyear <> "" Then sql &= " and gyear = '" & SqlValue(gyear) & "'"
            checktype = ExecuteValue(sql).ToString
        End If
        If checktype = "3" Or checktype = "" Then Return ValidateResult.NotCheck
        ' A missing procedure list fails only after the check type has shown that a check applies.
        If icd09Arr Is Nothing Then Return ValidateResult.NotPass
        sql = "select distinct icd09,spc_code,validate_grp from l_icd09_chk where code = '" & SqlValue(code) & "' and type = '" & table & "'"
        If gyear <> "" Then sql &= " and gyear = '" & SqlValue(gyear) & "'"
        If spc_code <> "" Then sql &= " and spc_code = '" & SqlValue(spc_code) & "'"
        If validateGRP <> "" Then sql &= " and validate_grp = '" & SqlValue(validateGRP) & "'"
        Dim dt As DataTable = ExecuteQuery(sql)
        If dt.Rows.Count = 0 Then Return ValidateResult.NotCheck
        Select Case checktype
            ' Every listed procedure must be present.
            Case "1"
                For Each r As DataRow In dt.Rows
                    If Array.IndexOf(icd09Arr, r("icd09").ToString.Trim) = -1 Then Return ValidateResult.NotPass
                Next
                Return ValidateResult.Pass
            ' Types 2, 4 and 6 pass as soon as one listed procedure is present. For example, rules
            ' {P1, P2} with claim [P2] pass.
            Case "2", "4"
                For Each r As DataRow In dt.Rows
                    If Array.IndexOf(icd09Arr, r("icd09").ToString.Trim) <> -1 Then Return ValidateResult.Pass
                Next
                Return ValidateResult.NotPass
            Case "6"
                For Each r As DataRow In dt.Rows
                    If Array.IndexOf(icd09Arr, r("icd09").ToString.Trim) <> -1 Then Return ValidateResult.Pass
                Next
                Return ValidateResult.NotPass
            ' Unlike the diagnosis version, this one excludes on every rule row with no flag
            ' filter, so any claimed procedure that matches a row fails.
            Case "9"
                For Each icd In icd09Arr
                    If dt.Select(String.Format("icd09 = '{0}'", icd)).Length > 0 Then Return ValidateResult.NotPass
                Next
                Return ValidateResult.Pass
        End Select
        Return ValidateResult.NotCheck
    End Function
#End Region
    ''' <summary>
    ''' Reports the version of the assembly that holds this class.
    ''' </summary>
    Public Function GetFileVersion() As String
        Return Me.GetType.Assembly.GetName.Version.ToString
    End Function
    ''' <summary>
    ''' Returns the rows sent in one file, joined with their m_sumfund totals. A file name
    ''' containing ORF replaces this query with the service-item query below.
    ''' </summary>
    Public Function SelectRep(ByVal filename_send As String) As DataTable
        Dim t As String = "m_sumfund"
        Dim costtable As String = ""
        If filename_send.Contains("ORF") Then costtable = "(select CHARGE_RULE from m_serviceitem where servicetype='0' and eclaim_no = a.eclaim_no) as CHARGE_RULE,(select sumsall_1 from m_serviceitem where servicetype='1' and eclaim_no = a.eclaim_no) as self_cost,"
        Lc_SQL = String.Format("select '' AS SUMS_CHARGE,(select CHARGE_SELF from m_serviceitem where servicetype='0' and eclaim_no = a.eclaim_no) as CHARGE_SELF, {2}a.*,b.* from m_registerdata a left join {1} b on a.eclaim_no = b.eclaim_no where (a.filename_send = '{0}')", SqlValue(filename_send), t, costtable)
        ' The ORF query takes the sev01..sev19 values of the servicetype 0 item as columns, and
        ' those of the servicetype 1 item as nsev01..nsev19 with sumsall_1 as self_cost. Left
        ' joins keep claims that have no self-pay item or no fund row.
        If filename_send.Contains("ORF") Then
            _sqlBuilder = New Text.StringBuilder
            _sqlBuilder.Append(String.Format("SELECT r.pdx as dx,'' as proc1,s.*,ns.sumsall_1 as self_cost,ns.sev01 as nsev01,ns.sev02 as nsev02,ns.sev03 as nsev03,ns.sev04 as nsev04,ns.sev05 as nsev05,ns.sev06 as nsev06,ns.sev07 as nsev07,ns.sev08 as nsev08,ns.sev09 as nsev09,ns.sev10 as nsev10,ns.sev11 as nsev11,ns.sev12 as nsev12,ns.sev13 as nsev13,ns.sev14 as nsev14,ns.sev15 as nsev15,ns.sev16 as nsev16,ns.sev17 as nsev17,ns.sev18 as nsev18,ns.sev19 as nsev19,r.hcode as hcode,", ""))
            _sqlBuilder.Append(" REP,r.TRAN_ID,HN,PID,PERSON_TYPE,SVCTYPE,DEMAND_CLAIM_OPD,TITLES,FNAME,LNAME,DATEADM,TIMEADM,REFERCODE,HCODE_TYPE,PROV1,HMAIN2_TYPE,PROV2,HMAIN2,HMAIN_REFER_IN,DMIS_AF,HMAIN3,DA,SUMS_SERVICEITEM,HC_ID,[COST],SELF_COST,d.CHARGE_RULE,OPREF,SUMS_ITEM,MODI_COST,SUMS_CASE,LT16,GT16,CLAIM_NET,CLAIM_FROM,PS_AF,SUMS_OPHC_01,SUMS_OPHC_02,SUMS_OPHC_03,SUMS_OPHC_04,SUMS_OPHC_05,SUMS_OPHC_06,SUMS_OPHC_07,SUMS_OPHC_08,SUMS_CAREF,SUMS_OPINST,SUMS_DMISRC,SUMS_RCUHOSC,SUMS_RCUHOSR,SUMS_LLOP,SUMS_LP,SUMS_STROKE_DRUG,PAY_NET,PAY_BY,CODE_ID,DENY_HC,DENY_AE,DENY_INST,DENY_DMIS,r.FILENAME_SEND ")
            _sqlBuilder.Append(String.Format("FROM ((m_registerdata r inner join m_serviceitem s on (r.eclaim_no=s.eclaim_no and s.servicetype='0')) left join {0} d on (r.eclaim_no = d.eclaim_no)) left join m_serviceitem ns on (r.eclaim_no=ns.eclaim_no and ns.servicetype='1') Where r.filename_send='{1}' ", t, SqlValue(filename_send)))
            Lc_SQL = _sqlBuilder.ToString()
            ' MySQL does not accept bracket-quoted identifiers such as [COST], so the brackets are
            ' removed for that provider.
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then Lc_SQL = Lc_SQL.Replace("[", "").Replace("]", "")
        End If
        Dim dt = GetDataAdp(Lc_SQL, "subfund").Tables(0)
        formatSumfundReport(dt)
        ' Only the ORF layout has the dx and proc1 columns for fillDx_Proc to fill in.
        If filename_send.Contains("ORF") Then fillDx_Proc(dt)
        Return dt
    End Function
    ''' <summary>
    ''' Always runs the ORF-style service-item query for the given file. It differs from the ORF
    ''' branch of SelectRep only in leaving COST unbracketed.
    ''' </summary>
    Public Function SelectRepOP43(ByVal filename_send As String) As DataTable
        Dim t As String = "m_sumfund"
        Dim costtable As String = "(select CHARGE_RULE from m_serviceitem where servicetype='0' and eclaim_no = a.eclaim_no) as CHARGE_RULE,(select sumsall_1 from m_serviceitem where servicetype='1' and eclaim_no = a.eclaim_no) as self_cost,"
        _sqlBuilder = New Text.StringBuilder
        _sqlBuilder.Append(String.Format("SELECT r.pdx as dx,'' as proc1,s.*,ns.sumsall_1 as self_cost,ns.sev01 as nsev01,ns.sev02 as nsev02,ns.sev03 as nsev03,ns.sev04 as nsev04,ns.sev05 as nsev05,ns.sev06 as nsev06,ns.sev07 as nsev07,ns.sev08 as nsev08,ns.sev09 as nsev09,ns.sev10 as nsev10,ns.sev11 as nsev11,ns.sev12 as nsev12,ns.sev13 as nsev13,ns.sev14 as nsev14,ns.sev15 as nsev15,ns.sev16 as nsev16,ns.sev17 as nsev17,ns.sev18 as nsev18,ns.sev19 as nsev19,r.hcode as hcode,", ""))
        _sqlBuilder.Append(" REP,r.TRAN_ID,HN,PID,PERSON_TYPE,SVCTYPE,DEMAND_CLAIM_OPD,TITLES,FNAME,LNAME,DATEADM,TIMEADM,REFERCODE,HCODE_TYPE,PROV1,HMAIN2_TYPE,PROV2,HMAIN2,HMAIN_REFER_IN,DMIS_AF,HMAIN3,DA,SUMS_SERVICEITEM,HC_ID,COST,SELF_COST,d.CHARGE_RULE,OPREF,SUMS_ITEM,MODI_COST,SUMS_CASE,LT16,GT16,CLAIM_NET,CLAIM_FROM,PS_AF,SUMS_OPHC_01,SUMS_OPHC_02,SUMS_OPHC_03,SUMS_OPHC_04,SUMS_OPHC_05,SUMS_OPHC_06,SUMS_OPHC_07,SUMS_OPHC_08,SUMS_CAREF,SUMS_OPINST,SUMS_DMISRC,SUMS_RCUHOSC,SUMS_RCUHOSR,SUMS_LLOP,SUMS_LP,SUMS_STROKE_DRUG,PAY_NET,PAY_BY,CODE_ID,DENY_HC,DENY_AE,DENY_INST,DENY_DMIS,r.FILENAME_SEND ")
        _sqlBuilder.Append(String.Format("FROM ((m_registerdata r inner join m_serviceitem s on (r.eclaim_no=s.eclaim_no and s.servicetype='0')) left join {0} d on (r.eclaim_no = d.eclaim_no)) left join m_serviceitem ns on (r.eclaim_no=ns.eclaim_no and ns.servicetype='1') Where r.filename_send='{1}' ", t, SqlValue(filename_send)))
        Lc_SQL = _sqlBuilder.ToString()
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then Lc_SQL = Lc_SQL.Replace("[", "").Replace("]", "")
        Dim dt = GetDataAdp(Lc_SQL, "subfund").Tables(0)
        formatSumfundReport(dt)
        fillDx_Proc(dt)
        Return dt
    End Function
    ''' <summary>
    ''' ORF and OP43 files go to the service-item variant. Other files merge their own rows with the
    ''' parent claims they were raised from, and the result is sorted by ipacc.
    ''' </summary>
    Public Function selectSummaryAppealUnionLog(ByVal filename_send As String) As DataTable
        Dim t As String = "m_sumfund"
        Dim pid As String = ""

        If filename_send.Contains("ORF") Or filename_send.Contains("OP43") Then
            Return selectSummaryAppealUnionLogOrf(filename_send)
        Else
            Lc_SQL = String.Format("select '' AS SUMS_CHARGE,(select CHARGE_SELF from m_serviceitem where servicetype='0' and eclaim_no = a.eclaim_no) as CHARGE_SELF,a.*,b.*,a.filename_send as filename_send from m_registerdata a left join {2} b on a.eclaim_no = b.eclaim_no where a.filename_send = '{1}' ", subfundfield, SqlValue(filename_send), t)
            Dim dt1 As DataTable = GetDataAdp(Lc_SQL, "subfund").Tables(0)

            ' Parent rows must match both the parent_eclaim_no and the pid of a row in this file.
            ' They must also have been sent already, which means a non-null filename_send.
            Lc_SQL = String.Format("select '' AS SUMS_CHARGE,(select CHARGE_SELF from m_serviceitem where servicetype='0' and eclaim_no = a.eclaim_no) as CHARGE_SELF,a.*,b.*,a.filename_send as filename_send from (m_registerdata a left join {2} b on (a.eclaim_no = b.eclaim_no)) inner join (select parent_eclaim_no,pid from m_registerdata where filename_send = '{1}') c on (a.eclaim_no=c.parent_eclaim_no and a.pid=c.pid) where a.filename_send is not null ", subfundfield, SqlValue(filename_send), t)
            Dim dt2 As DataTable = GetDataAdp(Lc_SQL, "subfund").Tables(0)
            dt1.Merge(dt2)
            formatSumfundReport(dt1)
            ' Sorting the DefaultView has no effect on dt1 itself. ToTable gives back a new table
            ' in ipacc order.
            dt1.DefaultView.Sort = "ipacc"
            Return dt1.DefaultView.ToTable
        End If
    End Function
    ''' <summary>
    ''' Both queries share one base that ends in "Where true", so each can add its own filter with a
    ''' leading " and". The first filter takes the file's rows and the second takes their parent
    ''' claims. The merged result is sorted by EPAC_ID.
    ''' </summary>
    Private Function selectSummaryAppealUnionLogOrf(ByVal filename_send As String) As DataTable

        _sqlBuilder = New Text.StringBuilder
        _sqlBuilder.Append("SELECT r.pdx as dx,'' as proc1,r.SUMS_SERVICEITEM as charge_cost,s.*,ns.sumsall_1 as self_cost,ns.sev01 as nsev01,ns.sev02 as nsev02,ns.sev03 as nsev03,ns.sev04 as nsev04,ns.sev05 as nsev05,ns.sev06 as nsev06,ns.sev07 as nsev07,ns.sev08 as nsev08,ns.sev09 as nsev09,ns.sev10 as nsev10,ns.sev11 as nsev11,ns.sev12 as nsev12,ns.sev13 as nsev13,ns.sev14 as nsev14,ns.sev15 as nsev15,ns.sev16 as nsev16,ns.sev17 as nsev17,ns.sev18 as nsev18,ns.sev19 as nsev19,r.hcode as hcode,")
        _sqlBuilder.Append(" REP,r.TRAN_ID,R.EPAC_ID,HN,PID,PERSON_TYPE,SVCTYPE,DEMAND_CLAIM_OPD,TITLES,FNAME,LNAME,DATEADM,TIMEADM,REFERCODE,HCODE_TYPE,PROV1,HMAIN2_TYPE,PROV2,HMAIN2,HMAIN_REFER_IN,DMIS_AF,HMAIN3,DA,SUMS_SERVICEITEM,HC_ID,COST,SELF_COST,d.CHARGE_RULE,OPREF,SUMS_ITEM,MODI_COST,SUMS_CASE,LT16,GT16,CLAIM_NET,CLAIM_FROM,PS_AF,SUMS_OPHC_01,SUMS_OPHC_02,SUMS_OPHC_03,SUMS_OPHC_04,SUMS_OPHC_05,SUMS_OPHC_06,SUMS_OPHC_07,SUMS_OPHC_08,SUMS_CAREF,SUMS_OPINST,SUMS_DMISRC,SUMS_RCUHOSC,SUMS_RCUHOSR,SUMS_LLOP,SUMS_LP,SUMS_STROKE_DRUG,PAY_NET,PAY_BY,CODE_ID,DENY_HC,DENY_AE,DENY_INST,DENY_DMIS,r.FILENAME_SEND ")
        _sqlBuilder.Append("FROM ((m_registerdata r inner join m_serviceitem s on (r.eclaim_no=s.eclaim_no and s.servicetype='0')) left join m_sumfund d on (r.eclaim_no = d.eclaim_no)) left join m_serviceitem ns on (r.eclaim_no=ns.eclaim_no and ns.servicetype='1') Where true ")
        Lc_SQL = _sqlBuilder.ToString() & String.Format(" and r.filename_send='{0}'", SqlValue(filename_send))
        Dim dt1 As DataTable = GetDataAdp(Lc_SQL, "subfund").Tables(0)

        Lc_SQL = _sqlBuilder.ToString() & String.Format(" and r.eclaim_no in (select parent_eclaim_no from m_registerdata where filename_send = '{0}') ", SqlValue(filename_send))
        Dim dt2 As DataTable = GetDataAdp(Lc_SQL, "subfund").Tables(0)
        dt1.Merge(dt2)

        formatSumfundReport(dt1)
        dt1.DefaultView.Sort = "EPAC_ID"
        Return dt1.DefaultView.ToTable
    End Function
    ''' <summary>
    ''' Each claim number is escaped and joined with ',' inside a single quoted IN list. For
    ''' example, {"A1","B'2"} gives in ('A1','B''2').
    ''' </summary>
    Public Function selectSumSubfund(ByVal eclaimNos As String()) As DataTable
        Lc_SQL = String.Format("select {0} from m_registerdata a left join m_sum_subfund b on a.tran_id = b.tran_id where a.eclaim_no in ('{1}')", subfundfield, String.Join("','", Array.ConvertAll(eclaimNos, AddressOf SqlValue)))
        Return GetDataAdp(Lc_SQL, "subfund").Tables(0)
    End Function
    ''' <summary>
    ''' Performs the same combination as the non-ORF branch of selectSummaryAppealUnionLog, but in
    ''' one UNION ALL query against m_sum_subfund with the database doing the ordering. Parents are
    ''' matched by eclaim_no only.
    ''' </summary>
    Public Function selectAppealUnionLog(ByVal filename_send As String) As DataTable
        Lc_SQL = String.Format("select * from (select {0} from m_registerdata a left join m_sum_subfund b on a.tran_id=b.tran_id where filename_send = '{1}' union all select {0} from m_registerdata a left join m_sum_subfund b on a.tran_id = b.tran_id where a.eclaim_no in (select parent_eclaim_no from m_registerdata where filename_send = '{1}')) as t order by ipacc ", subfundfield, SqlValue(filename_send))
        Return GetDataAdp(Lc_SQL, "subfund").Tables(0)
    End Function
    ''' <summary>
    ''' Lists status 4 files with their earliest send date and total act_amt. The aggregate columns
    ''' have no aliases, so their names depend on the provider and callers should read them by
    ''' position.
    ''' </summary>
    Public Function listInvoice() As DataTable
        Lc_SQL = String.Format("select filename,min(date_send),sum(act_amt) from m_registerdata a inner join m_sum_subfund b on a.tran_id = b.tran_id where a.status = '4' group by filename")
        Return GetDataAdp(Lc_SQL, "subfund").Tables(0)
    End Function
    ''' <summary>
    ''' Status 4 rows of one file, using the subfund column list.
    ''' </summary>
    Public Function selectInvoice(ByVal filename As String) As DataTable
        Lc_SQL = String.Format("select {0} from m_registerdata a left join m_sum_subfund b on a.tran_id=b.tran_id where filename = '{1}' and status='4' ", subfundfield, SqlValue(filename))
        Return GetDataAdp(Lc_SQL, "subfund").Tables(0)
    End Function
    ''' <summary>
    ''' Status 7 rows of one file, using the subfund column list.
    ''' </summary>
    Public Function selectAppealByFilename(ByVal filename As String) As DataTable

        Lc_SQL = String.Format("select {0} from m_registerdata a left join m_sum_subfund b on a.tran_id=b.tran_id where filename = '{1}' and status='7' ", subfundfield, SqlValue(filename))
        Return GetDataAdp(Lc_SQL, "subfund").Tables(0)

    End Function
    ''' <summary>
    ''' Returns "" when the claim is not found or the query fails, because reading Rows(0) of an
    ''' empty table throws and the exception is swallowed.
    ''' </summary>
    Public Function GetEPacId(ByVal eclaim_no As String) As String
        Dim EpacId As String = ""
        _sqlBuilder = New System.Text.StringBuilder
        Try
            _sqlBuilder.Append("SELECT epac_id from m_registerdata where eclaim_no = '" & SqlValue(eclaim_no) & "'")
            Lc_SQL = _sqlBuilder.ToString()
            Dim ds As DataSet = GetDataAdp(Lc_SQL, "Table1")
            EpacId = ds.Tables(0).Rows(0)("epac_id").ToString
        Catch ex As Exception
        End Try
        Return EpacId
    End Function
    ''' <summary>
    ''' Finds the highest claim number with status 6 or 7 that shares this claim's epac_id. When no
    ''' row qualifies, MAX gives a single NULL, and DBNull.ToString turns it into "".
    ''' </summary>
    Public Function GetLogEA(ByVal eclaim_no As String) As String
        Dim LogEA As String = ""
        _sqlBuilder = New System.Text.StringBuilder
        Try
            Dim dt As DataSet
            Dim EpacId As String

            EpacId = GetEPacId(eclaim_no)
            ' A fresh builder is needed because GetEPacId has just replaced the shared
            ' _sqlBuilder.
            _sqlBuilder = New System.Text.StringBuilder
            _sqlBuilder.Append(" select max(eclaim_no) as eclaim_no from m_registerdata where ")
            _sqlBuilder.Append(" epac_id = '" & SqlValue(EpacId) & "' ")
            _sqlBuilder.Append(" and status in ('6','7')")


            Lc_SQL = _sqlBuilder.ToString()
            dt = GetDataAdp(Lc_SQL, "Table1")
            LogEA = dt.Tables(0).Rows(0)("eclaim_no").ToString
        Catch ex As Exception
        End Try
        Return LogEA
    End Function
    ''' <summary>
    ''' Looks up the hospital's province in l_hospital. It returns "" when no row is found or any
    ''' error occurs.
    ''' </summary>
    Public Function GetProvinceID(ByVal HospID As String) As String
        _sqlBuilder = New System.Text.StringBuilder

        Dim ProvinceID As String = ""
        Try
            _sqlBuilder.Append(" select province_id from l_hospital where ")
            _sqlBuilder.Append(" hmain = '" & SqlValue(HospID) & "' ")

            Lc_SQL = _sqlBuilder.ToString()

            Dim dt As DataTable = GetDataAdp(Lc_SQL)

            ProvinceID = dt.Rows(0)("province_id").ToString

        Catch ex As Exception

        End Try
        Return ProvinceID
    End Function
    ''' <summary>
    ''' Gives back the hospital subtype from l_hospital, or "" when the row is missing or the query
    ''' fails.
    ''' </summary>
    Public Function GetHospSubtype(ByVal hos As String) As String
        Try
            Dim dt As DataTable = GetDataAdp(String.Format("select subtype from l_hospital where hmain='{0}'", SqlValue(hos)))
            Return dt.Rows(0)("subtype").ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' On non-MySQL databases, qualifies each lookup table name in the SQL with the lookup database
    ''' file, which sits in the same folder as the main database. For example, with G_DBPathName
    ''' dir\main.mdb, the text " l_x " becomes " [dir\&lt;DB_LookupName&gt;].l_x ".
    ''' </summary>
    Private Function MapDBpath(ByVal SqlStr As String) As String
        If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then Return SqlStr
        Dim fullpath As String = G_DBPathName
        ' Keeps the folder including its trailing backslash, so the lookup file name can be
        ' appended straight on.
        fullpath = fullpath.Substring(0, fullpath.LastIndexOf("\") + 1)
        ' The trailing space lets a table name at the very end of the statement still match the "
        ' name " pattern.
        SqlStr &= " "
        For Each t As String In lookuplist
            ' Only SqlStr is upper-cased, so entries in lookuplist match only when they are
            ' themselves upper-case. After the prefix is inserted, the name is preceded by "."
            ' instead of a space, so each occurrence is rewritten once and the loop ends.
            While SqlStr.ToUpper.Contains(" " & t & " ")
                SqlStr = SqlStr.Insert(SqlStr.ToUpper.IndexOf(" " & t & " ") + 1, "[" & fullpath & DB_LookupName & "].")
            End While
        Next
        Return SqlStr
    End Function
End Class
