' Writes e-claim detail rows and claim status changes to either an Access database (through OleDb)
' or a MySQL database, choosing the path from the configured database type each time. Row inserts
' and deletes go through commands obtained from the shared data-access object, while status
' updates and schema patches go through this class's own command and transaction fields.
' CommExecuteTrans wraps one statement in its own transaction. ExecutePatchTrans instead relies on
' a transaction opened by BeginTrans and closed by CommitTrans or RollbackTrans, so those calls
' must run in that order on the same connection. For Access, SQL that names a lookup table is
' rewritten to point into the separate lookup database file before it runs.
Imports System.Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common

Partial Public Class clsBusinessEntity

#Region "Update Tables"
    ''' <summary>
    ''' Inserts one special-diagnosis line for a claim. The four money fields go through CastDec
    ''' before binding, so the database receives numbers, while QTY and the other fields are bound
    ''' as the given strings. Any exception is logged and turns into a False result instead of
    ''' reaching the caller.
    ''' </summary>
    Public Function InstTables_M_SpecialDiag(ByVal strECLAIM_NO As String, ByVal strHCODE As String, _
                                          ByVal strGroup As String, ByVal strCODE As String, ByVal strName As String, _
                                           ByVal strUNIT As String, ByVal strQTY As String, ByVal strCOST As String, ByVal strRATECOST As String, ByVal strTOTPAY1 As String, ByVal strTOTCOPAY As String) As Boolean
        Dim Lc_Result As Boolean = False
        Try


            _sqlBuilder = New StringBuilder()
            _sqlBuilder.Append("INSERT INTO m_specialdiag (ECLAIM_NO,HCODE,DIAGGROUP,")
            _sqlBuilder.Append("CODE,DIAGNAME, UNIT, QTY, COST,")
            _sqlBuilder.Append("RATECOST,TOTPAY1,TOTCOPAY) values (@eclaim_no,@hcode,@diaggroup,@code,@diagname,@unit, @qty, @cost,@ratecost,@totpay1,@totcopay)")
            Dim cmd As System.Data.Common.DbCommand

            ' The command comes from the shared data-access object, so which connection and
            ' provider run it is decided there, not here.
            cmd = clsDataAccess.Lc_DataAcc.getCommand()
            cmd.CommandText = _sqlBuilder.ToString

            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", strECLAIM_NO))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", strHCODE))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@diaggroup", strGroup))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", strCODE))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@diagname", strName))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", strUNIT))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", strQTY))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", clsFunction.CastDec(strCOST)))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", clsFunction.CastDec(strRATECOST)))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", clsFunction.CastDec(strTOTPAY1)))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", clsFunction.CastDec(strTOTCOPAY)))
            cmd.ExecuteNonQuery()

            Lc_Result = True

        Catch ex As Exception
            clsFunction.Log(ex)
            Lc_Result = False
        End Try


        Return Lc_Result

    End Function

    ''' <summary>
    ''' Removes every intensive-care row for the claim number, so inserting the claim's rows
    ''' afterwards replaces its set instead of adding duplicates. Errors are not caught here.
    ''' </summary>
    Public Function DelTable_M_Icu(ByVal eclaim_no As String) As Boolean
        Dim cmd As System.Data.Common.DbCommand
        cmd = clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = "delete from m_intensive_care_units where eclaim_no = @eclaim_no"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", eclaim_no))
        cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Inserts one intensive-care line from an instrument row. It binds the same fields as the
    ''' medical-supply insert plus HOSPITEL, but not USE_STATUS or SEQ. The four money fields are
    ''' converted with CastDec, and the rest are bound as the row holds them.
    ''' </summary>
    Public Function InstTables_M_Icu(ByVal dr As EclaimDS.M_INSTRUMENTRow) As Boolean
        Dim cmd As System.Data.Common.DbCommand
        cmd = clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = "insert into m_intensive_care_units (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,HOSPITEL) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@HOSPITEL)"

        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", clsFunction.CastDec(dr.COST)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", clsFunction.CastDec(dr.RATECOST)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", clsFunction.CastDec(dr.TOTPAY1)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", clsFunction.CastDec(dr.TOTCOPAY)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HOSPITEL", dr.HOSPITEL))
        cmd.ExecuteNonQuery()

    End Function

    ''' <summary>
    ''' Removes every medical-supply row for the claim number. This is the counterpart of
    ''' InstTables_M_MedSupply, and errors propagate to the caller.
    ''' </summary>
    Public Function DelTable_M_MedSupply(ByVal eclaim_no As String) As Boolean
        Dim cmd As System.Data.Common.DbCommand
        cmd = clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = "delete from m_medical_supplies where eclaim_no = @eclaim_no"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", eclaim_no))
        cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Inserts one medical-supply line from an instrument row, adding USE_STATUS and SEQ to the
    ''' common columns. Like the intensive-care insert, it lets any database exception propagate.
    ''' </summary>
    Public Function InstTables_M_MedSupply(ByVal dr As EclaimDS.M_INSTRUMENTRow) As Boolean
        Dim cmd As System.Data.Common.DbCommand
        cmd = clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = "insert into m_medical_supplies (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,use_status,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@use_status,@seq)"

        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", clsFunction.CastDec(dr.COST)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", clsFunction.CastDec(dr.RATECOST)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", clsFunction.CastDec(dr.TOTPAY1)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", clsFunction.CastDec(dr.TOTCOPAY)))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@use_status", dr.USE_STATUS))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        cmd.ExecuteNonQuery()
    End Function

    ''' <summary>
    ''' Sets STATUS and epac_id on the registration row matching all four keys: claim number, HN,
    ''' admission date and admission time. If no row matches, nothing changes and the result is
    ''' still True.
    ''' </summary>
    Public Function ePac(ByVal strEclaimNo As String, ByVal strHN As String, ByVal strDateAdm As String, _
            ByVal strTimeAdm As String, _
                ByVal strStatus As String, ByVal strEpacId As String) As Boolean
        Dim Lc_Result As Boolean = False
        Try

            _sqlBuilder = New StringBuilder()
            _sqlBuilder.Append("UPDATE m_registerdata")
            _sqlBuilder.Append(" SET STATUS = @p0")
            _sqlBuilder.Append(" , epac_id = @p1")
            _sqlBuilder.Append(" WHERE EClaim_No=@p2")
            _sqlBuilder.Append(" AND HN=@p3")
            _sqlBuilder.Append(" AND DATEADM=@p4")
            _sqlBuilder.Append(" AND TIMEADM=@p5")
            ' The SQL is kept in the shared Lc_SQL field rather than a local variable, so it holds
            ' the last statement built by this class.
            Lc_SQL = _sqlBuilder.ToString()

            ' CommExecuteTrans binds values by position as @p0, @p1 and so on. The argument order
            ' here (status, epac id, claim, HN, date, time) must therefore match the placeholder
            ' numbers in the SQL above. A database failure comes back as False from that call.
            Lc_Result = CommExecuteTrans(Lc_SQL, strStatus, strEpacId, strEclaimNo, strHN, strDateAdm, strTimeAdm)

        Catch ex As Exception

        End Try

        Return Lc_Result
    End Function

    Public Function eAppeal(ByVal tran_id As String, ByVal strStatus As String, ByVal strEpacId As String) As Boolean
        Dim Lc_Result As Boolean = False
        Try
            ' Only rows whose status is '4' are updated, so calling this again after the status
            ' has changed does nothing.
            Lc_SQL = "update m_registerdata set status=@p0 ,epac_id=@p1 where tran_id=@p2 and status='4'"
            Lc_Result = CommExecuteTrans(Lc_SQL, strStatus, strEpacId, tran_id)

        Catch ex As Exception

        End Try
        Return Lc_Result
    End Function

    ''' <summary>
    ''' Moves a claim whose status is '6' or '7' back to '4'. Rows with any other status are left
    ''' alone. A blank claim number returns False without touching the database.
    ''' </summary>
    Public Function RollBackEA(ByVal eclaim_no As String) As Boolean
        Dim Lc_Result As Boolean = False
        Try
            ' If eclaim_no is Nothing, Trim throws, the empty Catch absorbs it, and the result is
            ' False.
            If eclaim_no.Trim = "" Then
                Exit Function
            End If
            _sqlBuilder = New StringBuilder()
            _sqlBuilder.Append("update m_registerdata set status = '4' where status in ('6','7') ")
            _sqlBuilder.Append(" and eclaim_no = @p0")
            Lc_SQL = _sqlBuilder.ToString()

            Lc_Result = CommExecuteTrans(Lc_SQL, eclaim_no)

        Catch ex As Exception

        End Try

        Return Lc_Result
    End Function

    ''' <summary>
    ''' Writes the new lookup version only when TypeDB is "1" and the given version compares greater
    ''' than the cached lookupVersion. The comparison is between strings, not numbers. The cached
    ''' value in clsDataAccess is not changed here.
    ''' </summary>
    Public Sub UpdateLookupVerion(ByVal version As String)
        If clsDataAccess.Lc_DataAcc.TypeDB = "1" And version > clsDataAccess.lookupVersion Then
            CommExecuteTrans("Update l_lookupversion set version = @p0", version)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Runs one parameterised statement inside its own transaction and commits it. The result is
    ''' True on success. It is False if the connection cannot be obtained or the statement fails; in
    ''' the failure case a message box shows the error and SQL, and a rollback is attempted.
    ''' </summary>
    Private Function CommExecuteTrans(ByVal SqlStr As String, ByVal ParamArray Values() As String) As Boolean
        Dim Lc_Result As Boolean = False
        Try
            ' For any non-MySQL database, each lookup-table name from lookuplist found with a
            ' space on both sides is prefixed with the lookup database's path in brackets. For
            ' example, with G_DBPathName "C:\data\e.mdb", " L_X " becomes " [C:\data\<lookup
            ' name>].L_X ". Only the first occurrence of each name is prefixed. Because the SQL is
            ' upper-cased before the search, the list entries must be upper case to match.
            If clsDataAccess.Lc_DataAcc.TypeDBValue <> eClaimDBType.MySQL Then
                Dim DBPathName As String = clsDataAccess.G_DBPathName
                DBPathName = DBPathName.Substring(0, DBPathName.LastIndexOf("\") + 1)
                ' The trailing space lets a table name at the very end of the statement still
                ' match the " name " pattern.
                SqlStr = SqlStr & " "
                For Each l As String In clsDataAccess.lookuplist
                    If SqlStr.ToUpper.Contains(" " & l & " ") Then
                        SqlStr = SqlStr.Insert(SqlStr.ToUpper.IndexOf(" " & l & " ") + 1, "[" & DBPathName & clsDataAccess.DB_LookupName & "].")
                    End If
                Next
            End If


            ' A False from getDB_Conn ends the call with False before any transaction is opened.
            If clsDataAccess.Lc_DataAcc.getDB_Conn() = False Then
                Lc_Result = False
            Else


                If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                    _oleDbTransaction = clsDataAccess.G_ConnMDB.BeginTransaction()
                    Lc_myComm = New OleDbCommand
                    Lc_myComm.Transaction = _oleDbTransaction

                    With Lc_myComm
                        .CommandText = SqlStr
                        .CommandType = Data.CommandType.Text
                        .Connection = clsDataAccess.G_ConnMDB
                        For i As Integer = 0 To Values.Length - 1
                            ' Nothing becomes an empty string so every placeholder receives a
                            ' value. With OleDb, parameters are matched by position rather than
                            ' name, so the loop order is what counts.
                            .Parameters.AddWithValue("@p" & i, If(Values(i), ""))
                        Next
                        .ExecuteNonQuery()
                    End With

                    _oleDbTransaction.Commit()

                ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then

                    ' This branch mirrors the Access one on the MySQL connection. There, the "@p"
                    ' names are matched by name.
                    Lc_myTr_MySql = clsDataAccess.G_ConnMySql.BeginTransaction
                    Lc_myComm_MySql = New MySqlCommand
                    Lc_myComm_MySql.Transaction = Lc_myTr_MySql


                    With Lc_myComm_MySql
                        .CommandText = SqlStr
                        .CommandType = Data.CommandType.Text
                        .Connection = clsDataAccess.G_ConnMySql
                        For i As Integer = 0 To Values.Length - 1
                            .Parameters.AddWithValue("@p" & i, If(Values(i), ""))
                        Next
                        .ExecuteNonQuery()
                    End With

                    Lc_myTr_MySql.Commit()

                End If
                Lc_Result = True
            End If
        Catch ex As Exception
            ' The shared rollback is wrapped in its own Try, so an error while rolling back is
            ' ignored and the method still returns False.
            MsgBox(ex.Message & vbCrLf & SqlStr)
            Try
                If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                    _oleDbTransaction.Rollback()
                Else
                    Lc_myTr_MySql.Rollback()
                End If
            Catch ex1 As Exception

            End Try

        Finally
            ' Only the command field for the active database type is disposed and cleared, so the
            ' next call starts with a fresh command.
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                If Not Lc_myComm Is Nothing Then
                    Lc_myComm.Dispose()
                End If
                Lc_myComm = Nothing
            Else
                If Not Lc_myComm_MySql Is Nothing Then
                    Lc_myComm_MySql.Dispose()
                End If
                Lc_myComm_MySql = Nothing
            End If
        End Try

        Return Lc_Result

    End Function

    ''' <summary>
    ''' Runs a patch statement directly, with no transaction and no parameters. For non-MySQL
    ''' databases it also resets the global G_DBPathName to the database folder plus DB_EclaimName,
    ''' and this change persists after the call.
    ''' </summary>
    Public Function ExecutePatch(ByVal SqlStr As String, ByVal version As String) As Boolean
        Dim Lc_Result As Boolean = False
        Try
            If clsDataAccess.Lc_DataAcc.TypeDBValue <> eClaimDBType.MySQL Then
                Dim DBPathName As String = clsDataAccess.G_DBPathName
                DBPathName = DBPathName.Substring(0, DBPathName.LastIndexOf("\") + 1)
                clsDataAccess.G_DBPathName = DBPathName & clsDataAccess.DB_EclaimName
                SqlStr = SqlStr & " "
                For Each l As String In clsDataAccess.lookuplist
                    If SqlStr.ToUpper.Contains(" " & l & " ") Then
                        ' When a lookup table is referenced but the given version is not greater
                        ' than lookupVersion, the method returns True without running anything.
                        ' Callers therefore cannot tell a skipped patch from an applied one.
                        If version > clsDataAccess.lookupVersion Then
                            SqlStr = SqlStr.Insert(SqlStr.ToUpper.IndexOf(" " & l & " ") + 1, "[" & DBPathName & clsDataAccess.DB_LookupName & "].")
                        Else
                            Return True
                        End If

                    End If
                Next
            End If


            If clsDataAccess.Lc_DataAcc.getDB_Conn() = False Then
                Lc_Result = False
            Else
                If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                    Lc_myComm = New OleDbCommand
                    With Lc_myComm
                        .CommandText = SqlStr
                        .CommandType = Data.CommandType.Text
                        .Connection = clsDataAccess.G_ConnMDB
                        .ExecuteNonQuery()
                    End With
                ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then

                    Lc_myComm_MySql = New MySqlCommand

                    With Lc_myComm_MySql
                        .CommandText = SqlStr
                        .CommandType = Data.CommandType.Text
                        .Connection = clsDataAccess.G_ConnMySql
                        .ExecuteNonQuery()
                    End With

                End If
                Lc_Result = True
            End If
        Catch ex As Exception
            ' On failure the error is shown and the result stays False. The Finally block still
            ' disposes the command.
            MsgBox(ex.Message & vbCrLf & SqlStr)

        Finally
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                If Not Lc_myComm Is Nothing Then
                    Lc_myComm.Dispose()
                End If
                Lc_myComm = Nothing
            Else
                If Not Lc_myComm_MySql Is Nothing Then
                    Lc_myComm_MySql.Dispose()
                End If
                Lc_myComm_MySql = Nothing
            End If
        End Try

        Return Lc_Result
    End Function

    ''' <summary>
    ''' Runs a patch statement inside the transaction opened earlier by BeginTrans; it neither opens
    ''' nor commits one itself. A failure returns False and leaves the transaction open, so the
    ''' caller must then call RollbackTrans. The same path rewriting and version skip as
    ''' ExecutePatch apply.
    ''' </summary>
    Public Function ExecutePatchTrans(ByVal SqlStr As String, ByVal version As String) As Boolean
        Dim Lc_Result As Boolean = False
        Try
            If clsDataAccess.Lc_DataAcc.TypeDBValue <> eClaimDBType.MySQL Then
                Dim DBPathName As String = clsDataAccess.G_DBPathName
                DBPathName = DBPathName.Substring(0, DBPathName.LastIndexOf("\") + 1)
                clsDataAccess.G_DBPathName = DBPathName & clsDataAccess.DB_EclaimName
                SqlStr = SqlStr & " "
                For Each l As String In clsDataAccess.lookuplist
                    If SqlStr.ToUpper.Contains(" " & l & " ") Then
                        If version > clsDataAccess.lookupVersion Then
                            SqlStr = SqlStr.Insert(SqlStr.ToUpper.IndexOf(" " & l & " ") + 1, "[" & DBPathName & clsDataAccess.DB_LookupName & "].")
                        Else
                            Return True
                        End If

                    End If
                Next
            End If


            If clsDataAccess.Lc_DataAcc.getDB_Conn() = False Then
                Lc_Result = False
            Else
                If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                    ' The command is not disposed here. CommitTrans or RollbackTrans dispose the
                    ' last one created.
                    Lc_myComm = New OleDbCommand
                    ' Binding to the shared _oleDbTransaction means nothing is permanent until
                    ' CommitTrans. If BeginTrans was not called, this field holds whatever
                    ' transaction was last assigned.
                    Lc_myComm.Transaction = _oleDbTransaction
                    With Lc_myComm
                        .CommandText = SqlStr
                        .CommandType = Data.CommandType.Text
                        .Connection = clsDataAccess.G_ConnMDB
                        .ExecuteNonQuery()
                    End With
                ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then

                    Lc_myComm_MySql = New MySqlCommand
                    Lc_myComm_MySql.Transaction = Lc_myTr_MySql

                    With Lc_myComm_MySql
                        .CommandText = SqlStr
                        .CommandType = Data.CommandType.Text
                        .Connection = clsDataAccess.G_ConnMySql
                        .ExecuteNonQuery()
                    End With

                End If
                Lc_Result = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & SqlStr)
            Lc_Result = False
        End Try

        Return Lc_Result
    End Function

    ''' <summary>
    ''' Opens the shared transaction that ExecutePatchTrans uses. Any database type other than
    ''' Access is handled as MySQL.
    ''' </summary>
    Public Function BeginTrans() As Boolean
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
            _oleDbTransaction = clsDataAccess.G_ConnMDB.BeginTransaction()
        Else
            Lc_myTr_MySql = clsDataAccess.G_ConnMySql.BeginTransaction
        End If
    End Function

    ''' <summary>
    ''' Commits the shared transaction and then disposes and clears the last command created for the
    ''' active database type.
    ''' </summary>
    Public Function CommitTrans() As Boolean
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
            _oleDbTransaction.Commit()
            If Not Lc_myComm Is Nothing Then
                Lc_myComm.Dispose()
            End If
            Lc_myComm = Nothing
        Else
            Lc_myTr_MySql.Commit()
            If Not Lc_myComm_MySql Is Nothing Then
                Lc_myComm_MySql.Dispose()
            End If
            Lc_myComm_MySql = Nothing
        End If
    End Function

    ''' <summary>
    ''' Discards the shared transaction's work and then releases the last command, in the same way
    ''' as CommitTrans.
    ''' </summary>
    Public Function RollbackTrans() As Boolean
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
            _oleDbTransaction.Rollback()
            If Not Lc_myComm Is Nothing Then
                Lc_myComm.Dispose()
            End If
            Lc_myComm = Nothing
        Else
            Lc_myTr_MySql.Rollback()
            If Not Lc_myComm_MySql Is Nothing Then
                Lc_myComm_MySql.Dispose()
            End If
            Lc_myComm_MySql = Nothing
        End If
    End Function

    ''' <summary>
    ''' Produces an SQL literal: Nothing or blank gives the keyword null, and any other value is
    ''' trimmed and wrapped in single quotes. For example, " 12 " gives '12'.
    ''' </summary>
    Private Function nvl(ByVal val As String) As String
        If val Is Nothing OrElse val.Trim() = "" Then
            Return "null"
        End If
        Return "'" & val.Trim() & "'"
    End Function


    ''' <summary>
    ''' Does the same as nvl but adds a trailing comma, for building a value list one item at a
    ''' time.
    ''' </summary>
    Private Function AppendSql(ByVal val As String) As String
        If val Is Nothing OrElse val.Trim() = "" Then
            Return "null,"
        End If
        Return "'" & val.Trim() & "',"
    End Function

    ''' <summary>
    ''' Ends a value list by closing the parenthesis. Unlike AppendSql, the quoted value is not
    ''' trimmed, and val must not be Nothing because Trim is called on it.
    ''' </summary>
    Private Function AppendLastSql(ByVal val As String) As String
        If val.Trim() = "" Then
            Return "null)"
        End If
        Return "'" & val & "')"
    End Function

    ''' <summary>
    ''' Formats a date as an SQL literal. Date.MinValue is treated as "no date" and gives null.
    ''' </summary>
    Private Function AppendSqlDate(ByVal var As Date) As String
        If var.CompareTo(Date.MinValue) = 0 Then
            Return "null"
        End If

        ' Years below 1800 are shifted forward by 543. For example, 15 March 1990 becomes
        ' "#2533-03-15#" for Access and '2533-03-15' for MySQL.
        If var.Year < 1800 Then
            var = var.AddYears(543)
        End If

        ' Access needs dates wrapped in # characters, while MySQL takes a quoted string. Both use
        ' year-month-day order.
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
            Return "#" & var.Year & var.ToString("-MM-dd") & "#"
        ElseIf clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
            Return "'" & var.Year & var.ToString("-MM-dd") & "'"
        End If
    End Function

End Class
