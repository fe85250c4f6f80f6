Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports System.Text
Imports System.Data.Common

Partial Public Class clsBusinessEntity

#Region "30.update_username"

    ''' <summary>
    ''' Writes ontimes for the l_username row matching both UserName and aid, and returns whatever
    ''' CommExecuteTrans reports for the built statement.
    ''' </summary>
    Public Function Update_TUsername(ByVal strOntimes As String, ByVal strUsername As String, ByVal strUserid As String) As Boolean
        Dim bolRet As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            ' Any non-empty strOntimes is stored as quoted text. An empty string goes to the
            ' branch that writes SQL null, and so does Nothing, because VB string equality treats
            ' Nothing as "".
            If strOntimes <> "" Then
                _sqlBuilder.Append("UPDATE  l_username")
                _sqlBuilder.Append(" SET ontimes='" & EscapeSqlValue(strOntimes) & "'")
                _sqlBuilder.Append(" WHERE (UserName='" & EscapeSqlValue(strUsername) & "')")
                _sqlBuilder.Append(" AND (aid='" & EscapeSqlValue(strUserid) & "')")
            ElseIf strOntimes = "" Then
                _sqlBuilder.Append("UPDATE  l_username")
                _sqlBuilder.Append(" SET ontimes=null ")
                _sqlBuilder.Append(" WHERE (UserName='" & EscapeSqlValue(strUsername) & "')")
                _sqlBuilder.Append(" AND (aid='" & EscapeSqlValue(strUserid) & "')")
            End If
            ' Lc_SQL and _sqlBuilder are class fields shared by these methods, so each one
            ' rebuilds the builder first and leaves its last statement text in Lc_SQL after the
            ' call.
            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
            ' Any exception while building or executing is logged and swallowed, so the caller
            ' sees only the False default.
            clsFunction.Log(ex)
        End Try
        Return bolRet
    End Function
    ''' <summary>
    ''' Filters on USERNAME alone, with no aid condition, so every l_username row carrying that user
    ''' name gets the new AUTH value.
    ''' </summary>
    Public Function UpdateRole(ByVal istrRole As String, ByVal istrUsername As String) As Boolean
        Dim bolRet As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("UPDATE l_username SET AUTH='" & EscapeSqlValue(istrRole) & "' WHERE USERNAME='" & EscapeSqlValue(istrUsername) & "'")
            Lc_SQL = _sqlBuilder.ToString
            ' An exception skips this assignment and ends in the empty Catch without logging, so
            ' the method returns False.
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return bolRet
    End Function
#End Region
#Region "48.update_IsnormalUsername"
    ''' <summary>
    ''' Sets a new password and stamps ontimes with the current time, for the row that matches both
    ''' user name and aid.
    ''' </summary>
    Public Function Update_StatusUsername(ByVal strUsername As String, ByVal strPwdNew As String, ByVal strUserid As String) As Boolean
        Dim bolRet As Boolean = False
        Dim strOntimes As String = ""
        Try
            _sqlBuilder = New StringBuilder
            ' DateTime.Now.ToString formats with the current culture's date and time pattern, so
            ' the text written to ontimes depends on the machine's regional settings.
            strOntimes = DateTime.Now.ToString
            _sqlBuilder.Append("UPDATE l_username")
            _sqlBuilder.Append(" SET Passwords='" & EscapeSqlValue(strPwdNew) & "',")
            _sqlBuilder.Append(" ontimes='" & strOntimes & "'")
            _sqlBuilder.Append(" WHERE (UserName='" & EscapeSqlValue(strUsername) & "' )")
            _sqlBuilder.Append(" and (aid ='" & EscapeSqlValue(strUserid) & "')")
            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return bolRet
    End Function
    ''' <summary>
    ''' The row is matched on both UserName and the stored Passwords value. A wrong password matches
    ''' no row, and the result then comes only from what CommExecuteTrans reports.
    ''' </summary>
    Public Function Update_IsnormalUsername(ByVal strUsername As String, ByVal strPwd As String, ByVal strIsNormal As String) As Boolean
        Dim bolRet As Boolean = False
        Dim strOntimes As String = ""
        Try
            _sqlBuilder = New StringBuilder
            strOntimes = DateTime.Now.ToString
            _sqlBuilder.Append("UPDATE  l_username")
            _sqlBuilder.Append(" SET IsNormal='" & EscapeSqlValue(strIsNormal) & "'")
            _sqlBuilder.Append(" WHERE (UserName='" & EscapeSqlValue(strUsername) & "')")
            _sqlBuilder.Append(" AND (Passwords='" & EscapeSqlValue(strPwd) & "')")
            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return bolRet
    End Function
