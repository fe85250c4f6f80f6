' Builds SELECT statements for reports against m_registerdata and related tables from optional
' filter arguments, and returns the rows as DataSets or a DataTable. Each query method resets the
' shared _sqlBuilder and starts with "Where true", so every filter can be appended as an AND term.
' String values pass through EscapeSqlText before being quoted, and the finished text is stored in
' Lc_SQL and handed to GetDataAdp. Most methods swallow exceptions and return Nothing, but
' SearchDataReportFund passes failures to the caller and reshapes its rows with
' formatSumfundReport before returning the first table.
Imports _eClaim.Framework.DataAccess

Partial Public Class ClsBusiness

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling each quote, so O'Neil
    ''' becomes O''Neil. Nothing is returned unchanged, and concatenating Nothing in VB yields an
    ''' empty string, so a null argument ends up as ''.
    ''' </summary>
    Private Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return value
        Dim text As String = value.Replace("'", "''")
        ' Under MySQL a backslash inside a string literal starts an escape sequence by default, so
        ' it is doubled as well; otherwise a value ending in \ would swallow the closing quote.
        ' This runs after the quote step, so a\'b becomes a\\''b.
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then text = text.Replace("\", "\\")
        Return text
    End Function

#Region "Report"

    ''' <summary>
    ''' ดึงข้อมูลจากตารางหลัก
    ''' </summary>
    Public Function ExTableRegisterData(ByVal strPersonType As String, Optional ByVal strSTATUS As String = "", Optional ByVal strDateAdm1 As String = "", Optional ByVal strDateAdm2 As String = "", Optional ByVal strDateDsc1 As String = "", Optional ByVal strDateDsc2 As String = "") As DataSet
        Dim READ_DATA As Boolean = False

        ' The result stays Nothing if anything in the Try throws, because the Catch is empty;
        ' callers must check for Nothing.
        ExTableRegisterData = Nothing
        _sqlBuilder = New Text.StringBuilder()
        Try
            _sqlBuilder.Append("SELECT *")
            _sqlBuilder.Append(" FROM m_registerdata ")
            ' The constant true condition lets every later filter be an "And ..." fragment, so any
            ' mix of empty arguments still gives valid SQL; with no filters, every row is
            ' returned.
            _sqlBuilder.Append(" Where true ")
            ' Code "1" selects PERSON_TYPE 1 rows with no svctype, "3" selects PERSON_TYPE 1 rows
            ' with svctype 9, and "2" selects PERSON_TYPE 2; any other code, including "", adds no
            ' condition.
            Select Case strPersonType
                Case "1"
                    _sqlBuilder.Append(" And PERSON_TYPE='1' and svctype is null ")
                Case "2"
                    _sqlBuilder.Append(" And PERSON_TYPE='2' ")
                Case "3"
                    _sqlBuilder.Append(" And PERSON_TYPE='1' and svctype = '9' ")
            End Select

            If strSTATUS <> "" Then _sqlBuilder.Append(" And STATUS='" & EscapeSqlText(strSTATUS) & "' ")

            ' The second admission date is read only when the first is set. Both dates give an
            ' inclusive BETWEEN range, the first date alone gives an exact match, and a second
            ' date without a first is ignored.
            If strDateAdm1 <> "" Then
                If strDateAdm2 <> "" Then
                    _sqlBuilder.Append(" And DATEADM between '" & EscapeSqlText(strDateAdm1) & "' and '" & EscapeSqlText(strDateAdm2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEADM = '" & EscapeSqlText(strDateAdm1) & "'")
                End If
            End If

            ' Discharge dates follow the same one-or-two-date rule as admission dates.
            If strDateDsc1 <> "" Then
                If strDateDsc2 <> "" Then
                    _sqlBuilder.Append(" And DATEDSC between '" & EscapeSqlText(strDateDsc1) & "' and '" & EscapeSqlText(strDateDsc2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEDSC = '" & EscapeSqlText(strDateDsc1) & "'")
                End If
            End If

            ' The finished statement stays in the shared Lc_SQL field after the call returns.
            Lc_SQL = _sqlBuilder.ToString

            ' The returned DataSet holds a table named M_REGISTERDATA.
            ExTableRegisterData = GetDataAdp(Lc_SQL, "M_REGISTERDATA")
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' ดึงข้อมูลจากตารางหลัก
    ''' </summary>
    Public Function ExTableForDRG(ByVal strPersonType As String, Optional ByVal strSTATUS As String = "", Optional ByVal strDateAdm1 As String = "", Optional ByVal strDateAdm2 As String = "", Optional ByVal strDateDsc1 As String = "", Optional ByVal strDateDsc2 As String = "") As DataSet
        ' Returns only the listed columns. The person type is compared literally, with "0" meaning
        ' no filter, so "3" here matches PERSON_TYPE '3' rather than the svctype rule in
        ' ExTableRegisterData.
        ExTableForDRG = Nothing
        _sqlBuilder = New Text.StringBuilder()
        Try
            _sqlBuilder.Append("SELECT ECLAIM_NO,HN,AN,PERSON_TYPE,FNAME,LNAME,PID,DATEADM,TIMEADM,DATEDSC,TIMEDSC,LOS,DOB,SEX,AGE,WEIGHT,DISCHT,PDX,DRG,RW,ADJRW,STATUS")
            _sqlBuilder.Append(" FROM m_registerdata ")
            _sqlBuilder.Append(" Where true ")
            If strPersonType <> "0" Then _sqlBuilder.Append(" And PERSON_TYPE='" & EscapeSqlText(strPersonType) & "'")

            If strSTATUS <> "" Then _sqlBuilder.Append(" And STATUS='" & EscapeSqlText(strSTATUS) & "' ")

            If strDateAdm1 <> "" Then
                If strDateAdm2 <> "" Then
                    _sqlBuilder.Append(" And DATEADM between '" & EscapeSqlText(strDateAdm1) & "' and '" & EscapeSqlText(strDateAdm2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEADM = '" & EscapeSqlText(strDateAdm1) & "'")
                End If
            End If

            If strDateDsc1 <> "" Then
                If strDateDsc2 <> "" Then
                    _sqlBuilder.Append(" And DATEDSC between '" & EscapeSqlText(strDateDsc1) & "' and '" & EscapeSqlText(strDateDsc2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEDSC = '" & EscapeSqlText(strDateDsc1) & "'")
                End If
            End If

            Lc_SQL = _sqlBuilder.ToString

            ExTableForDRG = GetDataAdp(Lc_SQL, "M_REGISTERDATA")
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' ดึงข้อมูลจากชื่อตาราง และส่ง Array ของ eclaimno
    ''' </summary>
    Public Function ExTable(ByVal strTableName As String, ByVal arrEclaim_No As String()) As DataSet
        ExTable = Nothing
        _sqlBuilder = New Text.StringBuilder()
        Try
            _sqlBuilder.Append("SELECT * ")
            ' strTableName is both the FROM target and the name of the returned DataTable.
            _sqlBuilder.Append(" FROM " & strTableName)
            ' Each number is escaped and joined as 'a','b','c' inside IN. An empty array gives IN
            ' (''). A Nothing array makes ConvertAll throw, and the empty Catch turns that into a
            ' Nothing result.
            _sqlBuilder.Append(" WHERE ECLAIM_NO IN ('" & String.Join("','", Array.ConvertAll(arrEclaim_No, New Converter(Of String, String)(AddressOf EscapeSqlText))) & "')")

            Lc_SQL = _sqlBuilder.ToString

            ExTable = GetDataAdp(Lc_SQL, strTableName)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' ดึงข้อมูลจากชื่อตารางเท่านั้น
    ''' </summary>
    Public Function ExTable(ByVal strTableName As String, ByVal strEclaim_N0 As String) As DataSet
        Dim READ_DATA As Boolean = False

        ExTable = Nothing
        _sqlBuilder = New Text.StringBuilder()
        Try
            _sqlBuilder.Append("SELECT * ")
            ' The FROM name is lower-cased, but GetDataAdp receives the name as passed, so the
            ' DataTable keeps the caller's casing.
            _sqlBuilder.Append(" FROM " & strTableName.ToLower)
            _sqlBuilder.Append(" WHERE ECLAIM_NO = '" & EscapeSqlText(strEclaim_N0) & "'")

            Lc_SQL = _sqlBuilder.ToString

            ExTable = GetDataAdp(Lc_SQL, strTableName)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    '''  มูลจากตาราง m_registerdata โดยแยกเป็นส่วนๆ
    ''' </summary>
    ''' <param name="strAE">และ E</param>
    ''' <param name="strRW">น้อยกวา ,มากกว่า และเท่ากับ</param>
    ''' <param name="strRW_Num">ตัวเลข</param>
    Public Function SearchDataReport_M_REGISTERDATA(ByVal strType As String, ByVal strPid As String, ByVal strAE As String, ByVal strRW As String _
                                                    , ByVal strRW_Num As Double, ByVal strStatus As String, ByVal strInscl As String, ByVal strDateAdm1 As String _
                                                    , ByVal strDateAdm2 As String, ByVal strDateDsc1 As String, ByVal strDateDsc2 As String _
                                                    , ByVal strNOTEDATE1 As String, ByVal strNOTEDATE2 As String, ByVal strREP As String) As DataSet
        ' Stays Nothing when the query fails, because the Catch is empty.
        Dim dtReportRegisterdata As DataSet = Nothing
        _sqlBuilder = New Text.StringBuilder()
        Try
            _sqlBuilder.Append("SELECT r.eclaim_no,hn,an,titles,fname,lname,pid,person_type,dateadm,datedsc,rep,demand_claim_ipd,demand_claim_opd" &
                               ",drg_lornetro,rw_lornetro,adjrw_lornetro,status,maininscl,SUMS_SERVICEITEM,notedate,s.SUMSALL_1,svctype ")
            ' The left join keeps registrations with no servicetype '1' item, and SUMSALL_1 is
            ' null for them. A claim with several such items appears once per item.
            _sqlBuilder.Append("FROM m_registerdata r left join m_serviceitem s on (r.eclaim_no = s.eclaim_no and s.servicetype = '1') Where true ")
            If strType <> "" Then
                Select Case strType
                    Case "1"
                        ' Type "1" here also accepts an empty SVCTYPE, not only a null one, which
                        ' is wider than the rule in ExTableRegisterData.
                        _sqlBuilder.Append(" and (PERSON_TYPE = '1' and (SVCTYPE IS NULL OR SVCTYPE = ''))")
                    Case "2"
                        _sqlBuilder.Append(" and (PERSON_TYPE = '2')")
                    Case "3"
                        _sqlBuilder.Append(" and (PERSON_TYPE = '1' AND SVCTYPE = '9')")
                End Select
            End If
            ' A blank or whitespace-only REP adds no filter, but a non-blank REP is matched
            ' untrimmed.
            If strREP.Trim <> "" Then _sqlBuilder.Append(" and REP = '" & EscapeSqlText(strREP) & "'")

            ' With "1", rows are kept when the IPD or OPD demand code contains A or E anywhere;
            ' any other value adds no filter.
            If strAE = "1" Then _sqlBuilder.Append(" AND (DEMAND_CLAIM_IPD LIKE '%A%' OR DEMAND_CLAIM_IPD LIKE '%E%' OR DEMAND_CLAIM_OPD LIKE '%A%' OR DEMAND_CLAIM_OPD LIKE '%E%') ")
            If strPid <> "" And strPid <> "0000000000000" Then _sqlBuilder.Append(" and pid = '" & EscapeSqlText(strPid) & "' ")
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                ' Only TypeDBValue 1 and 4 get an RW filter. A null RW_LORNETRO counts as 0, and
                ' an strRW other than Less, More or Equal adds nothing.
                If strRW = "Less" Then _sqlBuilder.Append(" AND IIf(IsNull([r.RW_LORNETRO]), 0, CDbl([r.RW_LORNETRO])) < " & strRW_Num)
                If strRW = "More" Then _sqlBuilder.Append(" AND IIf(IsNull([r.RW_LORNETRO]), 0, CDbl([r.RW_LORNETRO])) > " & strRW_Num)
                If strRW = "Equal" Then _sqlBuilder.Append(" AND IIf(IsNull([r.RW_LORNETRO]), 0, CDbl([r.RW_LORNETRO])) = " & strRW_Num)
            ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                ' Adding 0 turns the stored RW text into a number before the comparison. strRW_Num
                ' is appended through Double-to-String conversion, so 1.5 gives "< 1.5".
                If strRW = "Less" Then _sqlBuilder.Append(" AND If(IsNull(r.RW_LORNETRO), 0, r.RW_LORNETRO + 0) < " & strRW_Num)
                If strRW = "More" Then _sqlBuilder.Append(" AND If(IsNull(r.RW_LORNETRO), 0, r.RW_LORNETRO + 0) > " & strRW_Num)
                If strRW = "Equal" Then _sqlBuilder.Append(" AND If(IsNull(r.RW_LORNETRO), 0, r.RW_LORNETRO + 0) = " & strRW_Num)
            End If
            If strStatus <> "" Then _sqlBuilder.Append(" AND STATUS = '" & EscapeSqlText(strStatus) & "'")
            ' "1" keeps only MAININSCL UCS and "2" keeps every other value. Rows with a null
            ' MAININSCL fail the <> test and are dropped. Any other strInscl adds no filter.
            If strInscl = "1" Then
                _sqlBuilder.Append(" AND MAININSCL = 'UCS'")
            ElseIf strInscl = "2" Then
                _sqlBuilder.Append(" AND MAININSCL <> 'UCS'")
            End If
            ' strDateAdm1
            If strDateAdm1 <> "" Then
                If strDateAdm2 <> "" Then
                    _sqlBuilder.Append(" And DATEADM between '" & EscapeSqlText(strDateAdm1) & "' and '" & EscapeSqlText(strDateAdm2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEADM = '" & EscapeSqlText(strDateAdm1) & "'")
                End If
            End If

            ' strDateDsc1
            If strDateDsc1 <> "" Then
                If strDateDsc2 <> "" Then
                    _sqlBuilder.Append(" And DATEDSC between '" & EscapeSqlText(strDateDsc1) & "' and '" & EscapeSqlText(strDateDsc2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEDSC = '" & EscapeSqlText(strDateDsc1) & "'")
                End If
            End If

            ' strNOTEDATE1
            If strNOTEDATE1 <> "" Then
                If strNOTEDATE2 <> "" Then
                    _sqlBuilder.Append(" And NOTEDATE between '" & EscapeSqlText(strNOTEDATE1) & "' and '" & EscapeSqlText(strNOTEDATE2) & "'")
                Else
                    _sqlBuilder.Append(" And NOTEDATE = '" & EscapeSqlText(strNOTEDATE1) & "'")
                End If
            End If

            Lc_SQL = _sqlBuilder.ToString

            ' The result table is named Table1.
            dtReportRegisterdata = GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception

        End Try
        Return dtReportRegisterdata
    End Function

    ''' <summary>
    ''' ฟอแมตข้อมูลการส่ง สปส.
    ''' </summary>
    Public Sub formatSumfundReport(ByRef dt As DataTable)
        ' Rows are rewritten in place for display. dateadm, timeadm, titles, fname, lname,
        ' person_type and SVCTYPE are read without a Contains check, so dt must have them or the
        ' loop throws.
        For Each dr As DataRow In dt.Rows
            'แปลงวันที่รับ
            dr("dateadm") = String.Format("{0} {1}", Framework.Common.clsFunction.StrofDate(dr("dateadm").ToString), dr("timeadm").ToString.Insert(2, ":"))
            ' Discharge is reformatted only when the column exists and the value is non-empty, so
            ' rows without a discharge keep their blank. DataColumnCollection.Contains ignores
            ' case.
            If dt.Columns.Contains("DATEDSC") AndAlso Not String.IsNullOrEmpty(dr("datedsc").ToString) Then
                dr("datedsc") = String.Format("{0} {1}", Framework.Common.clsFunction.StrofDate(dr("datedsc").ToString), dr("timedsc").ToString.Insert(2, ":"))
            End If
            'แยกคำนำหน้าออก ชื่อ นามสกุล
            If dr("titles").ToString.Length > 2 Then dr("titles") = dr("titles").ToString.Remove(0, 2)
            dr("fname") = String.Format("{0} {1} {2}", dr("titles").ToString, dr("fname").ToString, dr("lname").ToString)
            'เช็ก ipd opd
            If (dr("person_type").ToString = "1") Then
                dr("person_type") = "OP"
            Else
                dr("person_type") = "IP"
            End If
            '15. ประเภทการไม่ส่ง สปส. (ie-iperdiem, oe-oherwise)
            If dt.Columns.Contains("DENY_IP") AndAlso dr("DENY_IP").ToString = "N" Then dr("DENY_IP") = "-"
            If dt.Columns.Contains("DENY_OP") AndAlso dr("DENY_OP").ToString = "N" Then dr("DENY_OP") = "-"
            If dt.Columns.Contains("DENY_PA") AndAlso dr("DENY_PA").ToString = "N" Then dr("DENY_PA") = "-"
            If dt.Columns.Contains("DENY_OT") AndAlso dr("DENY_OT").ToString = "N" Then dr("DENY_OT") = "-"
            If dt.Columns.Contains("DENY_HC") AndAlso dr("DENY_HC").ToString = "N" Then dr("DENY_HC") = "-"
            If dt.Columns.Contains("DENY_AE") AndAlso dr("DENY_AE").ToString = "N" Then dr("DENY_AE") = "-"
            If dt.Columns.Contains("DENY_INST") AndAlso dr("DENY_INST").ToString = "N" Then dr("DENY_INST") = "-"
            If dt.Columns.Contains("DENY_DMIS") AndAlso dr("DENY_DMIS").ToString = "N" Then dr("DENY_DMIS") = "-"

            ' Only SVCTYPE 9 rows whose OPD demand code starts with P have five cost columns set
            ' to "-". Those columns have no Contains check, so they must exist.
            If dr("SVCTYPE").ToString <> "9" Then
            Else
                If dr("demand_claim_opd").ToString.StartsWith("P") Then
                    dr("MODI_COST") = "-"
                    dr("OPREF") = "-"
                    dr("SUMS_CASE") = "-"
                    dr("GT16") = "-"
                    dr("LT16") = "-"
                End If
            End If
            ' SUMS_CHARGE, selected as '' by SearchDataReportFund, is filled here with CastDec of
            ' charge_cost plus CastDec of self_cost.
            If dt.Columns.Contains("SUMS_CHARGE") Then dr("SUMS_CHARGE") = Framework.Common.clsFunction.CastDec(dr("CHARGE_COST").ToString) + Framework.Common.clsFunction.CastDec(dr("SELF_COST").ToString)
            If dt.Columns.Contains("SUMS_HC") Then
                ' When SUMS_HC holds several values separated by |, only the first is kept, so
                ' 120|30 becomes CastDec("120").
                If dr("SUMS_HC").ToString.Contains("|") Then
                    dr("SUMS_HC") = Framework.Common.clsFunction.CastDec(dr("SUMS_HC").ToString.Split("|"c)(0))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' ดึงข้อมูลจากตาราง m_sumfund ตาม path สปสช.
    ''' </summary>
    Public Function SearchDataReportFund(ByVal strType As String, ByVal strPid As String, ByVal strAE As String, ByVal strRW As String _
                                         , ByVal strRW_Num As Double, ByVal strStatus As String, ByVal strInscl As String, ByVal strDateAdm1 As String _
                                         , ByVal strDateAdm2 As String, ByVal strDateDsc1 As String, ByVal strDateDsc2 As String _
                                         , ByVal strNOTEDATE1 As String, ByVal strNOTEDATE2 As String, ByVal strREP As String) As DataTable
        Dim ds As DataSet = Nothing
        _sqlBuilder = New Text.StringBuilder()
        Dim CHARGE_RULE As String = ""
        Try
            Dim TABLENAME As String = "m_sumfund"

            ' The CHARGE_RULE subquery is added only for type "3", so that column exists in the
            ' result only then.
            If strType = "3" Then
                CHARGE_RULE = ",(select CHARGE_RULE from m_serviceitem where servicetype='0' and eclaim_no = r.eclaim_no) as CHARGE_RULE"
            End If

            ' {0} receives the optional CHARGE_RULE subquery. The empty SUMS_CHARGE column is a
            ' placeholder that formatSumfundReport fills. r.* and s.* follow the computed columns,
            ' so both tables' columns come back.
            _sqlBuilder.Append(String.Format("SELECT '' AS SUMS_CHARGE, r.SUMS_SERVICEITEM as charge_cost{0}," &
                                       "(select sumsall_1 from m_serviceitem where servicetype='1' and eclaim_no = r.eclaim_no) as self_cost," &
                                       "(select CHARGE_SELF from m_serviceitem where servicetype='0' and eclaim_no = r.eclaim_no) as CHARGE_SELF," &
                                       "r.*,s.* ", CHARGE_RULE))
            ' The left join keeps registrations that have no m_sumfund row; their s columns are
            ' null.
            _sqlBuilder.Append(String.Format("FROM m_registerdata r left join {0} s on (r.eclaim_no = s.eclaim_no) Where true ", TABLENAME))
            If strType <> "" Then
                Select Case strType
                    Case "1"
                        _sqlBuilder.Append(" and (PERSON_TYPE = '1' and (SVCTYPE IS NULL OR SVCTYPE = ''))")
                    Case "2"
                        _sqlBuilder.Append(" and (PERSON_TYPE = '2')")
                    Case "3"
                        _sqlBuilder.Append(" and (PERSON_TYPE = '1' AND SVCTYPE = '9')")
                    ' Type "4", PERSON_TYPE 1 with SVCTYPE 0, exists only in this report.
                    Case "4"
                        _sqlBuilder.Append(" and (PERSON_TYPE = '1' and SVCTYPE = '0')")

                End Select
            End If
            If strREP.Trim <> "" Then _sqlBuilder.Append(" and REP = '" & EscapeSqlText(strREP) & "'")

            ' Here A or E must be the first letter of the demand code, unlike the contains match
            ' in SearchDataReport_M_REGISTERDATA. For type "3" with any other strAE, strAE becomes
            ' the OPD prefix, and an empty strAE gives LIKE '%', which keeps every non-null OPD
            ' code.
            If strAE = "1" Then
                _sqlBuilder.Append(" AND (DEMAND_CLAIM_IPD LIKE 'A%' OR DEMAND_CLAIM_IPD LIKE 'E%' OR DEMAND_CLAIM_OPD LIKE 'A%' OR DEMAND_CLAIM_OPD LIKE 'E%') ")
            ElseIf strType = "3" Then
                _sqlBuilder.Append(String.Format(" AND DEMAND_CLAIM_OPD LIKE '{0}%' ", EscapeSqlText(strAE)))
            End If
            If strPid <> "" And strPid <> "0000000000000" Then _sqlBuilder.Append(" and pid = '" & EscapeSqlText(strPid) & "' ")
            ' An empty strRW skips the RW filter.
            If strRW <> "" Then
                If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                    If strRW = "Less" Then _sqlBuilder.Append(" AND IIf(IsNull([r.RW_LORNETRO]), 0, CDbl([r.RW_LORNETRO])) < " & strRW_Num)
                    If strRW = "More" Then _sqlBuilder.Append(" AND IIf(IsNull([r.RW_LORNETRO]), 0, CDbl([r.RW_LORNETRO])) > " & strRW_Num)
                    If strRW = "Equal" Then _sqlBuilder.Append(" AND IIf(IsNull([r.RW_LORNETRO]), 0, CDbl([r.RW_LORNETRO])) = " & strRW_Num)
                ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                    ' There is no null-to-0 mapping here, so under MySQL rows with a null RW never
                    ' pass the comparison, while the Access branch counts them as 0.
                    If strRW = "Less" Then _sqlBuilder.Append(" AND convert(r.RW_LORNETRO,decimal(10,4)) < " & strRW_Num)
                    If strRW = "More" Then _sqlBuilder.Append(" AND convert(r.RW_LORNETRO,decimal(10,4)) > " & strRW_Num)
                    If strRW = "Equal" Then _sqlBuilder.Append(" AND convert(r.RW_LORNETRO,decimal(10,4)) = " & strRW_Num)

                End If
            End If

            If strStatus <> "" Then _sqlBuilder.Append(" AND STATUS = '" & EscapeSqlText(strStatus) & "'")
            ' MAININSCL is always filtered, with strInscl used as the value itself rather than a
            ' code, so an empty strInscl requires MAININSCL = ''.
            _sqlBuilder.Append(String.Format(" AND MAININSCL = '{0}' ", EscapeSqlText(strInscl)))

            ' strDateAdm1
            If strDateAdm1 <> "" Then
                If strDateAdm2 <> "" Then
                    _sqlBuilder.Append(" And DATEADM between '" & EscapeSqlText(strDateAdm1) & "' and '" & EscapeSqlText(strDateAdm2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEADM = '" & EscapeSqlText(strDateAdm1) & "'")
                End If
            End If

            ' strDateDsc1
            If strDateDsc1 <> "" Then
                If strDateDsc2 <> "" Then
                    _sqlBuilder.Append(" And DATEDSC between '" & EscapeSqlText(strDateDsc1) & "' and '" & EscapeSqlText(strDateDsc2) & "'")
                Else
                    _sqlBuilder.Append(" And DATEDSC = '" & EscapeSqlText(strDateDsc1) & "'")
                End If
            End If

            ' strNOTEDATE1
            If strNOTEDATE1 <> "" Then
                If strNOTEDATE2 <> "" Then
                    _sqlBuilder.Append(" And NOTEDATE between '" & EscapeSqlText(strNOTEDATE1) & "' and '" & EscapeSqlText(strNOTEDATE2) & "'")
                Else
                    _sqlBuilder.Append(" And NOTEDATE = '" & EscapeSqlText(strNOTEDATE1) & "'")
                End If
            End If

            Lc_SQL = _sqlBuilder.ToString
            ' formatSumfundReport edits the returned rows before the table goes back to the
            ' caller.
            ds = GetDataAdp(Lc_SQL, "Table1")
            formatSumfundReport(ds.Tables(0))
        Catch ex As Exception
            ' Failures reach the caller here instead of becoming a Nothing result.
            Throw ex
        End Try
        ' Only the first table of the DataSet is returned.
        Return ds.Tables(0)
    End Function
#End Region

End Class
