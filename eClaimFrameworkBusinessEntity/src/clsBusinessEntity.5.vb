' Writes claim detail rows into several tables: m_ppcom, m_laboratory, m_serviceitem and
' m_leaveday, keyed by ECLAIM_NO, and a set of m_12_* tables keyed by ID. Most ECLAIM_NO methods
' build SQL text in the shared _sqlBuilder and Lc_SQL fields, doubling single quotes in the
' values. They run it through CommExecuteTrans and return its Boolean, and any exception is caught
' so the caller sees False. The typed-row methods (InsPPCom, the row overload of
' InstTables_M_LEAVEDAY and the m_12_* methods) use commands or parameters from
' clsDataAccess.Lc_DataAcc and run ExecuteNonQuery directly. Only the M_LEAVEDAY row overload
' catches and logs, so exceptions from the others reach the caller.
Imports System.Text
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Partial Public Class clsBusinessEntity


#Region "Insert Table M_PPCOM"
    ''' <summary>
    ''' Command construction is delegated to CreateInsertPPComCommand. The result is True whenever
    ''' ExecuteNonQuery does not throw, and the affected-row count is ignored. There is no Try here,
    ''' so a database error reaches the caller instead of becoming False as in the string-built
    ''' methods below.
    ''' </summary>
    Public Function InsPPCom(ByVal dr As EclaimDS.M_PPCOMRow) As Boolean
        Dim cmd As System.Data.Common.DbCommand
        cmd = Me.CreateInsertPPComCommand(dr)
        cmd.ExecuteNonQuery()
        Return True

    End Function

    ''' <summary>
    ''' Omitting LMP or Child_Dob passes Date's default value (midnight, 1 January of year 1) to
    ''' AppendSqlDate, so whatever that helper does with the default decides what lands in those
    ''' columns.
    ''' </summary>
    Public Function InstTables_M_PPCOM(ByVal strECLAIM_NO As String, ByVal strHCODE As String, _
                                       ByVal strGR_ITEMNAME As String, ByVal strITEMNAME As String, _
                                       ByVal strUNIT As String, ByVal strCOST As String, _
                                       ByVal strCHECKSTATUS As String, _
                                       Optional ByVal LMP As Date = Nothing, _
                                       Optional ByVal Child_Dob As Date = Nothing) As Boolean


        ' Starts False and stays False if anything inside the Try throws, because the Catch is
        ' empty; callers cannot tell a failed build from a failed execution.
        Dim IsSuccess As Boolean = False


        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO m_ppcom(ECLAIM_NO,HCODE,GR_ITEMNAME,ITEMNAME,UNIT,COST, CHECKSTATUS,LMP,CHILD_DOB)")
            ' The claim number is written inline with embedded quotes doubled, so A'1 becomes
            ' 'A''1'. The trailing comma here separates it from the values that follow.
            _sqlBuilder.Append(" VALUES ('" & Replace(strECLAIM_NO, "'", "''") & "',")
            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strGR_ITEMNAME))
            _sqlBuilder.Append(AppendSql(strITEMNAME))
            _sqlBuilder.Append(AppendSql(strUNIT))
            _sqlBuilder.Append(AppendSql(strCOST))
            _sqlBuilder.Append(AppendSql(strCHECKSTATUS))
            ' The two dates follow CHECKSTATUS in the column list. The comma is added here by
            ' hand, and the next line closes the VALUES list with the parenthesis.
            _sqlBuilder.Append(AppendSqlDate(LMP) & ",")
            _sqlBuilder.Append(AppendSqlDate(Child_Dob) & " )")
            Lc_SQL = _sqlBuilder.ToString
            ' Lc_SQL keeps the finished statement after the call, because every method in this
            ' class overwrites that shared field with its own text.
            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception

        End Try

        Return IsSuccess
    End Function

    ''' <summary>
    ''' Only five columns are written; UNIT, COST, CHECKSTATUS and LMP are left to whatever the
    ''' table supplies. The date argument goes into CHILD_DOB after conversion for the active
    ''' database type.
    ''' </summary>
    Public Function InstTables_M_PPCOMS(ByVal strECLAIM_NO As String, ByVal strHCODE As String, _
                                    ByVal strGR_ITEMNAME As String, ByVal strITEMNAME As String, _
                                    ByVal strDate As String) As Boolean

        Dim IsSuccess As Boolean = False

        Dim str_TstartDate = ""

        ' This conversion runs before the Try. A non-empty strDate shorter than eight characters,
        ' or with a non-numeric first four characters, throws to the caller instead of producing
        ' False.
        If strDate <> "" Then

            ' For MySQL the first four characters are treated as a year and reduced by 543, and
            ' the next four are kept. For example, "25670115" gives 2567 - 543 = 2024, then "2024"
            ' + "0115" = "20240115". Characters past the eighth are dropped.
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then

                Dim YYYY As String = strDate.Substring(0, 4)
                Dim MMDD As String = strDate.Substring(4, 4)
                Dim YYYYn As String = CStr((CDbl(YYYY) - 543)) 'ค.ศ.
                Dim DateS As String = YYYYn + MMDD
                str_TstartDate = DateS
            End If

            ' For Access the conversion is left to clsFunction.StrofDate. For any other database
            ' type, or an empty strDate, str_TstartDate stays empty.
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                str_TstartDate = clsFunction.StrofDate(strDate)
            End If

        End If

        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO m_ppcom(ECLAIM_NO,HCODE,GR_ITEMNAME,ITEMNAME,CHILD_DOB)")
            _sqlBuilder.Append(" VALUES ('" & Replace(strECLAIM_NO, "'", "''") & "',")
            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strGR_ITEMNAME))
            _sqlBuilder.Append(AppendSql(strITEMNAME))
            ' AppendLastSql must also supply the closing of the VALUES list, since nothing after
            ' it appends one. An empty converted date is passed through to it unchanged.
            _sqlBuilder.Append(AppendLastSql(str_TstartDate) & "")
            Lc_SQL = _sqlBuilder.ToString
            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception

        End Try

        Return IsSuccess
    End Function

