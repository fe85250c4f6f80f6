' Writes e-claim records into the m_12 and m_registerdata tables and related lookup tables, using
' two styles of SQL. Row-based inserts and a few updates take a command from
' Lc_DataAcc.getCommand, add one createParameter per column and run ExecuteNonQuery directly. The
' other methods build SQL text in the shared _sqlBuilder and Lc_SQL fields, quote every value
' through EscapeSqlLiteral and pass the text to CommExecuteTrans. Each call replaces _sqlBuilder
' and Lc_SQL, so they hold only the latest statement. Error handling differs by method: exceptions
' may reach the caller, be swallowed as False, be shown in a message box or be logged.
Option Strict Off
Imports System.Text
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess

Partial Public Class clsBusinessEntity

    'ใช้คำสั่ง SQL แบบ Dynamic

    Private Shared Function EscapeSqlLiteral(ByVal value As String) As String
        ' Nothing is returned unchanged, and VB's & treats Nothing as an empty string, so a
        ' Nothing argument becomes the quoted literal '' in the built SQL.
        If value Is Nothing Then
            Return value
        End If
        ' Backslashes are doubled and single quotes doubled, so O'Neil becomes O''Neil and a\b
        ' becomes a\\b before being wrapped in quotes.
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    '------------ Insert M_12_AER ------------
    Public Function Insert_M12Aer(ByVal dr As M12DS.M_12_AERRow)
        'ใช้ DbCommand แบบ Parameter
        Dim dbcmd As System.Data.Common.DbCommand = Lc_DataAcc.getCommand()

        ' No return type is declared, so with Option Strict Off this returns the affected row
        ' count as Object. There is no Try block, so errors from reading the row or executing go
        ' to the caller. Parameters are added in the same order as the column list.
        dbcmd.CommandText = "insert into m_12_aer (ID,AEDATE,AETIME,AETYPE,REFMAINI,IREFTYPE,REFMAINO,OREFTYPE,UCAE,EMTYPE,AUTHAE,REFER_NO,AESTATUS,DALERT,TALERT) VALUES (@ID,@AEDATE,@AETIME,@AETYPE,@REFMAINI,@IREFTYPE,@REFMAINO,@OREFTYPE,@UCAE,@EMTYPE,@AUTHAE,@REFER_NO,@AESTATUS,@DALERT,@TALERT)"
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@ID", dr.ID))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@AEDATE", dr.AEDATE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@AETIME", dr.AETIME))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@AETYPE", dr.AETYPE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@REFMAINI", dr.REFMAINI))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@IREFTYPE", dr.IREFTYPE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@REFMAINO", dr.REFMAINO))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@OREFTYPE", dr.OREFTYPE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@UCAE", dr.UCAE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@EMTYPE", dr.EMTYPE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@AUTHAE", dr.AUTHAE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@REFER_NO", dr.REFER_NO))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@AESTATUS", dr.AESTATUS))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DALERT", dr.DALERT))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TALERT", dr.TALERT))
        ' The row count from ExecuteNonQuery is returned as-is, usually 1 for a single-row insert.
        Return dbcmd.ExecuteNonQuery()
    End Function


    '--- M_ 12 ADP ----
    Public Function Insert_M12Adp(ByVal dr As M12DS.M_12_ADPRow) As Boolean
        ' Unlike the other row inserts, this one reports True whatever count ExecuteNonQuery
        ' returns. Any exception still goes to the caller because there is no Try.
        Dim dbcmd As System.Data.Common.DbCommand = Lc_DataAcc.getCommand()
        dbcmd.CommandText = "insert into m_12_adp (ID,CODE,TMLTCODE,TYPE,QTY,RATE,CAGCODE,DOSE,CA_TYPE,SERIALNO,TOTCOPAY,USE_STATUS,TOTPAY,QTYDAY) VALUES (@ID,@CODE,@TMLTCODE,@TYPE,@QTY,@RATE,@CAGCODE,@DOSE,@CA_TYPE,@SERIALNO,@TOTCOPAY,@USE_STATUS,@TOTPAY,@QTYDAY)"
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@ID", dr.ID))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@CODE", dr.CODE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TMLTCODE", dr.TMLTCODE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TYPE", dr.TYPE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@QTY", dr.QTY))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@RATE", dr.RATE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@CAGCODE", dr.CAGCODE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DOSE", dr.DOSE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@CA_TYPE", dr.CA_TYPE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@SERIALNO", dr.SERIALNO))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TOTCOPAY", dr.TOTCOPAY))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@USE_STATUS", dr.USE_STATUS))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TOTPAY", dr.TOTPAY))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@QTYDAY", dr.QTYDAY))
        dbcmd.ExecuteNonQuery()
        ' True only means no exception was thrown, not that a particular number of rows was
        ' written.
        Return True

    End Function


    ''' <summary>
    ''' The Integer from ExecuteNonQuery is converted to Boolean on return, so 1 inserted row gives
    ''' True and 0 gives False. Exceptions are not caught here.
    ''' </summary>
    Public Function Insert_M12LVD(ByVal dr As M12DS.m_12_lvdRow) As Boolean
        Dim dbcmd As System.Data.Common.DbCommand = Lc_DataAcc.getCommand()
        dbcmd.CommandText = "insert into m_12_lvd (ID,SEQLVD,DATEOUT,TIMEOUT,DATEIN,TIMEIN,QTYDAY) values (@ID,@SEQLVD,@DATEOUT,@TIMEOUT,@DATEIN,@TIMEIN,@QTYDAY)"
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@ID", dr.ID))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@SEQLVD", dr.SEQLVD))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DATEOUT", dr.DATEOUT))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TIMEOUT", dr.TIMEOUT))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DATEIN", dr.DATEIN))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TIMEIN", dr.TIMEIN))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@QTYDAY", dr.QTYDAY))
        Return dbcmd.ExecuteNonQuery()
    End Function


    '------------ INSERT M_12_DRUG------------

    Public Function Insert_M12Drug(ByVal dr As M12DS.M_12_DRUGRow) As Boolean
        ' Same pattern as Insert_M12LVD: sixteen row values go in as parameters, and the row count
        ' becomes True when nonzero.
        Dim dbcmd As System.Data.Common.DbCommand = Lc_DataAcc.getCommand()
        dbcmd.CommandText = "insert into m_12_drug (ID,DID,DIDNAME,AMOUNT,DRUGPRIC,DRUGCOST,DIDSTD,UNIT,UNIT_PACK,DRUGREMARK,PA_NO,TOTCOPAY,USE_STATUS,TOTPAY,SIGCODE,SIGTEXT) values (@ID,@DID,@DIDNAME,@AMOUNT,@DRUGPRIC,@DRUGCOST,@DIDSTD,@UNIT,@UNIT_PACK,@DRUGREMARK,@PA_NO,@TOTCOPAY,@USE_STATUS,@TOTPAY,@SIGCODE,@SIGTEXT)"
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@ID", dr.ID))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DID", dr.DID))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DIDNAME", dr.DIDNAME))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@AMOUNT", dr.AMOUNT))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DRUGPRIC", dr.DRUGPRIC))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DRUGCOST", dr.DRUGCOST))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DIDSTD", dr.DIDSTD))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@UNIT", dr.UNIT))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@UNIT_PACK", dr.UNIT_PACK))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@DRUGREMARK", dr.DRUGREMARK))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@PA_NO", dr.PA_NO))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TOTCOPAY", dr.TOTCOPAY))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@USE_STATUS", dr.USE_STATUS))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@TOTPAY", dr.TOTPAY))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@SIGCODE", dr.SIGCODE))
        dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@SIGTEXT", dr.SIGTEXT))
        Return dbcmd.ExecuteNonQuery()
    End Function
    '------------ UPDATE M_12_STATUS------------ 
    Public Function Update_M_12_STATUS(ByVal strID As String) As Boolean
        ' Assigning the function name sets the result that is returned if the Try block throws,
        ' because the empty Catch falls through to End Function.
        Update_M_12_STATUS = False

        Try
            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            ' Marks the row as STATUS '1' by ID. For example, strID A'1 produces WHERE ID =
            ' 'A''1'.
            _sqlBuilder.Append("UPDATE  m_12_registerdata SET STATUS = '1' WHERE ID = '" & EscapeSqlLiteral(strID) & "'")
            Lc_SQL = _sqlBuilder.ToString
            ' The result of CommExecuteTrans is passed straight back to the caller.
            Return CommExecuteTrans(Lc_SQL)

        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Inserts one admission record from ten string arguments, each quoted through
    ''' EscapeSqlLiteral. Any exception is swallowed and the method returns False.
    ''' </summary>
    Public Function InstTables_M_12_REGISTERDATA(ByVal strHN As String, ByVal strAN As String, ByVal strDATEADM As String, _
                                           ByVal strTIMEADM As String, ByVal strDATEDSC As String, ByVal strTIMEDSC As String, _
                                           ByVal strPERSON_TYPE As String, ByVal strPID As String, _
                                           ByVal strDISCHS As String, ByVal strDISCHT As String) As Boolean
        InstTables_M_12_REGISTERDATA = False

        Try
            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO m_12_registerdata(HN,AN,DATEADM,TIMEADM,DATEDSC,TIMEDSC,PERSON_TYPE,PID,REFER_STATUS,DISCHS,DISCHT) VALUES(")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strHN) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strAN) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strDATEADM) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strTIMEADM) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strDATEDSC) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strTIMEDSC) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strPERSON_TYPE) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strPID) & "',")
            ' REFER_STATUS is not an argument: every new row gets '0', the ninth value, matching
            ' the ninth column in the list.
            _sqlBuilder.Append("'0',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strDISCHS) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strDISCHT) & "')")
            Lc_SQL = _sqlBuilder.ToString
            'ExecuteSQL
            Return CommExecuteTrans(Lc_SQL)


        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Adds a configuration row for a hospital code and province. All five values are written as
    ''' quoted text, including dateuse, so its format is whatever string the caller passes.
    ''' </summary>
    Public Function InstTables_L_CONFIGHCODE(ByVal strHcode As String, ByVal strProvince_id As String, ByVal strComuser As String, _
                                             ByVal strStatus As String, ByVal strDateuse As String) As Boolean
        InstTables_L_CONFIGHCODE = False

        Try
            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO l_confighcode(hcode,province_id,comuser,status,dateuse)")
            _sqlBuilder.Append(" VALUES ('" & EscapeSqlLiteral(strHcode) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strProvince_id) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strComuser) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strStatus) & "',")
            _sqlBuilder.Append("'" & EscapeSqlLiteral(strDateuse) & "')")
            Lc_SQL = _sqlBuilder.ToString
            'ExecuteSQL
            Return CommExecuteTrans(Lc_SQL)


        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Registers a standard drug code for a hospital. The return is False on exception and
    ''' otherwise the CommExecuteTrans result.
    ''' </summary>
    Public Function InstTables_L_Drug_Hosp(ByVal strHcode As String, ByVal didstd As String) As Boolean
        InstTables_L_Drug_Hosp = False
        Try
            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO l_drug_hosp (didstd,flag_hosp,workingcode,hcode)")
            ' Placeholder {0} appears twice, so didstd is stored both as didstd and as
            ' workingcode, and flag_hosp is always '1'. For didstd 123 and hcode H1 this gives
            ' VALUES ('123','1','123','H1').
            _sqlBuilder.Append(String.Format( _
                             " VALUES ('{0}','1','{0}','{1}')", _
                             EscapeSqlLiteral(didstd), EscapeSqlLiteral(strHcode)))
            Lc_SQL = _sqlBuilder.ToString
            Return CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
            ' InstTables_L_Drug_Hosp still holds the False assigned at entry, so this returns
            ' False.
            Return InstTables_L_Drug_Hosp
        End Try
    End Function

    Public Function DelTables_L_Drug_Hosp(ByVal didstd As String) As Boolean
        Dim result As Boolean = False

        Try
            ' The filter is on didstd alone, so matching rows for every hcode are removed, not
            ' only one hospital's rows.
            Lc_SQL = String.Format("delete from l_drug_hosp where didstd = '{0}'", EscapeSqlLiteral(didstd))
            result = Me.CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
            ' Unlike most methods here, the exception is written to the application log before
            ' False is returned from result.
            My.Application.Log.WriteException(ex)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Updates comuser, status and dateuse for the row matching both hcode and province_id. The key
    ''' values are trimmed but the updated values are stored exactly as given.
    ''' </summary>
    Public Function UpdateTables_L_CONFIGHCODE(ByVal strHcode As String, ByVal strProvince_id As String, ByVal strComuser As String, _
                                            ByVal strStatus As String, ByVal strDateuse As String) As Boolean

        'สร้าง SQL StringBuilder
        UpdateTables_L_CONFIGHCODE = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("UPDATE  l_confighcode")
            _sqlBuilder.Append(" SET comuser='" & EscapeSqlLiteral(strComuser) & "',")
            _sqlBuilder.Append(" status='" & EscapeSqlLiteral(strStatus) & "',")
            _sqlBuilder.Append(" dateuse='" & EscapeSqlLiteral(strDateuse) & "'")
            ' Trim is called before escaping, so a Nothing strHcode or strProvince_id raises
            ' NullReferenceException. That exception is caught by the empty Catch, and the method
            ' returns False.
            _sqlBuilder.Append(" WHERE (hcode='" & EscapeSqlLiteral(strHcode.Trim) & "')")
            _sqlBuilder.Append(" and (province_id='" & EscapeSqlLiteral(strProvince_id.Trim) & "')")
            Lc_SQL = _sqlBuilder.ToString

            Return CommExecuteTrans(Lc_SQL)

        Catch ex As Exception

        End Try

    End Function


    ''' <summary>
    ''' Sets status '2' only where claim number, pid and person type all match; a mismatch in any
    ''' one updates nothing.
    ''' </summary>
    Public Function Update_M_REGISTERDATA_STATUS(ByVal strClaimNo As String, ByVal strPid As String, ByVal strPersonType As String) As Boolean
        Update_M_REGISTERDATA_STATUS = False
        Try

            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("UPDATE  m_registerdata")
            _sqlBuilder.Append(" SET status='2'")
            _sqlBuilder.Append(" WHERE EClaim_No='" & EscapeSqlLiteral(strClaimNo) & "'")
            _sqlBuilder.Append(" AND  pid='" & EscapeSqlLiteral(strPid) & "'")
            _sqlBuilder.Append(" AND  PERSON_TYPE='" & EscapeSqlLiteral(strPersonType) & "'")

            Lc_SQL = _sqlBuilder.ToString

            'ExecuteSQL
            Return CommExecuteTrans(Lc_SQL)


        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Marks a claim as STATUS '1' and records the sent file name, using parameters rather than
    ''' built text. True is returned even when no row has that ECLAIM_NO. On error, the full
    ''' exception is shown in a message box and False is returned.
    ''' </summary>
    Public Function Update_M_RegisterExportEcd(ByVal eclaim_no As String, ByVal filename As String) As Boolean
        Try
            Dim dbcmd As System.Data.Common.DbCommand = Lc_DataAcc.getCommand()
            dbcmd.CommandText = "UPDATE M_REGISTERDATA SET STATUS='1', FILENAME_SEND=@filename WHERE ECLAIM_NO = @eclaim_no"
            dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@filename", filename))
            dbcmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", eclaim_no))
            dbcmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes any status string to the claim row. The optional source is written only when it is
    ''' given.
    ''' </summary>
    Public Function Update_Status(ByVal strClaimNo As String, ByVal strStatus As String, Optional ByVal source As String = "") As Boolean
        Update_Status = False
        Try

            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("UPDATE  m_registerdata")
            _sqlBuilder.Append(" SET status='" & EscapeSqlLiteral(strStatus) & "'")
            ' The empty default skips the SOURCE column, so its stored value is kept. For example,
            ' Update_Status("C1","3") gives SET status='3' WHERE EClaim_No='C1', while adding
            ' source X inserts ,SOURCE = 'X' before the WHERE clause.
            If source <> "" Then
                _sqlBuilder.Append(" ,SOURCE = '" & EscapeSqlLiteral(source) & "'")
            End If
            _sqlBuilder.Append(" WHERE EClaim_No='" & EscapeSqlLiteral(strClaimNo) & "'")

            Lc_SQL = _sqlBuilder.ToString

            'ExecuteSQL
            Return CommExecuteTrans(Lc_SQL)


        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' No return type is declared, so the result is Object: the CommExecuteTrans result, or False
    ''' on exception. Rows are matched by TRAN_ID rather than EClaim_No and set to STATUS '5'.
    ''' </summary>
    Public Function Update_Appeal_CD(ByVal tran_id As String)
        Try
            Return CommExecuteTrans(String.Format( _
                "UPDATE M_REGISTERDATA SET STATUS='5' WHERE TRAN_ID='{0}'", _
                EscapeSqlLiteral(tran_id)))
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The statement type chooses which column receives the statement number. Here _sqlBuilder is
    ''' created before the Try, unlike the other builders.
    ''' </summary>
    Public Function Update_Statements(ByVal strEclaimNo As String, ByVal strStatementsNo As String, ByVal strStatementType As String) As Boolean
        Update_Statements = False

        'สร้าง SQL StringBuilder
        _sqlBuilder = New StringBuilder
        Try

            _sqlBuilder.Append("UPDATE  m_registerdata ")
            ' Only "ML" (RESNO) and "SL" (RECNO) choose a column. The comparison is
            ' case-sensitive, so "ml" matches neither branch.
            If strStatementType = "ML" Then
                _sqlBuilder.Append("set RESNO = '" & EscapeSqlLiteral(strStatementsNo) & "'")
            ElseIf strStatementType = "SL" Then
                _sqlBuilder.Append("set RECNO = '" & EscapeSqlLiteral(strStatementsNo) & "'")

            End If

            _sqlBuilder.Append(" WHERE EClaim_No='" & EscapeSqlLiteral(strEclaimNo) & "'")

            Lc_SQL = _sqlBuilder.ToString

            'ExecuteSQL
            Return CommExecuteTrans(Lc_SQL)


        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Stores a validation result code and derives STATUS from it; the hash is written only when
    ''' supplied.
    ''' </summary>
    Public Function Update_ValidateResult(ByVal strEclaimNo As String, ByVal strValidateResult As String, ByVal hash As String) As Boolean
        Update_ValidateResult = False
        Try

            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("UPDATE  m_registerdata")
            ' CODE_ID is always written, even when empty, and the trailing comma here joins it to
            ' the STATUS assignment that always follows.
            _sqlBuilder.Append(" SET CODE_ID='" & EscapeSqlLiteral(strValidateResult) & "',")

            ' A non-empty result gives STATUS '2', an empty one gives '0'. In VB, Nothing <> "" is
            ' False, so a Nothing result also gives '0'. For example, ("C1","E01","") builds SET
            ' CODE_ID='E01', STATUS='2' WHERE EClaim_No='C1'.
            If strValidateResult <> "" Then
                _sqlBuilder.Append(" STATUS='2'")
            Else
                _sqlBuilder.Append(" STATUS='0'")
            End If
            ' The hash fragment starts with its own comma because it follows the STATUS
            ' assignment, which has none.
            If hash <> "" Then
                _sqlBuilder.Append(String.Format(" ,hash='{0}'", EscapeSqlLiteral(hash)))
            End If

            _sqlBuilder.Append(" WHERE EClaim_No='" & EscapeSqlLiteral(strEclaimNo) & "'")

            Lc_SQL = _sqlBuilder.ToString

            'ExecuteSQL
            Return CommExecuteTrans(Lc_SQL)


        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Inserts one drug row for a claim from 23 parameters. On error, it shows the exception in a
    ''' message box and returns False instead of throwing.
    ''' </summary>
    Public Function InstTables_M_Drug(ByVal dr As EclaimDS.M_DRUGRow) As Boolean
        Try
            Dim cmd As System.Data.Common.DbCommand = Lc_DataAcc.getCommand()

            cmd.CommandText = "INSERT INTO M_DRUG (ECLAIM_NO,HCODE,DIDSTD,DID,TMTID, DIDNAME, REGNO," & _
                                                    "STRENGTH, DOSAGEFORM, COMPANYNAME," & _
                                                    "UNIT, QTY, COST,RATECOST,TOTPAY1,TOTCOPAY,GRPCODE,DRUG_REMARK_CODE,PA_NO,CATEGORY,SEQ,SIGCODE,SIGTEXT) VALUES " & _
                                                    "(@eclaim_no,@hcode,@didstd,@did,@tmtid, @didname, @regno," & _
                                                    "@strength, @dosageform, @companyname," & _
                                                    "@unit, @qty, @cost,@ratecost,@totpay1,@totcopay,@grpcode,@drug_remark_code,@pa_no,@category,@seq,@sigcode,@sigtext)"

            cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", dr.HCODE))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@didstd", dr.DIDSTD))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@did", dr.DID))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@tmtid", dr.TMTID))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@didname", dr.DIDNAME))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@regno", dr.REGNO))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@strength", dr.STRENGTH))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@dosageform", dr.DOSAGEFORM))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@companyname", dr.COMPANYNAME))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", dr.UNIT))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@qty", dr.QTY))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", dr.COST))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@ratecost", dr.RATECOST))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@totpay1", dr.TOTPAY1))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@totcopay", dr.TOTCOPAY))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@grpcode", dr.GRPCODE))
            ' DRUG_REMARK_CODE is cut to its first two characters before the parameter is built,
            ' so ABC is stored as AB. The assignment writes back into dr, so the caller's row also
            ' keeps the shortened value.
            If dr.DRUG_REMARK_CODE IsNot Nothing AndAlso dr.DRUG_REMARK_CODE.Length > 2 Then
                dr.DRUG_REMARK_CODE = dr.DRUG_REMARK_CODE.Substring(0, 2)
            End If
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@drug_remark_code", dr.DRUG_REMARK_CODE))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@pa_no", dr.PA_NO))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@category", dr.CATEGORY))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", dr.SEQ))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@sigcode", dr.SIGCODE))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@sigtext", dr.SIGTEXT))

            cmd.ExecuteNonQuery()

            ' True means ExecuteNonQuery did not throw; the affected row count is not checked.
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes every drug row of the claim in one parameterized statement. A claim with no rows
    ''' still returns True.
    ''' </summary>
    Public Function DelTables_M_Drug(ByVal strECLAIM_NO As String) As Boolean
        Try
            Dim cmd As System.Data.Common.DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = "DELETE FROM M_DRUG WHERE ECLAIM_NO = @eclaim_no"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes all special diagnosis rows of a claim through built SQL. Errors are swallowed and
    ''' return False.
    ''' </summary>
    Public Function DelTables_M_SpecialDiag(ByVal strECLAIM_NO As String) As Boolean

        DelTables_M_SpecialDiag = False
        Try

            'สร้าง SQL StringBuilder
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_specialdiag ")
            _sqlBuilder.Append("WHERE ECLAIM_NO ='" & EscapeSqlLiteral(strECLAIM_NO) & "'")
            Lc_SQL = _sqlBuilder.ToString

            'ExecuteSQL
            Return CommExecuteTrans(Lc_SQL)

        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' The insert command is built by CreateInsertSpecialdiagCommand from the row. Failures are
    ''' passed to clsFunction.Log instead of a message box and reported as False.
    ''' </summary>
    Public Function InstTables_M_SpecialDiag(ByVal dr As EclaimDS.M_SPECIALDIAGRow) As Boolean
        Try
            ' Building the command sits inside the Try, so errors while creating it are logged and
            ' returned as False the same way as execution errors.
            Dim cmd As System.Data.Common.DbCommand = CreateInsertSpecialdiagCommand(dr)
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function


End Class
