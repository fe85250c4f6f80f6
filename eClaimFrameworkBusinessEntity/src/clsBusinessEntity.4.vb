Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports System.Text

Imports System.IO.File

Partial Public Class clsBusinessEntity

    ''' <summary>
    ''' Overwrites every listed column of the m_registerdata row whose ECLAIM_NO equals
    ''' reg.ECLAIM_NO. Values go in as command parameters, not as inline text. It returns True only
    ''' when at least one row was updated. Any exception is swallowed and leaves the result False.
    ''' </summary>
    Public Function UpdateTables_M_REGISTERDATA(ByVal reg As RegisterData) As Boolean
        Dim ret As Boolean = False

        Try

            ' _sqlBuilder is a class field shared by every method in the class, so each method
            ' replaces it with a new builder before appending.
            _sqlBuilder = New StringBuilder

            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Or True Then
                _sqlBuilder.Append("UPDATE  m_registerdata SET ")
                ' Each @name in this SET list needs a matching Add call below. The CONTRACT_TYPE
                ' column takes the parameter named @CONTRACT, not @CONTRACT_TYPE.
                _sqlBuilder.Append(" HCODE=@HCODE,HN=@HN,AN=@AN,DATEADM=@DATEADM,TIMEADM=@TIMEADM,DATEDSC=@DATEDSC,TIMEDSC=@TIMEDSC,PID=@PID,IDTYPE=@IDTYPE,TITLES=@TITLES,FNAME=@FNAME,LNAME=@LNAME,DOB=@DOB,SEX=@SEX,WEIGHT=@WEIGHT,AGE=@AGE,AGE_MM=@AGE_MM,MARRY_STATUS=@MARRY_STATUS,NATIONS=@NATIONS,OCCUPA=@OCCUPA,HMAIN=@HMAIN,INSCL=@INSCL,MAININSCL=@MAININSCL,PROHMAIN=@PROHMAIN,PROZONE=@PROZONE,DEMAND_CLAIM_OPD=@DEMAND_CLAIM_OPD,DEMAND_CLAIM_IPD=@DEMAND_CLAIM_IPD,CLAIMCODE=@CLAIMCODE,PROJCODE=@PROJCODE,REFER_STATUS=@REFER_STATUS,HMAIN_REFER_IN=@HMAIN_REFER_IN,REFER_IN_CAUSE=@REFER_IN_CAUSE,HMAIN_REFER_OUT=@HMAIN_REFER_OUT,REFER_OUT_CAUSE=@REFER_OUT_CAUSE,REFERCODE=@REFERCODE,DISCHS=@DISCHS,DISCHT=@DISCHT,LOS=@LOS,SVCTYPE=@SVCTYPE,UUC=@UUC,AETYPE=@AETYPE,AEDATE=@AEDATE,AETIME=@AETIME,STATUS=@STATUS,DATETIMEADJ=@DATETIMEADJ,PDX=@PDX,PDX_NAME=@PDX_NAME,PDX_DRDX=@PDX_DRDX,SUMS_HC=@SUMS_HC,SUMS_PPCOM=@SUMS_PPCOM,SUMS_SERVICEITEM=@SUMS_SERVICEITEM,ATTACHFILES=@ATTACHFILES,APPEAL_TYPE=@APPEAL_TYPE,DOCNO=@DOCNO,DEPARTMENT_CODE=@DEPARTMENT_CODE,DEPARTMENT_NAME=@DEPARTMENT_NAME,OWNRIGHTPID=@OWNRIGHTPID,OWNNAME=@OWNNAME,RELATE_INSCL=@RELATE_INSCL,CONTRACT_TYPE=@CONTRACT,AESTATUS=@AESTATUS,ALERT_DATE=@ALERT_DATE,ALERT_TIME=@ALERT_TIME ")

                ' The filter on ECLAIM_NO limits the update to one claim. Its parameter is added
                ' last, after all the SET values.
                _sqlBuilder.Append(" WHERE ECLAIM_NO=@ECLAIM_NO")

                ' The command and its parameters both come from clsDataAccess.Lc_DataAcc, through
                ' getCommand and createParameter.
                Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
                cmd.CommandText = _sqlBuilder.ToString

                ' Keep these Add calls in the same order as the placeholders in the statement, so
                ' that a provider binding parameters by position still gets the right value.
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HCODE", reg.HCODE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HN", reg.HN))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AN", reg.AN))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEADM", reg.DATEADM))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEADM", reg.TIMEADM))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEDSC", reg.DATEDSC))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEDSC", reg.TIMEDSC))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PID", reg.PID))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@IDTYPE", reg.IDTYPE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TITLES", reg.TITLES))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@FNAME", reg.FNAME))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LNAME", reg.LNAME))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOB", reg.DOB))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SEX", reg.SEX))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@WEIGHT", reg.WEIGHT))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AGE", reg.AGE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AGE_MM", reg.AGE_MM))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MARRY_STATUS", reg.MARRY_STATUS))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NATIONS", reg.NATIONS))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OCCUPA", reg.OCCUPA))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN", reg.HMAIN))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@INSCL", reg.INSCL))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MAININSCL", reg.MAININSCL))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROHMAIN", reg.PROHMAIN))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROZONE", reg.PROZONE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEMAND_CLAIM_OPD", reg.DEMAND_CLAIM_OPD))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEMAND_CLAIM_IPD", reg.DEMAND_CLAIM_IPD))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CLAIMCODE", reg.CLAIMCODE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROJCODE", reg.PROJCODE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_STATUS", reg.REFER_STATUS))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_IN", reg.HMAIN_REFER_IN))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_IN_CAUSE", reg.REFER_IN_CAUSE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_OUT", reg.HMAIN_REFER_OUT))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_OUT_CAUSE", reg.REFER_OUT_CAUSE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFERCODE", reg.REFERCODE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHS", reg.DISCHS))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHT", reg.DISCHT))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LOS", reg.LOS))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SVCTYPE", reg.SVCTYPE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@UUC", reg.UUC))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AETYPE", reg.AETYPE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AEDATE", reg.AEDATE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AETIME", reg.AETIME))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@STATUS", reg.STATUS))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATETIMEADJ", reg.DATETIMEADJ))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX", reg.PDX))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX_NAME", reg.PDX_NAME))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX_DRDX", reg.PDX_DRDX))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_HC", reg.SUMS_HC))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_PPCOM", reg.SUMS_PPCOM))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_SERVICEITEM", reg.SUMS_SERVICEITEM))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ATTACHFILES", reg.ATTACHFILES))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@APPEAL_TYPE", reg.APPEAL_TYPE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOCNO", reg.DOCNO))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEPARTMENT_CODE", reg.DEPARTMENT_CODE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEPARTMENT_NAME", reg.DEPARTMENT_NAME))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNRIGHTPID", reg.OWNRIGHTPID))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNNAME", reg.OWNNAME))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@RELATE_INSCL", reg.RELATE_INSCL))
                ' The parameter name must stay @CONTRACT to match the placeholder in the SET
                ' clause, even though the value comes from reg.CONTRACT_TYPE.
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CONTRACT", reg.CONTRACT_TYPE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AESTATUS", reg.AESTATUS))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ALERT_DATE", reg.ALERT_DATE))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ALERT_TIME", reg.ALERT_TIME))

                ' The key goes last because @ECLAIM_NO is the last placeholder in the statement.
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ECLAIM_NO", reg.ECLAIM_NO))

                ' ExecuteNonQuery returns the number of rows changed. For example, if no row has
                ' that claim number, the count is 0 and the method returns False.
                ret = (cmd.ExecuteNonQuery <> 0)

            End If

        Catch ex As Exception

        End Try

        ' ret starts as False, so an exception anywhere in the Try also gives False.
        Return ret

    End Function

    ''' <summary>
    ''' This overload takes a typed diagnosis row and leaves building the command to
    ''' CreateInsertDiagCommand. Unlike the string overload, it logs the exception before returning
    ''' False.
    ''' </summary>
    Public Function InstTables_M_DIAGNOSIS(ByVal dr As EclaimDS.M_DIAGNOSISRow) As Boolean
        Try
            Dim cmd As IDbCommand
            cmd = CreateInsertDiagCommand(dr)
            ' The affected-row count is not checked. True means only that no exception was thrown.
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' strDIAG_SEQ is an Integer despite its prefix, and it is written into the SQL without quotes.
    ''' </summary>
    Public Function InstTables_M_DIAGNOSIS(ByVal strECLAIM_NO As String, ByVal strHCODE As String, _
                                    ByVal strCLASS As String, ByVal strSUBCLASS As String, _
                                    ByVal strDIAG_SEQ As Integer, _
                                    ByVal strSDX1 As String, ByVal strSDX1_NAME As String, _
                                    ByVal strDRDX As String, ByVal strDATEIN As String, ByVal strTIMEIN As String) As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder

            ' The values appended below must follow this column order exactly.
            _sqlBuilder.Append("INSERT INTO m_diagnosis (ECLAIM_NO,")
            _sqlBuilder.Append("HCODE,CLASS,SUBCLASS,SEQ,SDX1,SDX1_NAME,DRDX,DATEIN,TIMEIN)")

            ' An empty claim number is stored as SQL null, not as an empty string.
            If strECLAIM_NO = "" Then
                _sqlBuilder.Append(" VALUES (null,")
            Else
                _sqlBuilder.Append(" VALUES ('" & strECLAIM_NO & "',")
            End If

            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strCLASS))
            _sqlBuilder.Append(AppendSql(strSUBCLASS))
            ' The sequence number is written as digits followed by a comma. For example, 3 becomes
            ' "3,".
            _sqlBuilder.Append(strDIAG_SEQ & ",")
            ' Codes are upper-cased before they are stored. For example, "j189" is written as
            ' 'J189'.
            _sqlBuilder.Append(AppendSql(strSDX1.ToUpper))
            ' A name that contains an apostrophe is wrapped in double quotes instead of single
            ' ones. The apostrophe itself is left as it is.
            If strSDX1_NAME.Contains("'") Then
                _sqlBuilder.Append("""" & strSDX1_NAME & """,")
            Else
                ' A name that is empty or holds only spaces is stored as null.
                If strSDX1_NAME.Trim() = "" Then
                    _sqlBuilder.Append("null,")
                Else
                    _sqlBuilder.Append("'" & strSDX1_NAME & "',")
                End If
            End If
            _sqlBuilder.Append(AppendSql(strDRDX))

            ' A blank or whitespace-only date or time is stored as null. Any other value is quoted
            ' exactly as given.
            If strDATEIN.Trim <> "" Then
                _sqlBuilder.Append("'" & strDATEIN & "',")
            Else
                _sqlBuilder.Append(" null,")
            End If
            If strTIMEIN.Trim <> "" Then
                _sqlBuilder.Append("'" & strTIMEIN & "')")
            Else
                _sqlBuilder.Append(" null)")
            End If
            ' Lc_SQL is a class field, so it keeps the text of this statement after the call
            ' returns.
            Lc_SQL = _sqlBuilder.ToString

            ' The result comes from CommExecuteTrans. If an exception is raised before this call,
            ' blnchk stays False.
            blnchk = CommExecuteTrans(_sqlBuilder.ToString())

        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    ''' <summary>
    ''' Deletes every diagnosis row for the claim number, with no other condition. It returns False
    ''' on any exception.
    ''' </summary>
    Public Function DelTables_M_DIAGNOSIS(ByVal strECLAIM_NO As String) As Boolean
        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_diagnosis ")
            _sqlBuilder.Append("WHERE ECLAIM_NO =" & "'" & strECLAIM_NO & "'")
            Lc_SQL = _sqlBuilder.ToString
            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    Public Function InstTables_M_PROCEDURES(ByVal dr As EclaimDS.M_PROCEDURESRow) As Boolean
        Try
            Dim cmd As IDbCommand
            ' The typed-row overload builds its command through CreateInsertProcCommand, logs any
            ' exception, and returns False in that case.
            cmd = CreateInsertProcCommand(dr)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
        ' True is returned whenever ExecuteNonQuery did not throw, whatever row count it reported.
        Return True
    End Function

    ''' <summary>
    ''' Like the diagnosis insert, an empty claim number becomes null, and an apostrophe in the name
    ''' switches the quoting to double quotes.
    ''' </summary>
    Public Function InstTables_M_PROCEDURES(ByVal strECLAIM_NO As String, ByVal strHCODE As String,
                                    ByVal strCLASS As String, ByVal strSUBCLASS As String,
                                    ByVal strPROC_SEQ As Integer,
                                    ByVal strPROC1 As String, ByVal strPROC1_NAMES As String,
                                    ByVal strDRPROC As String, ByVal strDATEIN As String, ByVal strTIMEIN As String) As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder

            _sqlBuilder.Append("INSERT INTO m_procedures(ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,PROC1,PROC1_NAMES,")
            _sqlBuilder.Append("DRPROC,DATEIN,TIMEIN)")

            If strECLAIM_NO = "" Then
                _sqlBuilder.Append(" VALUES (null,")
            Else
                _sqlBuilder.Append(" VALUES ('" & strECLAIM_NO & "',")
            End If

            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strCLASS))
            _sqlBuilder.Append(AppendSql(strSUBCLASS))

            ' strPROC_SEQ is an Integer and is written unquoted, followed by a comma.
            _sqlBuilder.Append(strPROC_SEQ & ",")
            _sqlBuilder.Append(AppendSql(strPROC1))

            If strPROC1_NAMES.Contains("'") Then
                _sqlBuilder.Append("""" & strPROC1_NAMES & """,")
            Else
                If strPROC1_NAMES.Trim() = "" Then
                    _sqlBuilder.Append("null,")
                Else
                    _sqlBuilder.Append("'" & strPROC1_NAMES & "',")
                End If
            End If

            _sqlBuilder.Append(AppendSql(strDRPROC))

            ' Unlike the diagnosis insert, DATEIN has no blank check here. It goes straight
            ' through AppendSql.
            _sqlBuilder.Append(AppendSql(strDATEIN))
            ' This test has no Trim, so a TIMEIN made only of spaces is stored as quoted spaces,
            ' not null.
            If strTIMEIN <> "" Then
                _sqlBuilder.Append("'" & strTIMEIN & "')")
            Else
                _sqlBuilder.Append(" null)")
            End If
            Lc_SQL = _sqlBuilder.ToString

            blnchk = CommExecuteTrans(_sqlBuilder.ToString())

        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    Public Function DelTables_M_PROCEDURES(ByVal strECLAIM_NO As String) As Boolean
        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_procedures ")
            _sqlBuilder.Append("WHERE ECLAIM_NO =" & "'" & strECLAIM_NO & "'")
            Lc_SQL = _sqlBuilder.ToString
            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    ''' <summary>
    ''' The claim number is always quoted, so an empty one is stored as an empty string, not null.
    ''' </summary>
    Public Function InstTables_M_HC(ByVal strECLAIM_NO As String, ByVal strHCODE As String, _
                            ByVal strHC_ID As String, ByVal strUNIT As String, ByVal strCOST As String) As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder

            _sqlBuilder.Append("INSERT INTO m_hc(ECLAIM_NO,HCODE,HC_ID,UNIT,COST)")

            _sqlBuilder.Append(" VALUES ('" & strECLAIM_NO & "',")

            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strHC_ID))
            _sqlBuilder.Append(AppendSql(strUNIT))
            ' COST is quoted even when it is blank. This literal also closes the VALUES list.
            _sqlBuilder.Append("'" & strCOST & "')")
            Lc_SQL = _sqlBuilder.ToString

            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    Public Function DelTables_M_HC(ByVal strECLAIM_NO As String) As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_hc ")
            _sqlBuilder.Append("WHERE ECLAIM_NO =" & "'" & strECLAIM_NO & "'")
            Lc_SQL = _sqlBuilder.ToString
            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    ''' <summary>
    ''' The typed-row overload uses CreateInsertHcCaCommand, logs any exception, and returns False
    ''' in that case.
    ''' </summary>
    Public Function InstTables_M_HC_CABREAST(ByVal dr As EclaimDS.M_HC_CABREASTRow) As Boolean
        Try
            Dim cmd As System.Data.Common.DbCommand
            cmd = CreateInsertHcCaCommand(dr)
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Omitted arguments fall back to their defaults. payrate becomes "0", ca_type becomes "C", and
    ''' every other optional argument becomes an empty string.
    ''' </summary>
    Public Function InstTables_M_HC_CABREAST(ByVal strECLAIM_NO As String, ByVal strHCODE As String,
                                     ByVal strCA_BREAST_NAME As String, ByVal strUnit As String, ByVal strRate As String,
                                     ByVal strCOST As String, Optional ByVal capcode As String = "", Optional ByVal cagcode As String = "",
                                     Optional ByVal capname As String = "", Optional ByVal cagname As String = "", Optional ByVal cafname As String = "",
                                     Optional ByVal unitname As String = "", Optional ByVal payrate As String = "0",
                                     Optional ByVal Dose As String = "",
                                     Optional ByVal ca_type As String = "C",
                                     Optional ByVal strength As String = "", Optional ByVal strength_unit As String = "",
                                     Optional ByVal totdose As String = "", Optional ByVal totdose_unit As String = "") As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder

            ' There are 19 columns. The values below follow this column order, not the order of
            ' the method's parameters.
            _sqlBuilder.Append("INSERT INTO m_hc_cabreast(ECLAIM_NO,HCODE,CA_BREAST_NAME,UNIT_CABREAST,UNITNAME,RATE_CABREAST,COST,PAYRATE,CAPCODE,CAGCODE,CAPNAME,CAGNAME,CAFNAME,Dose,CA_TYPE,STRENGTH,STRENGTH_UNIT,TOTDOSE,TOTDOSE_UNIT)")

            _sqlBuilder.Append(" VALUES ('" & strECLAIM_NO & "',")

            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strCA_BREAST_NAME))
            _sqlBuilder.Append(AppendSql(strUnit))
            ' unitname is an optional parameter near the end of the signature, but it fills the
            ' UNITNAME column right after UNIT_CABREAST.
            _sqlBuilder.Append(AppendSql(unitname))
            _sqlBuilder.Append(AppendSql(strRate))
            _sqlBuilder.Append(AppendSql(strCOST))

            ' PAYRATE comes right after COST, before the code and name columns.
            _sqlBuilder.Append(AppendSql(payrate))
            _sqlBuilder.Append(AppendSql(capcode))
            _sqlBuilder.Append(AppendSql(cagcode))
            _sqlBuilder.Append(AppendSql(capname))
            _sqlBuilder.Append(AppendSql(cagname))
            _sqlBuilder.Append(AppendSql(cafname))
            _sqlBuilder.Append(AppendSql(Dose))

            _sqlBuilder.Append(AppendSql(ca_type))
            _sqlBuilder.Append(AppendSql(strength))
            _sqlBuilder.Append(AppendSql(strength_unit))
            _sqlBuilder.Append(AppendSql(totdose))
            ' The last value goes through AppendLastSql, which closes the VALUES list instead of
            ' adding a separator.
            _sqlBuilder.Append(AppendLastSql(totdose_unit))


            Lc_SQL = _sqlBuilder.ToString

            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    Public Function DelTables_M_HC_CABREAST(ByVal strECLAIM_NO As String) As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_hc_cabreast ")
            _sqlBuilder.Append("WHERE ECLAIM_NO =" & "'" & strECLAIM_NO & "'")
            Lc_SQL = _sqlBuilder.ToString
            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    ''' <summary>
    ''' The declared return type is Object, but the value returned is the Boolean from
    ''' CommExecuteTrans, or False. Unlike the other inserts, it does not set Lc_SQL.
    ''' </summary>
    Public Function InstTables_M_HC_LL(ByVal strECLAIM_NO As String, ByVal strHCODE As String,
                                ByVal strType As String, ByVal protocolcode As String,
                                ByVal cycle As String, ByVal price As String) As Object
        Dim blnchk As Object = False
        Try
            _sqlBuilder = New StringBuilder
            ' There is no column list, so the six values must follow the table's own column order.
            _sqlBuilder.Append("insert into M_HC_LL values(")
            _sqlBuilder.Append(AppendSql(strECLAIM_NO))
            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strType))
            _sqlBuilder.Append(AppendSql(protocolcode))
            _sqlBuilder.Append(AppendSql(cycle))
            ' Commas are removed from the price before it is stored. For example, "1,250.50"
            ' becomes '1250.50'.
            _sqlBuilder.Append(AppendLastSql(price.Replace(",", "")))
            blnchk = CommExecuteTrans(_sqlBuilder.ToString)
        Catch ex As Exception

        End Try
        Return blnchk
    End Function


    ''' <summary>
    ''' Removes every m_hc_ll row for the claim number. It returns an Object holding a Boolean, and
    ''' it leaves Lc_SQL unchanged.
    ''' </summary>
    Public Function DelTables_M_HC_LL(ByVal eclaimno As String) As Object
        Dim blnchk As Object = False
        Try

            _sqlBuilder = New StringBuilder
            _sqlBuilder.Remove(0, _sqlBuilder.Length)
            _sqlBuilder.Append("DELETE FROM m_hc_ll ")
            _sqlBuilder.Append("WHERE ECLAIM_NO =" & "'" & eclaimno & "'")
            blnchk = CommExecuteTrans(_sqlBuilder.ToString)

        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    ''' <summary>
    ''' Inserts one row with four values. The claim number and cost are quoted inline, and HCODE and
    ''' the name go through AppendSql.
    ''' </summary>
    Public Function InstTables_M_HC_OPHEART(ByVal strECLAIM_NO As String, ByVal strHCODE As String, _
                                    ByVal strOPHEART_NAME As String, ByVal strCOST As String) As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder

            _sqlBuilder.Append("INSERT INTO m_hc_opheart(ECLAIM_NO,HCODE,OPHEART_NAME,COST)")

            _sqlBuilder.Append(" VALUES ('" & strECLAIM_NO & "',")

            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strOPHEART_NAME))

            ' A blank or whitespace-only cost is stored as null. Otherwise it is quoted, and this
            ' literal also closes the VALUES list.
            If strCOST.Trim = "" Then
                _sqlBuilder.Append("null)")
            Else
                _sqlBuilder.Append("'" & strCOST & "')")
            End If

            Lc_SQL = _sqlBuilder.ToString

            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function

    ''' <summary>
    ''' Removes every m_hc_opheart row for the claim number. It returns the result of
    ''' CommExecuteTrans, or False on any exception.
    ''' </summary>
    Public Function DelTables_M_HC_OPHEART(ByVal strECLAIM_NO As String) As Boolean

        Dim blnchk As Boolean = False
        Try

            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_hc_opheart ")
            _sqlBuilder.Append("WHERE ECLAIM_NO =" & "'" & strECLAIM_NO & "'")
            Lc_SQL = _sqlBuilder.ToString
            blnchk = CommExecuteTrans(_sqlBuilder.ToString())
        Catch ex As Exception

        End Try
        Return blnchk
    End Function


End Class