#End Region

#Region "Delete Tables M_PPCOM"
    ''' <summary>
    ''' Removes every m_ppcom row for the claim number, not just one item. It returns the
    ''' CommExecuteTrans result, or False when an exception is caught.
    ''' </summary>
    Public Function DelTables_M_PPCOM(ByVal strECLAIM_NO As String) As Boolean
        Dim IsSuccess As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_ppcom ")
            _sqlBuilder.Append("WHERE ECLAIM_NO ='" & Replace(strECLAIM_NO, "'", "''") & "'")
            Lc_SQL = _sqlBuilder.ToString
            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return IsSuccess
    End Function
#End Region

#Region " Insert table m_labortory"
    ''' <summary>
    ''' With no As clause, the function returns Object holding the Boolean, so callers receive a
    ''' boxed value.
    ''' </summary>
    Public Function InstTables_M_Lab(ByVal strECLAIM_NO As String, _
                                     ByVal strHCODE As String, _
                                     ByVal lab_id As Short, _
                                     ByVal lab_status As String, _
                                     ByVal user As String)
        Dim IsSuccess As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("insert into m_laboratory(ECLAIM_NO,HCODE,LAB_ID,LAB_STATUS,CREATEDATE,CREATEBY,UPDATEDATE,UPDATEBY) ")
            _sqlBuilder.Append(" VALUES ('" & Replace(strECLAIM_NO, "'", "''") & "',")
            _sqlBuilder.Append(AppendSql(strHCODE))
            ' lab_id is a Short and is appended unquoted as a number, so 7 becomes "7,".
            _sqlBuilder.Append(lab_id & ",")
            _sqlBuilder.Append(AppendSql(lab_status))
            ' Date.Now is read twice, so CREATEDATE and UPDATEDATE can differ slightly. The same
            ' user string fills both CREATEBY and UPDATEBY.
            _sqlBuilder.Append(AppendSqlDate(Date.Now) & ",")
            _sqlBuilder.Append(AppendSql(user))
            _sqlBuilder.Append(AppendSqlDate(Date.Now) & ",")
            ' The last value is written inline with the closing parenthesis instead of through
            ' AppendSql, which is why its quotes are doubled here by hand.
            _sqlBuilder.Append("'" & Replace(user, "'", "''") & "')")
            Lc_SQL = _sqlBuilder.ToString
            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return IsSuccess
    End Function