#End Region
#Region "34.insert_tables"

    ''' <summary>
    ''' Inserts one l_username row. Each argument maps by position to the six columns named on the
    ''' next line, and any empty argument is written as SQL null instead of ''.
    ''' </summary>
    Public Function InstTables_TUsername(ByVal strAID As String, ByVal strUserName As String, ByVal strPasswords As String, ByVal strAuth As String, ByVal strIsNormal As String, ByVal strONTIMES As String) As Boolean
        Dim bolRet As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO l_username (AID,UserName,Passwords,Auth,IsNormal,ONTIMES)")
            ' Every value appends its own trailing comma, and only the last one closes the list.
            ' With all six arguments empty, the text becomes VALUES
            ' (null,null,null,null,null,null).
            If strAID = "" Then
                _sqlBuilder.Append(" VALUES (null,")
            Else
                _sqlBuilder.Append(" VALUES ('" & EscapeSqlValue(strAID) & "',")
            End If
            If strUserName = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strUserName) & "',")
            End If

            If strPasswords = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strPasswords) & "',")
            End If

            If strAuth = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strAuth) & "',")
            End If

            If strIsNormal = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strIsNormal) & "',")
            End If

            If strONTIMES = "" Then
                ' This is the last value, so both branches end with ')' instead of a comma.
                _sqlBuilder.Append("null)")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strONTIMES) & "')")
            End If

            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return bolRet
    End Function
#End Region
#Region "09.inst_M_Services"

    ''' <summary>
    ''' Inserts one m_serviceother row with ten columns. ECLAIM_NO and HCODE become null when empty,
    ''' and the remaining values are written as quoted text.
    ''' </summary>
    Public Function InstTables_M_Serviceother(ByVal strECLAIM_NO As String, ByVal strHCODE As String, ByVal strCODE As String, ByVal strUNIT As String, ByVal strQTY As String, ByVal strCOST As String, ByVal strRATECOST As String, ByVal strTOTPAY1 As String, ByVal strTOTCOPAY As String, ByVal strDay As String) As Boolean
        Dim bolRet As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO m_serviceother (ECLAIM_NO,HCODE,")
            _sqlBuilder.Append("CODE, UNIT, QTY, COST,")
            _sqlBuilder.Append("RATECOST,TOTPAY1,TOTCOPAY,DAY_MORPHINE )")

            If strECLAIM_NO = "" Then
                _sqlBuilder.Append(" VALUES (null,")
            Else
                _sqlBuilder.Append(" VALUES ('" & EscapeSqlValue(strECLAIM_NO) & "',")
            End If
            If strHCODE = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strHCODE) & "',")
            End If

            ' CODE, UNIT and QTY have no empty check, so an empty argument is stored as '' rather
            ' than null.
            _sqlBuilder.Append("'" & EscapeSqlValue(strCODE) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strUNIT) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strQTY) & "',")

            ' An empty COST is written as a single space, giving ' ' rather than '' or null.
            ' RATECOST gets the same treatment below.
            If strCOST = "" Then
                strCOST = " "
            End If

            _sqlBuilder.Append("'" & EscapeSqlValue(strCOST) & "',")

            If strRATECOST = "" Then
                strRATECOST = " "
            End If
            _sqlBuilder.Append("'" & EscapeSqlValue(strRATECOST) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strTOTPAY1) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strTOTCOPAY) & "',")
            ' Column ten, DAY_MORPHINE, gets its text from AppendLastSql. The string built so far
            ' ends with a comma and has no closing parenthesis, so that text must finish the
            ' VALUES list.
            _sqlBuilder.Append(AppendLastSql(strDay))
            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return bolRet
    End Function
    ''' <summary>
    ''' Removes every m_serviceother row for the claim number. The returned value is whatever
    ''' CommExecuteTrans gives.
    ''' </summary>
    Public Function DelTables_M_ServiceOther(ByVal strECLAIM_NO As String) As Boolean
        Dim bolRet As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_serviceother ")
            _sqlBuilder.Append("WHERE ECLAIM_NO ='" & EscapeSqlValue(strECLAIM_NO) & "'")
            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return bolRet
    End Function
