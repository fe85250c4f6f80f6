' Builds MySQL query text for claim reports on the partial ClsBusiness class, runs it through
' GetDataAdp and then reworks the returned DataTable in memory. The fund report adds optional
' filters to a fixed join, escapes each value with SqlText and keeps the text in the shared Lc_SQL
' field before filling diagnosis and procedure columns through fillDx_Proc. The denied-instrument
' report turns a comma-separated id list into a quoted IN list with SqlInList. It then names each
' item from a lookup table that is loaded once.
Imports eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common.clsFunction
Imports System.Text
Imports eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity


Partial Public Class ClsBusiness
#Region "Validate regis"
    ''' <summary>
    ''' Explicit values fix the integer stored for each result: 0, 1 and 2.
    ''' </summary>
    Enum ValidateResult
        Pass = 0
        NotPass = 1
        NotCheck = 2
    End Enum
#End Region
#Region "crear follow up  23-12-2558"
#Region "Report "

    Public Function SearchDataReportFundOrf(ByVal strType As String, ByVal strPid As String, _
    ByVal strAE As String, ByVal strRW As String, ByVal strRW_Num As Double, ByVal strStatus As String, _
    ByVal strInscl As String, ByVal strDateAdm1 As String, ByVal strDateAdm2 As String, ByVal strDateDsc1 As String, _
    ByVal strDateDsc2 As String, ByVal strNOTEDATE1 As String, ByVal strNOTEDATE2 As String, ByVal strREP As String) As DataTable


        Dim MyReader As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Dim strWhere As String = ""
        Try
            Dim t_sum As String = "m_sumfund"

            If strType = "3" Then
                strWhere = ""
            End If
            ' dx starts as the register's pdx and proc1 as an empty string; fillDx_Proc replaces
            ' both after the query runs.
            _sqlBuilder.Append("SELECT r.pdx as dx,'' as proc1,r.SUMS_SERVICEITEM ,ns.sumsall_1 as self_cost,")

            _sqlBuilder.Append("ns.sev01 as nsev01,ns.sev02 as nsev02,ns.sev03 as nsev03,ns.sev04 as nsev04,ns.sev05 as nsev05,ns.sev06 as nsev06,ns.sev07 as nsev07,ns.sev08 as nsev08,ns.sev09 as nsev09,ns.sev10 as nsev10,ns.sev11 as nsev11,ns.sev12 as nsev12,ns.sev13 as nsev13,ns.sev14 as nsev14,ns.sev15 as nsev15,ns.sev16 as nsev16,ns.sev17 as nsev17,ns.sev18 as nsev18,ns.sev19 as nsev19,")
            _sqlBuilder.Append("r.hcode as hcode, r.rep,r.tran_id,r.hn,r.pid,r.person_type,r.titles,r.fname,r.lname,r.dateadm,r.timeadm,r.refercode,r.prov1,r.hcode,r.prov2,r.hmain2,r.hmain_refer_in,r.svctype,r.demand_claim_opd,r.code_id,")
            _sqlBuilder.Append("s.*,d.* ")
            ' Service items with servicetype '0' are required (inner join), while the fund row and
            ' the servicetype '1' items (alias ns) may be absent and then come back as NULLs.
            _sqlBuilder.Append("FROM ((m_registerdata r inner join m_serviceitem s on (r.eclaim_no=s.eclaim_no and s.servicetype='0')) left join m_sumfund d on (r.eclaim_no = d.eclaim_no)) left join m_serviceitem ns on (r.eclaim_no=ns.eclaim_no and ns.servicetype='1') ")
            ' "Where true" lets every later filter begin with AND, whichever of them are actually
            ' appended.
            _sqlBuilder.Append("Where true ")

            ' An empty type, or any value other than "1" to "3", adds no person-type filter.
            Select Case strType
                Case ""

                Case "1" 'ผู้ป่วยนอก
                    _sqlBuilder.Append(" and (PERSON_TYPE = '1' and SVCTYPE IS NULL)")

                Case "2" 'ผู้ป่วยใน
                    _sqlBuilder.Append(" and (PERSON_TYPE = '2')")

                Case "3" 'ผู้ป่วยบริการการแพทย์
                    _sqlBuilder.Append(" and (PERSON_TYPE = '1' AND SVCTYPE = '9')")
            End Select


            If (strREP.Trim <> "") Then
                _sqlBuilder.Append(" and REP = '" & SqlText(strREP) & "'")
            End If


            ' strAE "1" matches claims starting with A or E. Otherwise, only type "3" uses strAE
            ' as a prefix: "B" gives LIKE 'B%'. An empty strAE then gives LIKE '%', which matches
            ' every non-NULL value.
            If strAE = "1" Then
                _sqlBuilder.Append(" AND (DEMAND_CLAIM_OPD LIKE 'A%' OR DEMAND_CLAIM_OPD LIKE 'E%') ")
            ElseIf strType = "3" Then
                _sqlBuilder.Append(String.Format(" AND DEMAND_CLAIM_OPD LIKE '{0}%' ", SqlText(strAE)))
            End If

            ' A PID of thirteen zeros is treated like an empty PID, so no PID filter is added.
            If strPid <> "" And strPid <> "0000000000000" Then
                _sqlBuilder.Append(" and pid = '" & SqlText(strPid) & "' ")
            End If

            If strStatus <> "" Then
                _sqlBuilder.Append(" AND STATUS = '" & SqlText(strStatus) & "'")
            End If

            ' Unlike the other filters, the insurance filter is always added. An empty or Nothing
            ' strInscl yields MAININSCL = ''.
            _sqlBuilder.Append(String.Format(" AND MAININSCL = '{0}' ", SqlText(strInscl)))


            ' With both dates, BETWEEN includes both ends. With only the first date, the match is
            ' exact. A second date without a first is ignored. The same rule holds for DATEDSC and
            ' NOTEDATE.
            If strDateAdm1 <> "" Then
                If strDateAdm2 <> "" Then
                    _sqlBuilder.Append(" And DATEADM between '" & SqlText(strDateAdm1) & "' and '" & SqlText(strDateAdm2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEADM = '" & SqlText(strDateAdm1) & "'")
                End If
            End If
            If strDateDsc1 <> "" Then
                If strDateDsc2 <> "" Then
                    _sqlBuilder.Append(" And DATEDSC between '" & SqlText(strDateDsc1) & "' and '" & SqlText(strDateDsc2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEDSC = '" & SqlText(strDateDsc1) & "'")
                End If
            End If

            If strNOTEDATE1 <> "" Then
                If strNOTEDATE2 <> "" Then
                    _sqlBuilder.Append(" And NOTEDATE between '" & SqlText(strNOTEDATE1) & "' and '" & SqlText(strNOTEDATE2) & "'")
                Else
                    _sqlBuilder.Append(" And NOTEDATE = '" & SqlText(strNOTEDATE1) & "'")
                End If
            End If

            Lc_SQL = _sqlBuilder.ToString

            MyReader = GetDataAdp(Lc_SQL, "Table1")

            ' formatSumfundReport runs before fillDx_Proc and works on the same table that is
            ' returned.
            formatSumfundReport(MyReader.Tables(0))
            fillDx_Proc(MyReader.Tables(0))

        Catch ex As Exception
            Throw ex
        End Try
        Return MyReader.Tables(0)


    End Function
    ''' <summary>
    ''' Puts every diagnosis code of each claim into dx and every procedure code into proc1,
    ''' comma-separated in seq order. A claim with no diagnosis rows keeps its dx.
    ''' </summary>
    Sub fillDx_Proc(ByRef dt As DataTable)
        For Each dr As DataRow In dt.Rows
            ' Each row makes two further lookups, one for diagnoses and one for procedures.
            Dim diag As DataTable = GetDiagnosis(dr("eclaim_no").ToString)
            If diag IsNot Nothing AndAlso diag.Rows.Count > 0 Then
                dr("dx") = String.Join(",", diag.Rows.Cast(Of DataRow).Select(Function(r) r("sdx1").ToString))
            End If
            Dim proc As DataTable = GetProcedures(dr("eclaim_no").ToString)
            ' An empty procedure table still overwrites proc1, with "". Only Nothing leaves the
            ' column unchanged.
            If proc IsNot Nothing Then
                dr("proc1") = String.Join(",", proc.Rows.Cast(Of DataRow).Select(Function(r) r("proc1").ToString))
            End If
        Next
    End Sub
#End Region
#End Region
#Region "Item for report by item"

    Public Function SearchReportDenyInst(ByVal tran_id As String) As DataTable
        Dim dt As DataTable
        ' tran_id may hold several ids, e.g. "A1, 'B2'" becomes IN ('A1','B2'); only rows whose
        ' subfund type is INST are returned.
        Dim strsql As String = String.Format("select a.tran_id,a.hn,a.an,a.dateadm,a.timeadm,a.pid,a.titles,a.fname,a.lname,b.item_code,'' as item_name,b.item_req_qty,b.totl_amt,b.item_pay_qty,b.act_amt,b.deny from (m_registerdata a inner join m_sum_subfund b on a.tran_id = b.tran_id) where b.fund_type='INST' and a.tran_id in ({0}) order by a.tran_id", SqlInList(tran_id))
        dt = GetDataAdp(strsql, "denyinst").Tables(0)
        ' The whole instrument table is read once and searched in memory for each row, instead of
        ' joining it in SQL.
        Dim dti1 As DataTable = SelectAll("l_instrumentitem").Tables(0)
        For Each rw As DataRow In dt.Rows
            Dim r() As DataRow = dti1.Select(String.Format("code = '{0}'", rw("item_code").ToString))
            ' Only the first matching code is used; an unmatched code keeps item_name as "".
            If r.Length > 0 Then
                rw("item_name") = r(0)("name").ToString
            End If
        Next
        Return dt
    End Function

#End Region

#Region "Helper"
    ''' <summary>
    ''' Reads the first four characters as the year and characters five and six as a number. Values
    ''' below 10 subtract 543, otherwise 542, e.g. "256309" gives 2020 and "256310" gives 2021. The
    ''' integer result is returned as a string.
    ''' </summary>
    Private Function GetGYear(val As String) As String
        Try
            If CastInt(val.Substring(4, 2)) < 10 Then
                Return (CastInt(val.Substring(0, 4)) - 543)
            Else
                Return (CastInt(val.Substring(0, 4)) - 542)
            End If
        Catch ex As Exception
            ' Any failure, such as Nothing or a string shorter than six characters, gives "0"
            ' rather than an exception.
            Return "0"
        End Try

    End Function
    ''' <summary>
    ''' Both strings are always compared. The result is True only for person type "1" with service
    ''' type "9", the same pair that report type "3" filters on.
    ''' </summary>
    Private Function CaseOPRefer(personType As String, svcType As String) As Boolean
        If personType = "1" And svcType = "9" Then
            Return True
        End If
        Return False
    End Function
    Private Function SqlText(value As String) As String
        ' Nothing is passed through unchanged, so String.Format callers get an empty value between
        ' the quotes.
        If value Is Nothing Then
            Return value
        End If
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function
    Private Function SqlInList(values As String) As String
        Dim items As New System.Collections.Generic.List(Of String)
        ' A Nothing or empty input still yields one item, giving ''. Each item loses surrounding
        ' spaces and then any single or double quotes before it is escaped and quoted again.
        For Each item As String In If(values, "").Split(","c)
            items.Add("'" & SqlText(item.Trim().Trim("'"c, """"c)) & "'")
        Next
        Return String.Join(",", items)
    End Function

#End Region


End Class
