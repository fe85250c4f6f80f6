' Reads eClaim records by claim number, record ID or other keys from an Access or MySQL database
' and returns them as DataSet or DataTable objects. Most methods build their SQL in the shared
' _sqlBuilder and Lc_SQL fields, pass caller values through SqlValue, and send the text to
' GetDataAdp. The two-argument form of GetDataAdp yields a DataSet and the one-argument form a
' DataTable. Branches on clsDataAccess.Lc_DataAcc.TypeDBValue pick the string concatenation syntax
' and the quoting of column names that start with a digit. A few methods run parameterized
' commands instead, and error handling differs from method to method.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Imports Microsoft.VisualBasic
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Partial Public Class ClsBusiness

    Public Function GetLab(ByVal strClaimNo As String) As System.Data.DataTable
        Dim Ds As System.Data.DataSet = Nothing
        ' A fresh builder per call keeps text from an earlier query out of this one, and the
        ' finished text stays in Lc_SQL after the call.
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("select a.lab_id,a.lab_name,b.lab_status,a.code,e.name, ")
            ' Access joins strings with & and MySQL needs concat, so both forms give code_name as
            ' code, space, name: code "A01" with name "Lab X" gives "A01 Lab X".
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                _sqlBuilder.Append("a.code & ' ' & e.name as code_name")
            ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                _sqlBuilder.Append("concat(a.code,' ',e.name) as code_name")
            End If

            ' The claim filter sits in the ON clause rather than a WHERE, so every l_laboratory
            ' row comes back even when the claim has no m_laboratory row, with lab_status null.
            ' Moving it to a WHERE would drop those labs from the list.
            _sqlBuilder.Append(" from (l_laboratory a left join m_laboratory b on (a.lab_id = b.lab_id and b.eclaim_no = '" & SqlValue(strClaimNo) & "'))")
            ' Only l_ppcom rows flagged 'Y' take part in the join, so a lab code without such a
            ' row gets a null e.name.
            _sqlBuilder.Append(" left join l_ppcom e on (a.code = e.code  and e.flag = 'Y') ")
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")

        Catch ex As Exception
            ' The error is logged and Nothing returned, so callers must check for Nothing before
            ' reading the table.
            clsFunction.Log(ex)
            Return Nothing
        End Try
        ' Only the first table of the filled DataSet is handed back.
        Return Ds.Tables(0)
    End Function

    Public Function GetIcu(ByVal strClaimNo As String) As System.Data.DataSet
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' Every m_intensive_care_units row for the claim is returned.
            _sqlBuilder.Append("SELECT *  FROM m_intensive_care_units ")
            _sqlBuilder.Append(" Where ECLAIM_NO ='" & SqlValue(strClaimNo) & "'")
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
            ' A failure is shown to the user in a message box with the full exception text. The
            ' method then returns Nothing, because Ds is only assigned once GetDataAdp succeeds.
            MsgBox(ex.ToString)
        End Try
        Return Ds
    End Function

    ' Get Instrument For Eclaim_no
    Public Function GetInstrument(ByVal strClaimNo As String) As System.Data.DataSet
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_instrument ")
            _sqlBuilder.Append(" Where ECLAIM_NO ='" & SqlValue(strClaimNo) & "'")
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
            ' Errors are logged, and Ds stays Nothing.
            clsFunction.Log(ex)
        End Try
        Return Ds
    End Function

    ' Get Version Database
    Public Function Getdatabaseversion() As System.Data.DataSet
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' There is no WHERE clause, so every row of L_DatabaseVersion is returned.
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM L_DatabaseVersion ")
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        ' The empty Catch swallows errors without logging, so a failed query shows up only as
        ' Nothing here.
        Return Ds
    End Function

    ' Get Medical Sulies For Eclaim_no
    Public Function GetMedSup(ByVal strClaimNo As String) As System.Data.DataSet
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT *  FROM m_medical_supplies ")
            _sqlBuilder.Append(" Where ECLAIM_NO ='" & SqlValue(strClaimNo) & "'")
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
            ' Like GetIcu, errors go to a message box and the method returns Nothing.
            MsgBox(ex.ToString)
        End Try
        Return Ds
    End Function

    Public Function GetServiceOther(ByVal strEclaimNo As String) As DataSet
        Dim ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM M_SERVICEOTHER s ")
            ' A Nothing claim number makes Trim throw inside the Try, and the empty Catch turns
            ' that into a Nothing result.
            _sqlBuilder.Append(" WHERE (s.ECLAIM_NO='" & SqlValue(strEclaimNo.Trim) & "')")
            Lc_SQL = _sqlBuilder.ToString
            ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception

        End Try
        Return ds
    End Function

    ' Get Drug For Eclaim_no
    Public Function GetDrug(ByVal strClaimNo As String) As System.Data.DataSet
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' The two left joins add the drug group name and the remark description. A missing
            ' lookup row leaves those columns null rather than dropping the drug.
            _sqlBuilder.Append("SELECT d.*,l.grpname,r.drug_remark_desc ")
            _sqlBuilder.Append(" FROM (m_drug d left join l_drug_group l on d.grpcode = l.grpcode)")
            _sqlBuilder.Append(" left join l_drugremark r on d.drug_remark_code = r.drug_remark_code")
            _sqlBuilder.Append(" Where ECLAIM_NO ='" & SqlValue(strClaimNo) & "'")
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
            ' DRUG_REMARK_CODE is rewritten in the loaded rows so callers see the code and its
            ' description together: code "R1" with description "After meals" becomes "R1 After
            ' meals". A null code gives "" through DBNull.ToString, so it is left as it is. The
            ' change lives only in the DataTable and is not written back here.
            For Each Row As DataRow In Ds.Tables(0).Rows
                If Row("DRUG_REMARK_CODE").ToString <> "" Then
                    Row("DRUG_REMARK_CODE") = String.Format("{0} {1}", Row("DRUG_REMARK_CODE").ToString, Row("DRUG_REMARK_DESC").ToString)
                End If
            Next
        Catch ex As Exception
        End Try
        ' A failed query leaves Ds as Nothing. A failure inside the loop still returns the DataSet
        ' with the rows it had already rewritten.
        Return Ds
    End Function

    Public Function GetSev13(ByVal eclaimNo As String) As DataTable
        Dim dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        ' The GetSev methods differ only in the table they read. Each uses the one-argument
        ' GetDataAdp, which returns the DataTable directly, and logs any error before returning
        ' Nothing.
        Try
            _sqlBuilder.Append("SELECT *  FROM m_sev13 ")
            ' AppendFormat puts the SqlValue result between the single quotes of the ECLAIM_NO
            ' comparison.
            _sqlBuilder.AppendFormat(" Where ECLAIM_NO ='{0}'", SqlValue(eclaimNo))
            Lc_SQL = _sqlBuilder.ToString
            dt = Me.GetDataAdp(Lc_SQL)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return dt
    End Function

    Public Function GetSev15(ByVal eclaimNo As String) As DataTable
        Dim dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' Same pattern as GetSev13, reading m_sev15.
            _sqlBuilder.Append("SELECT *  FROM m_sev15 ")
            _sqlBuilder.AppendFormat(" Where ECLAIM_NO ='{0}'", SqlValue(eclaimNo))
            Lc_SQL = _sqlBuilder.ToString
            dt = Me.GetDataAdp(Lc_SQL)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return dt
    End Function

    Public Function GetSev7(ByVal eclaimNo As String) As DataTable
        Dim dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' Same pattern as GetSev13, reading m_sev7.
            _sqlBuilder.Append("SELECT *  FROM m_sev7 ")
            _sqlBuilder.AppendFormat(" Where ECLAIM_NO ='{0}'", SqlValue(eclaimNo))
            Lc_SQL = _sqlBuilder.ToString
            dt = Me.GetDataAdp(Lc_SQL)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return dt
    End Function

    Public Function GetSev6(ByVal eclaimNo As String) As DataTable
        Dim dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' Same pattern as GetSev13, reading m_sev6.
            _sqlBuilder.Append("SELECT *  FROM m_sev6 ")
            _sqlBuilder.AppendFormat(" Where ECLAIM_NO ='{0}'", SqlValue(eclaimNo))
            Lc_SQL = _sqlBuilder.ToString
            dt = Me.GetDataAdp(Lc_SQL)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return dt
    End Function

    Public Function GetSev8(ByVal eclaimNo As String) As DataTable
        Dim dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' Same pattern as GetSev13, reading m_sev8.
            _sqlBuilder.Append("SELECT *  FROM m_sev8 ")
            _sqlBuilder.AppendFormat(" Where ECLAIM_NO ='{0}'", SqlValue(eclaimNo))
            Lc_SQL = _sqlBuilder.ToString
            dt = Me.GetDataAdp(Lc_SQL)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return dt
    End Function

    Public Function GetSev12(ByVal eclaimNo As String) As DataTable
        Dim dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' Same pattern as GetSev13, reading m_sev12.
            _sqlBuilder.Append("SELECT *  FROM m_sev12 ")
            _sqlBuilder.AppendFormat(" Where ECLAIM_NO ='{0}'", SqlValue(eclaimNo))
            Lc_SQL = _sqlBuilder.ToString
            dt = Me.GetDataAdp(Lc_SQL)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return dt
    End Function

    ' Get specialdiag for eclaim_no
    Public Function GetSpecialdiag(ByVal strClaimNo As String) As System.Data.DataSet
        Dim Ds As System.Data.DataSet = Nothing
        Try
            ' The text goes straight into Lc_SQL without _sqlBuilder. Errors are swallowed,
            ' leaving Nothing.
            Lc_SQL = String.Format("select * from m_specialdiag where eclaim_no = '{0}'", SqlValue(strClaimNo))
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    ' **** dataoffline
    Public Function GetSumFund(ByVal eclaim_no As String) As DataTable
        Dim dt As DataTable = Nothing
        Try
            Lc_SQL = String.Format("select * from m_sumfund where eclaim_no = '{0}'", SqlValue(eclaim_no))
            ' The DataSet table is named m_sumfund and its first table is returned. Tables(0) runs
            ' inside the Try, so any failure, including a missing DataSet, ends as Nothing without
            ' a log entry.
            dt = Me.GetDataAdp(Lc_SQL, "m_sumfund").Tables(0)
        Catch ex As Exception
        End Try
        Return dt
    End Function
    Public Function GetSumSubfund(ByVal tran_id As String) As DataTable
        Dim dt As DataTable = Nothing
        Try
            ' This query is keyed by tran_id rather than by claim number, and it handles errors
            ' the same way as GetSumFund.
            Lc_SQL = String.Format("select * from m_sum_subfund where tran_id = '{0}'", SqlValue(tran_id))
            dt = Me.GetDataAdp(Lc_SQL, "m_sum_subfund").Tables(0)
        Catch ex As Exception
        End Try
        Return dt
    End Function

    ' GetTable12 General
    Public Function FnTable12(ByVal strTableName As String, ByVal strID As String) As System.Data.DataTable
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            ' strTableName is concatenated as given, without SqlValue, so it must be a real table
            ' name that has an ID column. The wrappers FnTable12ServieceItem and FnTable12AER pass
            ' fixed names.
            _sqlBuilder.Append(" FROM " & strTableName)
            _sqlBuilder.Append(" Where ID ='" & SqlValue(strID) & "'")
            ' The Return sits inside the Try, so a failure skips it and reaches the logged Nothing
            ' below.
            Return Me.GetDataAdp(_sqlBuilder.ToString)
        Catch ex As Exception
            clsFunction.Log(ex)
            Return Nothing
        End Try
    End Function
    Public Function FnTable12RegisterData(ByVal strID As String) As System.Data.DataTable
        Dim Dt As System.Data.DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_12_registerdata ")
            ' The @id placeholder is filled by createParameter rather than pasted into the text,
            ' so strID is not passed through SqlValue.
            _sqlBuilder.Append(" Where ID =@id")
            Lc_SQL = _sqlBuilder.ToString
            Dim _cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            _cmd.CommandText = Lc_SQL
            _cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@id", strID))
            Dim result As New DataTable
            ' The Using block closes the reader once DataTable.Load has copied every row into
            ' result.
            Using reader As System.Data.Common.DbDataReader = _cmd.ExecuteReader()
                result.Load(reader)
            End Using
            Dt = result
        Catch ex As Exception
            ' After the error is logged, Dt is still Nothing.
            clsFunction.Log(ex)
        End Try
        Return Dt
    End Function
    Public Function FnTable12Diag(ByVal strID As String) As DataTable
        Dim _cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        ' This is the same parameterized read as FnTable12RegisterData but without a Try, so a
        ' failed query throws to the caller. Rows come back in ascending seq order.
        _cmd.CommandText = "select * from m_12_diagnosis where id=@id order by seq asc"
        _cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@id", strID))

        Dim da As System.Data.Common.DbDataReader = _cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(da)
        Return dt
    End Function
    Public Function FnTable12Proc(ByVal strID As String) As DataTable
        Dim _cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        ' This counterpart of FnTable12Diag reads procedures, ordered by seq in the same way, and
        ' also lets exceptions through to the caller.
        _cmd.CommandText = "select * from m_12_procedures where id=@id order by seq asc"
        _cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@id", strID))

        Dim da As System.Data.Common.DbDataReader = _cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(da)
        Return dt
    End Function
    Public Function FnTable12ServieceItem(ByVal strID As String) As System.Data.DataTable
        ' The fixed table name m_12_serviceitem goes to FnTable12.
        Return Me.FnTable12("m_12_serviceitem", strID)
    End Function
    Public Function FnTable12AER(ByVal strID As String) As System.Data.DataTable
        ' The fixed table name m_12_aer goes to FnTable12.
        Return Me.FnTable12("m_12_aer", strID)
    End Function
    Public Function FnTable12ADP(ByVal strID As String) As System.Data.DataTable
        ' Both database branches run the same two queries, and any other database type returns
        ' Nothing. Rows are split on the literal code 'XXXXXX': the first query takes rows with a
        ' null code or any other code, and the second takes only 'XXXXXX' rows, so each row lands
        ' in exactly one query.
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
            ' The grouping includes QTY and RATE, so sum(QTY) only folds rows that match in every
            ' listed column. Two identical rows with QTY 2 give one row with QTY 4, while rows
            ' that differ in QTY stay separate.
            Dim dt As DataTable = GetDataAdp("select ID,CODE,TYPE,sum(QTY) as QTY,rate ,CAGCODE,DOSE,CA_TYPE,SERIALNO,TOTCOPAY,USE_STATUS,TOTPAY,QTYDAY,TMLTCODE from m_12_adp" & _
                                             String.Format(" where id='{0}' and (code is null OR code <> 'XXXXXX') group by ID,TYPE,CODE,TMLTCODE,", SqlValue(strID)) & _
                                             "QTY,RATE,CAGCODE,DOSE,CA_TYPE,SERIALNO,TOTCOPAY,USE_STATUS,TOTPAY,QTYDAY ")

            ' The 'XXXXXX' rows are grouped without RATE, TOTPAY or TOTCOPAY, so those amounts are
            ' summed: two rows with equal type and qty and rates 10 and 20 give one row with RATE
            ' 30. CAGCODE, DOSE and the other detail columns are not selected here.
            Dim dt2 As DataTable = GetDataAdp(String.Format("select ID,CODE,TYPE,QTY,sum(rate) as RATE,sum(totpay) as totpay,sum(totcopay) as TOTCOPAY,USE_STATUS,TMLTCODE from m_12_adp where id='{0}' and code='XXXXXX' group by id,code,type,qty,use_status,TMLTCODE", SqlValue(strID)))
            ' Merge adds the second result's rows to dt. With MissingSchemaAction.Ignore, a dt2
            ' column absent from dt is dropped, and columns that dt2 lacks are null in the added
            ' rows.
            dt.Merge(dt2, True, MissingSchemaAction.Ignore)
            Return dt
        ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
            Dim dt As DataTable = GetDataAdp("select ID,CODE,TYPE,sum(QTY) as QTY,rate ,CAGCODE,DOSE,CA_TYPE,SERIALNO,TOTCOPAY,USE_STATUS,TOTPAY,QTYDAY,TMLTCODE from m_12_adp" & _
                                             String.Format(" where id='{0}' and (code is null OR code <> 'XXXXXX') group by ID,TYPE,CODE,TMLTCODE,", SqlValue(strID)) & _
                                             "QTY,RATE,CAGCODE,DOSE,CA_TYPE,SERIALNO,TOTCOPAY,USE_STATUS,TOTPAY,QTYDAY ")

            Dim dt2 As DataTable = GetDataAdp(String.Format("select ID,CODE,TYPE,QTY,sum(rate) as RATE,sum(totpay) as totpay,sum(totcopay) as TOTCOPAY,USE_STATUS,TMLTCODE from m_12_adp where id='{0}' and code='XXXXXX' group by id,code,type,qty,use_status,TMLTCODE", SqlValue(strID)))
            ' This does the same merge as the Access branch.
            dt.Merge(dt2, True, MissingSchemaAction.Ignore)
            Return dt
        End If
        ' Any database type other than Access or MySQL reaches this line.
        Return Nothing
    End Function

    ' GetTable12_LVD For id
    Public Function FnTable12LVD(ByVal strID As String) As System.Data.DataTable
        Dim Dt As System.Data.DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_12_lvd ")
            ' LVD rows come back in ascending SEQLVD order. Errors set Dt to Nothing without
            ' logging.
            _sqlBuilder.Append(" Where ID ='" & SqlValue(strID) & "' order by SEQLVD ASC")
            Lc_SQL = _sqlBuilder.ToString
            Dt = Me.GetDataAdp(Lc_SQL)
        Catch ex As Exception
            Dt = Nothing
        End Try
        Return Dt
    End Function

    ' Get Table12_DRU
    Public Function FnTable12DRU(ByVal strID As String) As System.Data.DataTable
        Dim Dt As System.Data.DataTable
        Try
            ' amount, totcopay and totpay are summed over rows that agree on every other selected
            ' column. Two rows of one drug with amounts 3 and 2 and equal price, remark and sig
            ' fields come back as one row with amount 5.
            Lc_SQL = String.Format("select id,did,didstd,didname,sum(amount) as amount,drugpric,drugremark,pa_no," & _
                                   "sum(totcopay) as totcopay,use_status,sum(totpay) as totpay,sigcode,sigtext" & _
                                   " from m_12_drug where id='{0}' group by id,did,didstd,didname,drugpric,drugremark,pa_no," & _
                                   "use_status,sigcode,sigtext ", SqlValue(strID))
            Dt = Me.GetDataAdp(Lc_SQL)
            Return Dt
        Catch ex As Exception
            ' The error is logged and Nothing returned.
            clsFunction.Log(ex)
            Return Nothing
        End Try
    End Function

    ' Get M_18_Service
    Public Function FnTable18Service(ByVal str18FID As String, ByVal strPID As String, ByVal strHN As String, ByVal strDateADM As String) As System.Data.DataSet
        Dim Check As Boolean = False
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                ' Access needs brackets around 18FPID because the name starts with a digit, while
                ' the MySQL text uses it bare.
                _sqlBuilder.Append("SELECT * FROM M_18_SERVICE LEFT JOIN M_18_PERSON ON M_18_SERVICE.[18FPID] = M_18_PERSON.[18FPID]")
                _sqlBuilder.Append(" Where M_18_SERVICE.[18FPID] = '" & SqlValue(str18FID) & "' ")
            ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                _sqlBuilder.Append("SELECT * FROM M_18_SERVICE LEFT JOIN M_18_PERSON ON M_18_SERVICE.18FPID = M_18_PERSON.18FPID")
                _sqlBuilder.Append(" Where M_18_SERVICE.18FPID = '" & SqlValue(str18FID) & "' ")
                ' The optional filters apply only in the MySQL branch, so the Access branch
                ' filters on 18FPID alone. A PID that is empty or equals the all-zero literal adds
                ' no PID condition, and an empty HN or admission date adds none either.
                If strPID <> "0000000000000" And strPID <> "" Then
                    _sqlBuilder.Append(" AND M_18_PERSON.PID = '" & SqlValue(strPID) & "' ")
                End If
                If strHN <> "" Then
                    _sqlBuilder.Append(" AND M_18_PERSON.HN = '" & SqlValue(strHN) & "' ")
                End If
                If strDateADM <> "" Then
                    _sqlBuilder.Append(" AND M_18_SERVICE.DATEADM = '" & SqlValue(strDateADM) & "' ")
                End If
            End If
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return Ds
    End Function

    ' Get M_18_Diag
    Public Function FnTable18Diag(ByVal str18FID As String, ByVal strSEQ As String, ByVal strDATEADM As String) As System.Data.DataSet
        Dim Check As Boolean = False
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                _sqlBuilder.Append("SELECT * ")
                _sqlBuilder.Append(" FROM m_18_diag ")
                ' SEQ and DATEADM are compared as quoted strings. The two branches differ only in
                ' the bracket quoting of 18FPID, and errors are swallowed, leaving Nothing.
                _sqlBuilder.Append(" Where [18FPID] = '" & SqlValue(str18FID) & "' and SEQ = '" & SqlValue(strSEQ) & "' ")
                _sqlBuilder.Append(" and DATEADM = '" & SqlValue(strDATEADM) & "'")
            ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                _sqlBuilder.Append("SELECT * ")
                _sqlBuilder.Append(" FROM m_18_diag ")
                _sqlBuilder.Append(" Where 18FPID = '" & SqlValue(str18FID) & "' and SEQ = '" & SqlValue(strSEQ) & "' ")
                _sqlBuilder.Append(" and DATEADM = '" & SqlValue(strDATEADM) & "'")
            End If

            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    ' Get M_18_Person
    Public Function FnTable18Person(ByVal str18FID As String, ByVal strPID As String, ByVal strHN As String, ByVal strDATEADM As String) As System.Data.DataSet
        Dim Check As Boolean = False
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            ' Any database type other than Access takes the bare 18FPID form in the Else branch.
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                _sqlBuilder.Append(" FROM m_18_service LEFT JOIN m_18_person ON m_18_service.[18FPID] = m_18_person.[18FPID]")
                _sqlBuilder.Append(" Where m_18_service.[18FPID] = '" & SqlValue(str18FID) & "' ")
            Else
                _sqlBuilder.Append(" FROM m_18_service LEFT JOIN m_18_person ON m_18_service.18FPID = m_18_person.18FPID")
                _sqlBuilder.Append(" Where m_18_service.18FPID = '" & SqlValue(str18FID) & "' ")
            End If
            ' Unlike FnTable18Service, the filters below apply to both databases, and only the
            ' all-zero literal skips the PID condition, so an empty strPID still adds one.
            If strPID <> "0000000000000" Then
                _sqlBuilder.Append(" AND m_18_person.PID = '" & SqlValue(strPID) & "' ")
            End If
            If strHN <> "" Then
                _sqlBuilder.Append(" AND m_18_person.HN = '" & SqlValue(strHN) & "' ")
            End If
            If strDATEADM <> "" Then
                _sqlBuilder.Append(" AND m_18_service.DATEADM = '" & SqlValue(strDATEADM) & "' ")
            End If
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    ' Get M_18_Proc
    Public Function FnTable18Proc(ByVal str18FID As String, ByVal strSEQ As String, ByVal strDATEADM As String) As System.Data.DataSet
        Dim Check As Boolean = False
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            ' This mirrors FnTable18Diag against m_18_proc, using the same three keys and the same
            ' quoting per database.
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                _sqlBuilder.Append("SELECT * ")
                _sqlBuilder.Append(" FROM m_18_proc ")
                _sqlBuilder.Append(" Where [18FPID] = '" & SqlValue(str18FID) & "' and SEQ = '" & SqlValue(strSEQ) & "' ")
                _sqlBuilder.Append(" and DATEADM = '" & SqlValue(strDATEADM) & "'")
            ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                _sqlBuilder.Append("SELECT * ")
                _sqlBuilder.Append(" FROM m_18_proc ")
                _sqlBuilder.Append(" Where 18FPID = '" & SqlValue(str18FID) & "' and SEQ = '" & SqlValue(strSEQ) & "' ")
                _sqlBuilder.Append(" and DATEADM = '" & SqlValue(strDATEADM) & "'")
            End If
            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    'Get Value for Validate Data
    Public Function FnTableValidateData(ByVal strTypeData As String) As System.Data.DataSet
        Dim Check As Boolean = False
        Dim Ds As System.Data.DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                ' name1 joins code_id and code_name with a space: "V01" and "Name" give "V01
                ' Name".
                _sqlBuilder.Append("SELECT code_id, code_id & ' ' & code_name as name1 ,code_name,REMARKDATA ")
                _sqlBuilder.Append(" FROM L_VALIDATEDATA ")
                ' strTypeData "1" selects TYPE_DATA 2 and 3, and "2" selects 1 and 3, so type 3
                ' appears in both lists. Any other value adds no WHERE clause and returns every
                ' row.
                If strTypeData = "1" Then
                    _sqlBuilder.Append(" Where TYPE_DATA in ('2','3') ")
                ElseIf strTypeData = "2" Then
                    _sqlBuilder.Append(" Where TYPE_DATA in ('1','3') ")
                End If
            ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                ' MySQL builds the same name1 with concat instead of &.
                _sqlBuilder.Append("SELECT code_id, concat(code_id , ' ' , code_name) as name1 ,code_name,REMARKDATA ")
                _sqlBuilder.Append(" FROM l_validatedata ")
                If strTypeData = "1" Then
                    _sqlBuilder.Append(" Where TYPE_DATA in ('2','3') ")
                ElseIf strTypeData = "2" Then
                    _sqlBuilder.Append(" Where TYPE_DATA in ('1','3') ")
                End If
            End If

            Lc_SQL = _sqlBuilder.ToString
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    Public Function FnDenyWarning(Optional ByVal code As String = "") As System.Data.DataTable
        ' Every l_hcae_dw row is returned. There is no Try, so failures reach the caller.
        Lc_SQL = String.Format("select * from l_hcae_dw ")
        Return Me.GetDataAdp(Lc_SQL, "l_hcae_dw").Tables(0)
    End Function

    Public Function FnEpac(ByVal ECLAIM_NO As String, ByVal SOURCE As String) As System.Data.DataSet
        Dim Ds As System.Data.DataSet = Nothing
        Try
            ' Selects the m_registerdata rows that point to the given claim through
            ' PARENT_ECLAIM_NO and carry the given SOURCE. Errors are swallowed, leaving Nothing.
            Lc_SQL = "SELECT * FROM m_registerdata where PARENT_ECLAIM_NO = '" & SqlValue(ECLAIM_NO) & "' and SOURCE = '" & SqlValue(SOURCE) & "'"
            Ds = Me.GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Ds
    End Function

    Public Function ListEAppealFile() As DataTable
        ' The three list methods share the filter source='A' and status='0' and have no Try. This
        ' one returns one row per distinct filename, and each value can be passed to
        ' ListEAppealByFile.
        Lc_SQL = "select distinct filename from m_registerdata where source='A' and status='0' "
        Return Me.GetDataAdp(Lc_SQL, "Table1").Tables(0)
    End Function

    Public Function ListEAppealByFile(ByVal filename As String) As DataTable
        ' Returns every matching row that came from one file.
        Lc_SQL = String.Format("select * from m_registerdata where source='A' and status='0' and filename='{0}'", SqlValue(filename))
        Return Me.GetDataAdp(Lc_SQL, "Table1").Tables(0)
    End Function
    Public Function ListEAppealExport(ByVal maininscl As String) As DataTable
        ' Rows with a null filename are left out, and the set is narrowed to a single maininscl
        ' value.
        Lc_SQL = String.Format("select * from m_registerdata where source='A' and status='0' and filename is not null and maininscl='{0}'", SqlValue(maininscl))
        Return Me.GetDataAdp(Lc_SQL, "Table1").Tables(0)
    End Function
End Class
