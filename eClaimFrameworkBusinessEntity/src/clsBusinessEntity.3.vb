' Inserts one registration record into the m_registerdata table through a parameterized INSERT
' built from a RegisterData object. InstTables_M_REGISTERDATA builds the column list and a
' matching placeholder list in a string builder. It then takes a command from the shared
' clsDataAccess.Lc_DataAcc object and binds each RegisterData property to the placeholder of the
' same name before executing. The Boolean result only reports whether any row was affected, and
' database errors go back to the caller. The Imports line brings clsDataAccess and eClaimDBType
' into scope.
Imports _eClaim.Framework.DataAccess

Partial Public Class clsBusinessEntity
    ''' <summary>
    ''' บันทึก m_registerdata
    ''' </summary>
    Public Function InstTables_M_REGISTERDATA(ByVal reg As RegisterData) As Boolean
        ' Starts as False and changes only when the statement executes, so the caller sees True
        ' only after a row has been written.
        Dim Lb_InstTables_M_REGISTERDATA As Boolean = False
        ' Wraps the whole build-and-execute sequence so that any failure from the data access
        ' layer or the database reaches the single catch below.
        Try
            ' Replaces the builder on each call so that text appended by an earlier statement is
            ' not carried into this INSERT.
            _sqlBuilder = New System.Text.StringBuilder
            ' VB's Or evaluates both sides, and Or True makes the whole condition True for every
            ' TypeDBValue, so this branch runs for every database type while TypeDBValue is still
            ' read.
            If (clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Or True) Then
                ' Any column added here needs two matching edits: a placeholder at the same
                ' position in the VALUES list and a Parameters.Add call below, or the statement
                ' and its bindings fall out of step.
                _sqlBuilder.Append("INSERT INTO m_registerdata (ECLAIM_NO,HCODE,HN,AN,")
                _sqlBuilder.Append("DATEADM, TIMEADM,DATEDSC,TIMEDSC,PERSON_TYPE,")
                _sqlBuilder.Append("PID,IDTYPE,TITLES,FNAME,LNAME,DOB,SEX,WEIGHT,AGE,AGE_MM,")
                _sqlBuilder.Append("MARRY_STATUS,NATIONS,OCCUPA,HMAIN,INSCL,MAININSCL,")
                _sqlBuilder.Append("PROHMAIN,PROZONE,DEMAND_CLAIM_OPD,DEMAND_CLAIM_IPD,")
                _sqlBuilder.Append("CLAIMCODE,PROJCODE,REFER_STATUS,HMAIN_REFER_IN,REFER_IN_CAUSE,")
                _sqlBuilder.Append("HMAIN_REFER_OUT,REFER_OUT_CAUSE,REFERCODE,DISCHS,DISCHT,")
                _sqlBuilder.Append("LOS,SVCTYPE,UUC,AETYPE,AEDATE,AETIME,STATUS,PARENT_ECLAIM_NO,DATETIMEADJ,")
                _sqlBuilder.Append("PDX,PDX_NAME,PDX_DRDX,SUMS_HC,SUMS_PPCOM,SUMS_SERVICEITEM,")
                _sqlBuilder.Append("SOURCE,EPAC_ID,EXPORTDATE,ATTACHFILES,APPEAL_TYPE,DOCNO,DEPARTMENT_CODE,DEPARTMENT_NAME,OWNRIGHTPID,OWNNAME,RELATE_INSCL,OPDSEQ,CONTRACT_TYPE,AESTATUS,ALERT_DATE,ALERT_TIME,NOTEDATE)")
                ' The VALUES list matches the column list one to one by position, so ECLAIM_NO
                ' takes @ECLAIM_NO and NOTEDATE takes @NOTEDATE; if the two lists differ in
                ' length, the database rejects the statement.
                _sqlBuilder.Append(" VALUES (")
                ' Each placeholder uses the column name with an @ prefix, which keeps the names
                ' given to createParameter below easy to match.
                _sqlBuilder.Append("@ECLAIM_NO,@HCODE,@HN,@AN,")
                _sqlBuilder.Append("@DATEADM,@TIMEADM,@DATEDSC,@TIMEDSC,@PERSON_TYPE,")
                _sqlBuilder.Append("@PID,@IDTYPE,@TITLES,@FNAME,@LNAME,@DOB,@SEX,@WEIGHT,@AGE,@AGE_MM,")
                _sqlBuilder.Append("@MARRY_STATUS,@NATIONS,@OCCUPA,@HMAIN,@INSCL,@MAININSCL,")
                _sqlBuilder.Append("@PROHMAIN,@PROZONE,@DEMAND_CLAIM_OPD,@DEMAND_CLAIM_IPD,")
                _sqlBuilder.Append("@CLAIMCODE,@PROJCODE,@REFER_STATUS,@HMAIN_REFER_IN,@REFER_IN_CAUSE,")
                _sqlBuilder.Append("@HMAIN_REFER_OUT,@REFER_OUT_CAUSE,@REFERCODE,@DISCHS,@DISCHT,")
                _sqlBuilder.Append("@LOS,@SVCTYPE,@UUC,@AETYPE,@AEDATE,@AETIME,@STATUS,@PARENT_ECLAIM_NO,@DATETIMEADJ,")
                _sqlBuilder.Append("@PDX,@PDX_NAME,@PDX_DRDX,@SUMS_HC,@SUMS_PPCOM,@SUMS_SERVICEITEM,")
                _sqlBuilder.Append("@SOURCE,@EPAC_ID,@EXPORTDATE,@ATTACHFILES,@APPEAL_TYPE,@DOCNO,@DEPARTMENT_CODE,@DEPARTMENT_NAME,@OWNRIGHTPID,@OWNNAME,@RELATE_INSCL,@OPDSEQ,@CONTRACT_TYPE,@AESTATUS,@ALERT_DATE,@ALERT_TIME,@NOTEDATE)")

                ' Typed as the provider-neutral DbCommand, so this method does not depend on which
                ' database class getCommand returns.
                Dim cmdword As System.Data.Common.DbCommand
                ' The command comes from the shared Lc_DataAcc instance, so whatever connection or
                ' transaction that object holds applies to this insert; nothing in this method
                ' opens or closes it.
                cmdword = clsDataAccess.Lc_DataAcc.getCommand()
                ' The SQL text is set before any parameter is added, and the builder content is
                ' final at this point.
                cmdword.CommandText = _sqlBuilder.ToString
                ' Values pass straight from reg to createParameter with no conversion or
                ' defaulting here, so type handling and empty values depend on RegisterData and
                ' createParameter.
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ECLAIM_NO", reg.ECLAIM_NO))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HCODE", reg.HCODE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HN", reg.HN))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AN", reg.AN))
                ' Admission date and time go as separate values, as do discharge date and time
                ' just below, matching the separate DATEADM, TIMEADM, DATEDSC and TIMEDSC columns.
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEADM", reg.DATEADM))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEADM", reg.TIMEADM))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEDSC", reg.DATEDSC))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEDSC", reg.TIMEDSC))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PERSON_TYPE", reg.PERSON_TYPE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PID", reg.PID))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@IDTYPE", reg.IDTYPE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TITLES", reg.TITLES))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@FNAME", reg.FNAME))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LNAME", reg.LNAME))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOB", reg.DOB))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SEX", reg.SEX))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@WEIGHT", reg.WEIGHT))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AGE", reg.AGE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AGE_MM", reg.AGE_MM))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MARRY_STATUS", reg.MARRY_STATUS))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NATIONS", reg.NATIONS))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OCCUPA", reg.OCCUPA))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN", reg.HMAIN))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@INSCL", reg.INSCL))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MAININSCL", reg.MAININSCL))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROHMAIN", reg.PROHMAIN))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROZONE", reg.PROZONE))
                ' The outpatient and inpatient claim demand values are bound separately, each to
                ' its own column.
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEMAND_CLAIM_OPD", reg.DEMAND_CLAIM_OPD))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEMAND_CLAIM_IPD", reg.DEMAND_CLAIM_IPD))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CLAIMCODE", reg.CLAIMCODE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROJCODE", reg.PROJCODE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_STATUS", reg.REFER_STATUS))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_IN", reg.HMAIN_REFER_IN))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_IN_CAUSE", reg.REFER_IN_CAUSE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_OUT", reg.HMAIN_REFER_OUT))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_OUT_CAUSE", reg.REFER_OUT_CAUSE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFERCODE", reg.REFERCODE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHS", reg.DISCHS))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHT", reg.DISCHT))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LOS", reg.LOS))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SVCTYPE", reg.SVCTYPE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@UUC", reg.UUC))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AETYPE", reg.AETYPE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AEDATE", reg.AEDATE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AETIME", reg.AETIME))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@STATUS", reg.STATUS))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PARENT_ECLAIM_NO", reg.PARENT_ECLAIM_NO))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATETIMEADJ", reg.DATETIMEADJ))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX", reg.PDX))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX_NAME", reg.PDX_NAME))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX_DRDX", reg.PDX_DRDX))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_HC", reg.SUMS_HC))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_PPCOM", reg.SUMS_PPCOM))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_SERVICEITEM", reg.SUMS_SERVICEITEM))
                ' Parameters are added in the same order as the placeholders, which matters for
                ' providers that bind by position rather than by name.
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SOURCE", reg.SOURCE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@EPAC_ID", reg.EPAC_ID))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@EXPORTDATE", reg.EXPORTDATE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ATTACHFILES", reg.ATTACHFILES))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@APPEAL_TYPE", reg.APPEAL_TYPE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOCNO", reg.DOCNO))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEPARTMENT_CODE", reg.DEPARTMENT_CODE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEPARTMENT_NAME", reg.DEPARTMENT_NAME))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNRIGHTPID", reg.OWNRIGHTPID))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNNAME", reg.OWNNAME))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@RELATE_INSCL", reg.RELATE_INSCL))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OPDSEQ", reg.OPDSEQ))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CONTRACT_TYPE", reg.CONTRACT_TYPE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AESTATUS", reg.AESTATUS))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ALERT_DATE", reg.ALERT_DATE))
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ALERT_TIME", reg.ALERT_TIME))
                ' The last parameter matches the last placeholder before the closing parenthesis;
                ' a new column added at the end of the lists needs its Parameters.Add call after
                ' this line.
                cmdword.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NOTEDATE", reg.NOTEDATE))
                ' ExecuteNonQuery returns the affected row count as an Integer, and the assignment
                ' converts it to Boolean: one inserted row gives 1 and so True, while a count of 0
                ' gives False.
                Lb_InstTables_M_REGISTERDATA = cmdword.ExecuteNonQuery
            End If
        Catch ex As Exception
            ' Rethrows the caught exception, so a failed insert reaches the caller as an exception
            ' and does not return False.
            Throw ex
        End Try
        ' Returns the row-count result, or the initial False when the guarded block did not assign
        ' it.
        Return Lb_InstTables_M_REGISTERDATA
    End Function

End Class