#End Region

#Region "Delete Tables M_laboratory"
    ''' <summary>
    ''' Deletes all m_laboratory rows for the claim number and reports the outcome the same way as
    ''' the other string-built methods.
    ''' </summary>
    Public Function DelTables_M_Lab(ByVal strECLAIM_NO As String) As Boolean
        Dim IsSuccess As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_laboratory ")
            _sqlBuilder.Append("WHERE ECLAIM_NO ='" & Replace(strECLAIM_NO, "'", "''") & "'")
            Lc_SQL = _sqlBuilder.ToString
            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return IsSuccess
    End Function
#End Region

#Region " Insert table m_serviceitem"
    ''' <summary>
    ''' Twenty-nine parameters map in order onto twenty-nine columns. Adding or moving a column
    ''' means changing the column list, the parameter list and the Append sequence together, or
    ''' values land in the wrong columns.
    ''' </summary>
    Public Function InstTables_M_SERVICEITEM(ByVal strECLAIM_NO As String, _
                                  ByVal strHCODE As String, _
                                  ByVal strSERVICETYPE As String, _
                                  ByVal strSEV01 As String, _
                                  ByVal strSEV02 As String, _
                                  ByVal strSEV03 As String, _
                                  ByVal strSEV04 As String, _
                                  ByVal strSEV05 As String, _
                                  ByVal strSEV06 As String, _
                                  ByVal strSEV07 As String, _
                                  ByVal strSEV08 As String, _
                                  ByVal strSEV09 As String, _
                                  ByVal strSEV10 As String, _
                                  ByVal strSEV11 As String, _
                                  ByVal strSEV12 As String, _
                                  ByVal strSEV13 As String, _
                                  ByVal strSEV14 As String, _
                                  ByVal strSEV15 As String, _
                                  ByVal strSEV16 As String, _
                                  ByVal strSEV17 As String, _
                                  ByVal strSEV18 As String, _
                                  ByVal strSEV19 As String, _
                                  ByVal strSEVPPCOM As String, _
                                  ByVal strCHARGE_RF As String, _
                                  ByVal strCHARGE_OHTER As String, _
                                  ByVal strSUMSALL_1 As String, _
                                  ByVal strCHARGE_SELF As String, _
                                  ByVal strCHARGE_RULE As String, _
                                  ByVal strSUMSALL_2 As String) As Boolean

        Dim IsSuccess As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO m_serviceitem(ECLAIM_NO,HCODE,SERVICETYPE,SEV01,SEV02,")
            _sqlBuilder.Append("SEV03,SEV04,SEV05,SEV06,SEV07,SEV08,SEV09,SEV10,SEV11,")
            _sqlBuilder.Append("SEV12,SEV13,SEV14,SEV15,SEV16,SEV17,SEV18,SEV19,")
            _sqlBuilder.Append("SEVPPCOM,CHARGE_RF,CHARGE_OHTER,SUMSALL_1,CHARGE_SELF,")
            _sqlBuilder.Append("CHARGE_RULE,SUMSALL_2)")

            ' Only the claim number is quoted inline here. HCODE through CHARGE_RULE go through
            ' AppendSql, and SUMSALL_2 is written by hand because it has to close the list.
            _sqlBuilder.Append(" VALUES ('" & Replace(strECLAIM_NO, "'", "''") & "',")
            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strSERVICETYPE))
            _sqlBuilder.Append(AppendSql(strSEV01))
            _sqlBuilder.Append(AppendSql(strSEV02))
            _sqlBuilder.Append(AppendSql(strSEV03))
            _sqlBuilder.Append(AppendSql(strSEV04))
            _sqlBuilder.Append(AppendSql(strSEV05))
            _sqlBuilder.Append(AppendSql(strSEV06))
            _sqlBuilder.Append(AppendSql(strSEV07))
            _sqlBuilder.Append(AppendSql(strSEV08))
            _sqlBuilder.Append(AppendSql(strSEV09))
            _sqlBuilder.Append(AppendSql(strSEV10))
            _sqlBuilder.Append(AppendSql(strSEV11))
            _sqlBuilder.Append(AppendSql(strSEV12))
            _sqlBuilder.Append(AppendSql(strSEV13))
            _sqlBuilder.Append(AppendSql(strSEV14))
            _sqlBuilder.Append(AppendSql(strSEV15))
            _sqlBuilder.Append(AppendSql(strSEV16))
            _sqlBuilder.Append(AppendSql(strSEV17))
            _sqlBuilder.Append(AppendSql(strSEV18))
            _sqlBuilder.Append(AppendSql(strSEV19))
            _sqlBuilder.Append(AppendSql(strSEVPPCOM))
            _sqlBuilder.Append(AppendSql(strCHARGE_RF))
            _sqlBuilder.Append(AppendSql(strCHARGE_OHTER))
            _sqlBuilder.Append(AppendSql(strSUMSALL_1))
            _sqlBuilder.Append(AppendSql(strCHARGE_SELF))
            _sqlBuilder.Append(AppendSql(strCHARGE_RULE))
            _sqlBuilder.Append("'" & Replace(strSUMSALL_2, "'", "''") & "')")
            Lc_SQL = _sqlBuilder.ToString

            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return IsSuccess
    End Function
#End Region

#Region "Update Tables M_SERVICEITEM"
    ''' <summary>
    ''' The update targets only rows matching both the claim number and SERVICETYPE, and it also
    ''' rewrites hcode. If no row matches, nothing is inserted; the outcome still depends only on
    ''' CommExecuteTrans.
    ''' </summary>
    Public Function UpdateTables_M_SERVICEITEM(ByVal ECLAIM_NO As String, ByVal strHCODE As String, _
                                          ByVal SERVICETYPE As String, _
                                            ByVal SEV01 As String, _
                                            ByVal SEV02 As String, _
                                            ByVal SEV03 As String, _
                                            ByVal SEV04 As String, _
                                            ByVal SEV05 As String, _
                                            ByVal SEV06 As String, _
                                            ByVal SEV07 As String, _
                                            ByVal SEV08 As String, _
                                            ByVal SEV09 As String, _
                                            ByVal SEV10 As String, _
                                            ByVal SEV11 As String, _
                                            ByVal SEV12 As String, _
                                            ByVal SEV13 As String, _
                                            ByVal SEV14 As String, _
                                            ByVal SEV15 As String, _
                                            ByVal SEV16 As String, _
                                            ByVal SEV17 As String, _
                                            ByVal SEV18 As String, _
                                            ByVal SEV19 As String, _
                                            ByVal SEVPPCOM As String, _
                                            ByVal CHARGE_RF As String, _
                                            ByVal CHARGE_OHTER As String, _
                                            ByVal SUMSALL_1 As String, _
                                            ByVal CHARGE_SELF As String, _
                                            ByVal CHARGE_RULE As String, _
                                            ByVal SUMSALL_2 As String) As Boolean


        Dim IsSuccess As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            ' Placeholder {0} is the claim number, {1}–{26} are the numeric columns in parameter
            ' order, {27} is SERVICETYPE and {28} is HCODE. Only these last three and the claim
            ' number are quoted. Each numeric value is checked by NumericSqlValue and then passed
            ' through nvl before it is placed unquoted.
            Lc_SQL = String.Format("update m_serviceitem set hcode='{28}', sev01={1},sev02={2},sev03={3},sev04={4},sev05={5},sev06={6},sev07={7},sev08={8},sev09={9},sev10={10},sev11={11},sev12={12},sev13={13},sev14={14},sev15={15},sev16={16},sev17={17},sev18={18},sev19={19},sevppcom={20},charge_rf={21},charge_ohter={22},sumsall_1={23},charge_self={24},charge_rule={25},sumsall_2={26} where eclaim_no = '{0}' and servicetype='{27}'", _
                           Replace(ECLAIM_NO, "'", "''"), nvl(NumericSqlValue(SEV01)), nvl(NumericSqlValue(SEV02)), nvl(NumericSqlValue(SEV03)), nvl(NumericSqlValue(SEV04)), nvl(NumericSqlValue(SEV05)), nvl(NumericSqlValue(SEV06)), nvl(NumericSqlValue(SEV07)), _
                           nvl(NumericSqlValue(SEV08)), nvl(NumericSqlValue(SEV09)), nvl(NumericSqlValue(SEV10)), nvl(NumericSqlValue(SEV11)), nvl(NumericSqlValue(SEV12)), nvl(NumericSqlValue(SEV13)), nvl(NumericSqlValue(SEV14)), nvl(NumericSqlValue(SEV15)), nvl(NumericSqlValue(SEV16)), _
                           nvl(NumericSqlValue(SEV17)), nvl(NumericSqlValue(SEV18)), nvl(NumericSqlValue(SEV19)), nvl(NumericSqlValue(SEVPPCOM)), nvl(NumericSqlValue(CHARGE_RF)), _
                           nvl(NumericSqlValue(CHARGE_OHTER)), nvl(NumericSqlValue(SUMSALL_1)), nvl(NumericSqlValue(CHARGE_SELF)), nvl(NumericSqlValue(CHARGE_RULE)), nvl(NumericSqlValue(SUMSALL_2)), Replace(SERVICETYPE, "'", "''"), Replace(strHCODE, "'", "''"))

            ' Every argument is checked before this line runs. If one value fails NumericSqlValue,
            ' the exception skips the execution and the empty Catch returns False.
            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception

        End Try
        Return IsSuccess
    End Function

    ''' <summary>
    ''' Acts as a gate for values that are placed into SQL without quotes. It hands back the
    ''' original string unchanged when it is acceptable and throws otherwise; it never reformats the
    ''' value.
    ''' </summary>
    Private Function NumericSqlValue(ByVal value As String) As String
        ' Nothing and blank or whitespace-only strings are returned as they are, leaving their
        ' handling to nvl.
        If value Is Nothing OrElse value.Trim.Length = 0 Then Return value
        Dim number As Double
        ' Invariant culture means "1.5" passes and "1,5" is rejected, whatever the machine's
        ' regional settings are. The screens' totals carry thousands separators ("2,500.00"),
        ' so those pass as well.
        If Double.TryParse(value, Globalization.NumberStyles.Float Or Globalization.NumberStyles.AllowThousands, Globalization.CultureInfo.InvariantCulture, number) Then Return value
        ' The literal word NULL, in any letter case and with surrounding spaces, is accepted so a
        ' column can be cleared explicitly.
        If String.Equals(value.Trim, "NULL", StringComparison.OrdinalIgnoreCase) Then Return value
        ' Anything else, for example "12abc", ends here. In UpdateTables_M_SERVICEITEM this is
        ' caught by the empty Catch, so no statement runs and the update reports False.
        Throw New ArgumentException("Invalid numeric value.", "value")
    End Function

#End Region

#Region "Insert Table M_LEAVEDAY"
    ''' <summary>
    ''' The typed-row overload builds its command through CreateInsertLeavedayCommand. Unlike the
    ''' string overload, it logs a caught exception through clsFunction.Log before returning False.
    ''' </summary>
    Public Function InstTables_M_LEAVEDAY(ByVal dr As EclaimDS.M_LEAVEDAYRow) As Boolean
        Dim IsSuccess As Boolean = False
        Try
            Dim cmd As System.Data.Common.DbCommand
            cmd = Me.CreateInsertLeavedayCommand(dr)
            cmd.ExecuteNonQuery()
            IsSuccess = True
        Catch ex As Exception
            Framework.Common.clsFunction.Log(ex)
        End Try

        Return IsSuccess
    End Function
    ''' <summary>
    ''' In this overload every value, including the claim number, goes through AppendSql except
    ''' LEAVEDAY. LEAVEDAY is written by hand because it closes the VALUES list.
    ''' </summary>
    Public Function InstTables_M_LEAVEDAY(ByVal strClaimNo As String, _
                                     ByVal strHCODE As String, _
                                    ByVal strSEQ As String, _
                                    ByVal strDATEOUT As String, _
                                    ByVal strTIMEOUT As String, _
                                    ByVal strDATEIN As String, _
                                    ByVal strTIMEIN As String, _
                                    ByVal strLEAVEDAY As String) As Boolean

        Dim IsSuccess As Boolean = False

        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("Insert Into m_leaveday(ECLAIM_NO,HCODE,SEQ,DATEOUT,TIMEOUT,DATEIN,TIMEIN,LEAVEDAY) VALUES(")
            _sqlBuilder.Append(AppendSql(strClaimNo))
            _sqlBuilder.Append(AppendSql(strHCODE))
            _sqlBuilder.Append(AppendSql(strSEQ))
            _sqlBuilder.Append(AppendSql(strDATEOUT))
            _sqlBuilder.Append(AppendSql(strTIMEOUT))
            _sqlBuilder.Append(AppendSql(strDATEIN))
            _sqlBuilder.Append(AppendSql(strTIMEIN))
            _sqlBuilder.Append("'" & Replace(strLEAVEDAY, "'", "''") & "')")
            Lc_SQL = _sqlBuilder.ToString
            IsSuccess = CommExecuteTrans(Lc_SQL)

        Catch ex As Exception

        End Try

        Return IsSuccess

    End Function
#End Region

#Region "Delete Table M_LEAVEDAY"
    ''' <summary>
    ''' Deletes all leave rows for the claim. The statement is assigned straight to Lc_SQL, not
    ''' built in _sqlBuilder.
    ''' </summary>
    Public Function DelTables_M_LEAVEDAY(ByVal strClaimNo As String) As Boolean
        Dim IsSuccess As Boolean = False

        Try
            _sqlBuilder = New StringBuilder
            Lc_SQL = "Delete From m_leaveday WHERE ECLAIM_NO ='" & Replace(strClaimNo, "'", "''") & "'"
            IsSuccess = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception

        End Try

        Return IsSuccess
    End Function

#End Region

#Region "AVRU"
    ''' <summary>
    ''' Parameters are added in the same order as the placeholders. Keep that order when editing,
    ''' because a provider that binds by position (as OleDb does) would otherwise put values in the
    ''' wrong columns. The function returns the affected-row count as Object, and exceptions
    ''' propagate.
    ''' </summary>
    Public Function Insert_M12Register(ByVal dr As M12DS.M_12_REGISTERDATARow)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "Insert into m_12_registerdata (HN,AN,SEQ,DATEADM,TIMEADM,DATEDSC,TIMEDSC,PERSON_TYPE,PID,TITLE,FNAME,LNAME,NAMEPAT,DOB,SEX,WEIGHT,MARRY_STATUS,NATIONS,OCCUPA,HMAIN,REFER_STATUS,HMAIN_REFER_IN,HMAIN_REFER_OUT,DISCHS,DISCHT,STATUS,INSCL,UUC,IDTYPE,GOVCODE,GOVNAME,DOCNO,OWNRIGHTPID,OWNNAME,PERMITNO,SUBINSCL,RELATE_INSCL,IMPORTKEY) values(@HN,@AN,@SEQ,@DATEADM,@TIMEADM,@DATEDSC,@TIMEDSC,@PERSON_TYPE,@PID,@TITLE,@FNAME,@LNAME,@NAMEPAT,@DOB,@SEX,@WEIGHT,@MARRY_STATUS,@NATIONS,@OCCUPA,@HMAIN,@REFER_STATUS,@HMAIN_REFER_IN,@HMAIN_REFER_OUT,@DISCHS,@DISCHT,@STATUS,@INSCL,@UUC,@IDTYPE,@GOVCODE,@GOVNAME,@DOCNO,@OWNRIGHTPID,@OWNNAME,@PERMITNO,@SUBINSCL,@RELATE_INSCL,@IMPORTKEY)"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HN", dr.HN))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AN", dr.AN))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SEQ", dr.SEQ))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEADM", dr.DATEADM))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEADM", dr.TIMEADM))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEDSC", dr.DATEDSC))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEDSC", dr.TIMEDSC))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PERSON_TYPE", dr.PERSON_TYPE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PID", dr.PID))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TITLE", dr.TITLE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@FNAME", dr.FNAME))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LNAME", dr.LNAME))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NAMEPAT", dr.NAMEPAT))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOB", dr.DOB))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SEX", dr.SEX))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@WEIGHT", dr.WEIGHT))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MARRY_STATUS", dr.MARRY_STATUS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NATIONS", dr.NATIONS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OCCUPA", dr.OCCUPA))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN", dr.HMAIN))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_STATUS", dr.REFER_STATUS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_IN", dr.HMAIN_REFER_IN))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_OUT", dr.HMAIN_REFER_OUT))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHS", dr.DISCHS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHT", dr.DISCHT))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@STATUS", dr.STATUS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@INSCL", dr.INSCL))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@UUC", dr.UUC))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@IDTYPE", dr.IDTYPE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@GOVCODE", dr.GOVCODE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@GOVNAME", dr.GOVNAME))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOCNO", dr.DOCNO))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNRIGHTPID", dr.OWNRIGHTPID))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNNAME", dr.OWNNAME))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PERMITNO", dr.PERMITNO))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUBINSCL", dr.SUBINSCL))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@RELATE_INSCL", dr.RELATE_INSCL))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@IMPORTKEY", dr.IMPORTKEY))
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Takes an untyped DataRow and reads HMAIN_REFER_IN, HMAIN_REFER_OUT and ID by name, so a row
    ''' without one of those columns throws. refer_status is always set to '1', whatever the row
    ''' holds.
    ''' </summary>
    Public Function Update_M12Ref(ByVal dr As DataRow)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "update m_12_registerdata set refer_status='1',hmain_refer_in=@in,hmain_refer_out=@out where id=@id"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@in", dr.Item("HMAIN_REFER_IN")))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@out", dr.Item("HMAIN_REFER_OUT")))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@id", dr.Item("ID")))
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Adds one diagnosis row under the registration ID. Nothing here checks that the ID exists in
    ''' m_12_registerdata.
    ''' </summary>
    Public Function Insert_M12Diag(ByVal dr As M12DS.M_12_DIAGNOSISRow)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "insert into m_12_diagnosis (ID,SUBCLASS,DIAG,DRDX,SEQ) VALUES (@ID,@SUBCLASS,@DIAG,@DRDX,@SEQ)"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ID", dr.ID))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUBCLASS", dr.SUBCLASS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DIAG", dr.DIAG))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DRDX", dr.DRDX))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SEQ", dr.SEQ))
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Adds one procedure row under the registration ID, binding the parameters in placeholder
    ''' order like the other m_12_* inserts.
    ''' </summary>
    Public Function Insert_M12Proc(ByVal dr As M12DS.M_12_PROCEDURESRow)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "insert into m_12_procedures (ID,SUBCLASS,PROCC,DRPROC,DATEIN,TIMEIN,SEQ) VALUES (@ID,@SUBCLASS,@PROCC,@DRPROC,@DATEIN,@TIMEIN,@SEQ)"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ID", dr.ID))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUBCLASS", dr.SUBCLASS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROCC", dr.PROCC))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DRPROC", dr.DRPROC))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEIN", dr.DATEIN))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEIN", dr.TIMEIN))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SEQ", dr.SEQ))
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Adds one charge item with its amount under the registration ID and returns the affected-row
    ''' count.
    ''' </summary>
    Public Function Insert_M12Sev(ByVal dr As M12DS.M_12_SERVICEITEMRow)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "insert into m_12_serviceitem (ID,CHRGITEM,AMOUNT) VALUES (@ID,@CHRGITEM,@AMOUNT)"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ID", dr.ID))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CHRGITEM", dr.CHRGITEM))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AMOUNT", dr.AMOUNT))
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Removes every service item for the row's ID, whatever its charge code; only dr.ID is read
    ''' from the row.
    ''' </summary>
    Public Function Delete_M12Sev(ByVal dr As M12DS.M_12_SERVICEITEMRow)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "delete from m_12_serviceitem where ID=@ID"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ID", dr.ID))
        Return cmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Narrower than Delete_M12Sev: only items whose chrgitem is 'TT' or 'PD' are removed for that
    ''' ID, and all other charge items remain.
    ''' </summary>
    Public Function Delete_M12CHT(ByVal dr As M12DS.M_12_SERVICEITEMRow)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "delete from m_12_serviceitem where ID=@ID and chrgitem in ('TT','PD')"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ID", dr.ID))
        Return cmd.ExecuteNonQuery
    End Function

#End Region

End Class