#End Region
#Region "13.instrement"
    ''' <summary>
    ''' Passes String.Empty for the eight extra instrument fields, so the longer overload writes
    ''' those columns as null. When strSn is omitted, it defaults to "" and is also written as null.
    ''' </summary>
    Public Function InstTables_M_Instrument(ByVal strECLAIM_NO As String, ByVal strHCODE As String, ByVal strCODE As String, ByVal strUNIT As String, ByVal strQTY As String, ByVal strCOST As String, ByVal strRATECOST As String, ByVal strTOTPAY1 As String, ByVal strTOTCOPAY As String, ByVal strCHOICE As String, Optional ByVal strSn As String = "") As Boolean
        Dim bolRet As Boolean
        bolRet = InstTables_M_Instrument(strECLAIM_NO, strHCODE, strCODE, strUNIT, strQTY, strCOST, strRATECOST, strTOTPAY1, strTOTCOPAY, strCHOICE, strSn, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty, String.Empty)
        Return bolRet
    End Function
    ''' <summary>
    ''' Inserts one m_instrument row with nineteen columns. ECLAIM_NO, HCODE, CHOICE, instrumentsn
    ''' and the eight trailing fields become null when empty. CODE, UNIT, QTY, RATECOST, TOTPAY1 and
    ''' TOTCOPAY are always quoted.
    ''' </summary>
    Public Function InstTables_M_Instrument(ByVal strECLAIM_NO As String, ByVal strHCODE As String, ByVal strCODE As String, ByVal strUNIT As String, ByVal strQTY As String, ByVal strCOST As String, ByVal strRATECOST As String, ByVal strTOTPAY1 As String, ByVal strTOTCOPAY As String, ByVal strCHOICE As String, ByVal strSn As String, ByVal str_type As String, ByVal str_announce_type As String, ByVal str_side As String, ByVal str_company_id As String, ByVal str_model_id As String, ByVal str_lot_no As String, ByVal str_company_name As String, ByVal str_model_name As String) As Boolean
        Dim bolRet As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("INSERT INTO m_instrument (ECLAIM_NO,")
            _sqlBuilder.Append("HCODE, CODE, UNIT, QTY, COST,")
            _sqlBuilder.Append("RATECOST,TOTPAY1,TOTCOPAY,CHOICE,instrumentsn,INST_TYPE,ANNOUNCE_TYPE,SIDE,MODEL_CODE,COMPANY_ID,LOT,COMPANY_NAME,MODEL_NAME)")

            If strECLAIM_NO = "" Then
                _sqlBuilder.Append(" VALUES (null,")
            Else
                _sqlBuilder.Append(" VALUES ('" & EscapeSqlValue(strECLAIM_NO) & "',")
            End If
            If strHCODE = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strHCODE) & "',")
            End If


            _sqlBuilder.Append("'" & EscapeSqlValue(strCODE) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strUNIT) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strQTY) & "',")

            ' Only COST gets the single-space substitution here. An empty RATECOST is stored as
            ' '', unlike in InstTables_M_Serviceother.
            If strCOST = "" Then
                strCOST = " "
            End If

            _sqlBuilder.Append("'" & EscapeSqlValue(strCOST) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strRATECOST) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strTOTPAY1) & "',")
            _sqlBuilder.Append("'" & EscapeSqlValue(strTOTCOPAY) & "',")
            If strCHOICE = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strCHOICE) & "',")
            End If
            'strSn
            If strSn = "" Then
                _sqlBuilder.Append("null,")
            Else
                _sqlBuilder.Append("'" & EscapeSqlValue(strSn) & "',")
            End If
            ' Each If() repeats the empty-to-null rule in one line and keeps the trailing comma
            ' inside both branches.
            _sqlBuilder.Append(If(str_type = String.Empty, "null,", "'" & EscapeSqlValue(str_type) & "',"))
            _sqlBuilder.Append(If(str_announce_type = String.Empty, "null,", "'" & EscapeSqlValue(str_announce_type) & "',"))
            _sqlBuilder.Append(If(str_side = String.Empty, "null,", "'" & EscapeSqlValue(str_side) & "',"))
            ' The column list names MODEL_CODE before COMPANY_ID, so str_model_id is appended
            ' ahead of str_company_id even though the parameters arrive in the opposite order.
            ' Swapping these lines would store each value in the other column.
            _sqlBuilder.Append(If(str_model_id = String.Empty, "null,", "'" & EscapeSqlValue(str_model_id) & "',"))
            _sqlBuilder.Append(If(str_company_id = String.Empty, "null,", "'" & EscapeSqlValue(str_company_id) & "',"))
            _sqlBuilder.Append(If(str_lot_no = String.Empty, "null,", "'" & EscapeSqlValue(str_lot_no) & "',"))
            _sqlBuilder.Append(If(str_company_name = String.Empty, "null,", "'" & EscapeSqlValue(str_company_name) & "',"))
            ' Both branches close the VALUES list, because MODEL_NAME is the last column.
            _sqlBuilder.Append(If(str_model_name = String.Empty, "null)", "'" & EscapeSqlValue(str_model_name) & "')"))
            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return bolRet
    End Function
    Public Function DelTables_M_Instrument(ByVal strECLAIM_NO As String) As Boolean
        Dim bolRet As Boolean = False
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("DELETE FROM m_instrument ")
            _sqlBuilder.Append("WHERE ECLAIM_NO ='" & EscapeSqlValue(strECLAIM_NO) & "'")
            Lc_SQL = _sqlBuilder.ToString
            bolRet = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception
        End Try
        Return bolRet
    End Function
    ''' <summary>
    ''' There is no Try here, so any error from building or executing the command reaches the
    ''' caller. Reaching the return means ExecuteNonQuery finished, whatever row count it gave.
    ''' </summary>
    Public Function InsSev6(ByVal dr As EclaimDS.M_SEV6Row) As Boolean
        Dim bolRet As Boolean
        Dim Lc_Cmd As DbCommand = CreateInsertSev6Command(dr)
        Lc_Cmd.ExecuteNonQuery()
        bolRet = True
        Return bolRet
    End Function
    Public Function DelSev6(ByVal strECLAIM_NO As String) As Boolean
        Try
            Dim cmd As DbCommand
            cmd = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "DELETE FROM m_sev6 WHERE ECLAIM_NO = @eclaim_no"
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.ExecuteNonQuery()
            ' True is returned even when zero rows matched. False comes only from an exception,
            ' which is logged first.
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as InsSev6, with the command produced by CreateInsertSev7Command. Errors
    ''' propagate to the caller.
    ''' </summary>
    Public Function InsSev7(ByVal dr As EclaimDS.M_SEV7Row) As Boolean
        Dim bolRet As Boolean
        Dim Lc_Cmd As DbCommand = CreateInsertSev7Command(dr)
        Lc_Cmd.ExecuteNonQuery()
        bolRet = True
        Return bolRet
    End Function
    ''' <summary>
    ''' Same parameterised delete as DelSev6, aimed at m_sev7.
    ''' </summary>
    Public Function DelSev7(ByVal strECLAIM_NO As String) As Boolean
        Try
            Dim cmd As DbCommand
            cmd = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "DELETE FROM m_sev7 WHERE ECLAIM_NO = @eclaim_no"
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as InsSev6, with the command produced by CreateInsertSev8Command.
    ''' </summary>
    Public Function InsSev8(ByVal dr As EclaimDS.M_SEV8Row) As Boolean
        Dim bolRet As Boolean
        Dim Lc_Cmd As DbCommand = CreateInsertSev8Command(dr)
        Lc_Cmd.ExecuteNonQuery()
        bolRet = True
        Return bolRet
    End Function
    ''' <summary>
    ''' Same parameterised delete as DelSev6, aimed at m_sev8.
    ''' </summary>
    Public Function DelSev8(ByVal strECLAIM_NO As String) As Boolean
        Try
            Dim cmd As DbCommand
            cmd = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "DELETE FROM m_sev8 WHERE ECLAIM_NO = @eclaim_no"
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Takes an M_INSTRUMENTRow, the same row type as InsSev15. Only the command builder differs
    ''' between the two.
    ''' </summary>
    Public Function InsSev13(ByVal dr As EclaimDS.M_INSTRUMENTRow) As Boolean
        Dim bolRet As Boolean
        Dim Lc_Cmd As DbCommand = CreateInsertSev13Command(dr)
        Lc_Cmd.ExecuteNonQuery()
        bolRet = True
        Return bolRet
    End Function
    Public Function DelSev13(ByVal strECLAIM_NO As String) As Boolean
        Try
            Dim cmd As DbCommand
            cmd = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "DELETE FROM m_sev13 WHERE ECLAIM_NO = @eclaim_no"
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same row type as InsSev13, but the command comes from CreateInsertSev15Command.
    ''' </summary>
    Public Function InsSev15(ByVal dr As EclaimDS.M_INSTRUMENTRow) As Boolean
        Dim bolRet As Boolean
        Dim Lc_Cmd As DbCommand = CreateInsertSev15Command(dr)
        Lc_Cmd.ExecuteNonQuery()
        bolRet = True
        Return bolRet
    End Function
    ''' <summary>
    ''' Same pattern as InsSev6, with the command produced by CreateInsertSev12Command.
    ''' </summary>
    Public Function InsSev12(ByVal dr As EclaimDS.M_SEV12Row) As Boolean
        Dim bolRet As Boolean
        Dim Lc_Cmd As DbCommand = CreateInsertSev12Command(dr)
        Lc_Cmd.ExecuteNonQuery()
        bolRet = True
        Return bolRet
    End Function
    ''' <summary>
    ''' Same parameterised delete as DelSev6, aimed at m_sev15.
    ''' </summary>
    Public Function DelSev15(ByVal strECLAIM_NO As String) As Boolean
        Try
            Dim cmd As DbCommand
            cmd = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "DELETE FROM m_sev15 WHERE ECLAIM_NO = @eclaim_no"
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same parameterised delete as DelSev6, aimed at m_sev12.
    ''' </summary>
    Public Function DelSev12(ByVal strECLAIM_NO As String) As Boolean
        Try
            Dim cmd As DbCommand
            cmd = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "DELETE FROM m_sev12 WHERE ECLAIM_NO = @eclaim_no"
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            clsFunction.Log(ex)
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Prepares a value for placement between single quotes in the string-built statements above.
    ''' It doubles each backslash and each single quote, so a\b'c becomes a\\b''c.
    ''' </summary>
    Private Shared Function EscapeSqlValue(ByVal value As String) As String
        ' Nothing is returned unchanged. When concatenated with quotes it acts as an empty string,
        ' so the callers produce ''.
        If value Is Nothing Then
            Return value
        End If
        ' Backslashes are doubled first. Reversing the order would have no effect here, since the
        ' quote replacement adds no backslashes, but the backslash replacement must run over the
        ' original text only once.
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

End Class
