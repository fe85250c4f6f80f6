' Builds the parameterised insert command for m_registerdata and loads query results into a
' DataSet, using an OleDb or MySQL adapter according to the configured database type. For the
' OleDb path, MapDBpath first rewrites the SQL so that lookup table names point into a lookup
' database stored in the same folder as the main database file. GetDataAdp opens the connection
' through getDB_Conn, fills the DataSet, and keeps the adapter and its command builder in the
' instance fields Lc_DataAdp and Lc_CommandBuilder, so the adapter for the most recent query stays
' on the object. Status or error text is left in Lc_Errmsg, and a Nothing result signals failure.
#Region " Option & Imports "

Option Strict Off

Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports System.Exception
Imports System.Transactions
Imports MySql.Data.MySqlClient

#End Region

Partial Public Class clsBusinessEntity

    ''' <summary>
    ''' Returns an unexecuted command whose parameters all start with a Nothing value; the caller
    ''' has to set each value before running it.
    ''' </summary>
    Private Function CreateInsertRegisterdataCommand() As DbCommand
        ' The column list and the VALUES placeholder list must stay in the same order and count,
        ' or values land in the wrong columns or the statement fails.
        Dim sqlStr As String
        'Add All Field
        sqlStr = "INSERT INTO m_registerdata (REP,TRAN_ID,ECLAIM_NO,HCODE,HN,AN,DATEADM, TIMEADM,DATEDSC,TIMEDSC," +
            "PERSON_TYPE,PID,IDTYPE,TITLES,FNAME,LNAME,DOB,SEX,WEIGHT,AGE,AGE_MM,MARRY_STATUS,NATIONS,OCCUPA,HMAIN,INSCL,MAININSCL," & vbCrLf &
                    "        PROHMAIN, PROZONE, DEMAND_CLAIM_OPD, DEMAND_CLAIM_IPD, CLAIMCODE, PROJCODE, REFER_STATUS, HMAIN_REFER_IN, REFER_IN_CAUSE, " +
                   "HMAIN_REFER_OUT, REFER_OUT_CAUSE, REFERCODE, DISCHS, DISCHT," & vbCrLf &
                    " LOS, SVCTYPE, UUC, AETYPE, AEDATE, AETIME, STATUS, PARENT_ECLAIM_NO, DATETIMEADJ, PDX, PDX_NAME, PDX_DRDX, " +
                    "SUMS_HC, SUMS_PPCOM, SUMS_SERVICEITEM, SOURCE, EPAC_ID, EXPORTDATE, ATTACHFILES, APPEAL_TYPE, DOCNO, DEPARTMENT_CODE," +
                    " DEPARTMENT_NAME, OWNRIGHTPID, OWNNAME, RELATE_INSCL, OPDSEQ, CONTRACT_TYPE, AESTATUS, ALERT_DATE, ALERT_TIME, NOTEDATE, " +
                    "FILENAME_SEND)  VALUES (@REP,@TRAN_ID,@ECLAIM_NO,@HCODE,@HN,@AN,@DATEADM,@TIMEADM,@DATEDSC,@TIMEDSC,@PERSON_TYPE,@PID,@IDTYPE" +
                    ",@TITLES,@FNAME,@LNAME,@DOB,@SEX,@WEIGHT,@AGE,@AGE_MM,@MARRY_STATUS,@NATIONS,@OCCUPA,@HMAIN,@INSCL,@MAININSCL,@PROHMAIN,@PROZONE" +
                    ",@DEMAND_CLAIM_OPD,@DEMAND_CLAIM_IPD,@CLAIMCODE,@PROJCODE,@REFER_STATUS,@HMAIN_REFER_IN,@REFER_IN_CAUSE,@HMAIN_REFER_OUT,@REFER_OUT_CAUSE" +
                    ",@REFERCODE,@DISCHS,@DISCHT,@LOS,@SVCTYPE,@UUC,@AETYPE,@AEDATE,@AETIME,@STATUS,@PARENT_ECLAIM_NO,@DATETIMEADJ,@PDX,@PDX_NAME,@PDX_DRDX" +
                    ",@SUMS_HC,@SUMS_PPCOM,@SUMS_SERVICEITEM,@SOURCE,@EPAC_ID,@EXPORTDATE,@ATTACHFILES,@APPEAL_TYPE,@DOCNO,@DEPARTMENT_CODE,@DEPARTMENT_NAME" +
                    ",@OWNRIGHTPID,@OWNNAME,@RELATE_INSCL,@OPDSEQ,@CONTRACT_TYPE,@AESTATUS,@ALERT_DATE,@ALERT_TIME,@NOTEDATE,@FILENAME_SEND)"
        ' The command comes from the shared data access object, so it runs against whatever
        ' connection that object supplies.
        Dim Cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        Cmd.CommandText = sqlStr
        'Add All Fields
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REP", Nothing))
        ' Parameters are added in the same order as the placeholders; OleDb binds by position
        ' rather than by name, so any column added to the SQL needs its parameter inserted at the
        ' matching place.
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TRAN_ID", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ECLAIM_NO", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HCODE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HN", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AN", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEADM", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEADM", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATEDSC", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TIMEDSC", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PERSON_TYPE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PID", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@IDTYPE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TITLES", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@FNAME", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LNAME", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOB", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SEX", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@WEIGHT", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AGE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AGE_MM", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MARRY_STATUS", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NATIONS", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OCCUPA", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@INSCL", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MAININSCL", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROHMAIN", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROZONE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEMAND_CLAIM_OPD", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEMAND_CLAIM_IPD", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CLAIMCODE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PROJCODE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_STATUS", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_IN", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_IN_CAUSE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HMAIN_REFER_OUT", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFER_OUT_CAUSE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@REFERCODE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHS", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DISCHT", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LOS", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SVCTYPE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@UUC", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AETYPE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AEDATE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AETIME", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@STATUS", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PARENT_ECLAIM_NO", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DATETIMEADJ", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX_NAME", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@PDX_DRDX", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_HC", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_PPCOM", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SUMS_SERVICEITEM", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@SOURCE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@EPAC_ID", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@EXPORTDATE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ATTACHFILES", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@APPEAL_TYPE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DOCNO", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEPARTMENT_CODE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@DEPARTMENT_NAME", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNRIGHTPID", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OWNNAME", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@RELATE_INSCL", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@OPDSEQ", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CONTRACT_TYPE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@AESTATUS", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ALERT_DATE", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ALERT_TIME", Nothing))
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NOTEDATE", Nothing))
        ' This is the last placeholder in the VALUES list, so new columns appended to the SQL get
        ' their parameter after this line.
        Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@FILENAME_SEND", Nothing))
        Return Cmd
    End Function


    ' Get Data From SQL Statement
    Private Function GetDataAdp(ByVal SqlStr As String, ByVal TbName As String) As DataSet

        ' Starts as an empty DataSet; every failure path replaces it with Nothing, so callers must
        ' test for Nothing before use.
        Dim Lc_DataSet As New DataSet
        Try
            ' Only non-MySQL SQL is rewritten with the lookup database path; MySQL text is passed
            ' through unchanged.
            If Not clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                SqlStr = MapDBpath(SqlStr)
            End If
            ' If no connection can be opened, nothing is queried and the result is Nothing with
            ' Lc_Errmsg set to "not connected".
            If Not clsDataAccess.Lc_DataAcc.getDB_Conn() Then
                Lc_DataSet = Nothing
                Lc_Errmsg = "not connected"
            Else
                If Not clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                    ' The OleDb path reads through G_ConnMDB, while the MySQL branch below uses
                    ' G_ConnMySql.
                    Dim DataAdp As New OleDbDataAdapter(SqlStr, clsDataAccess.G_ConnMDB)
                    ' Stored on the instance so that the command builder created below, and any
                    ' later use of Lc_DataAdp, refer to this query's adapter.
                    Lc_DataAdp = DataAdp
                    ' Get Record From Database
                    DataAdp.Fill(Lc_DataSet, TbName)
                    ' The command builder derives insert, update and delete commands from the
                    ' adapter's select text; it can only produce update and delete commands when
                    ' the query returns a key or unique column.
                    Lc_CommandBuilder = New OleDbCommandBuilder(Lc_DataAdp)
                    Lc_Errmsg = "connected"
                Else
                    ' Same steps as the OleDb branch, but over the MySQL connection and its
                    ' matching adapter and builder types.
                    Dim DataAdp2 As New MySqlDataAdapter(SqlStr, clsDataAccess.G_ConnMySql)
                    Lc_DataAdp = DataAdp2
                    ' Get Record From Database
                    DataAdp2.Fill(Lc_DataSet, TbName)
                    Lc_CommandBuilder = New MySqlCommandBuilder(Lc_DataAdp)
                    Lc_Errmsg = "connected"
                End If

            End If
        Catch Lc_dbExc As OleDbException
            ' A message box showing the SQL and the full exception appears before any rethrow, so
            ' this path needs an interactive session.
            MsgBox(SqlStr & vbCrLf & Lc_dbExc.ToString)
            ' The connection is closed on every error path, whether the exception is rethrown or
            ' swallowed.
            clsDataAccess.Lc_DataAcc.CloseConnection()
            ' Only this error code reaches the caller. For any other code the method returns
            ' Nothing, with the message stored in Lc_Errmsg.
            If Lc_dbExc.ErrorCode = -2147217865 Then
                Throw Lc_dbExc
            End If
            Lc_DataSet = Nothing
            Lc_Errmsg = Lc_dbExc.Message
        Catch Lc_dbExc As MySqlException
            MsgBox(SqlStr & vbCrLf & Lc_dbExc.ToString)
            clsDataAccess.Lc_DataAcc.CloseConnection()
            ' Same rule as the OleDb branch: only this ErrorCode is rethrown to the caller; any
            ' other MySQL error returns Nothing with its message in Lc_Errmsg.
            If Lc_dbExc.ErrorCode = -2147467259 Then
                Throw Lc_dbExc
            End If
            Lc_DataSet = Nothing
            Lc_Errmsg = Lc_dbExc.Message
        Catch ex As Exception
            ' Other exceptions show no message box; they close the connection and return Nothing,
            ' with the text left in Lc_Errmsg.
            clsDataAccess.Lc_DataAcc.CloseConnection()
            Lc_DataSet = Nothing
            Lc_Errmsg = ex.Message
        End Try

        Return Lc_DataSet

    End Function

    ''' <summary>
    ''' Prefixes each lookup table name with the bracketed lookup database path. Example:
    ''' G_DBPathName "C:\data\main.mdb", lookuplist holding "CODE", DB_LookupName "lookup.mdb":
    ''' "SELECT * FROM CODE WHERE X=1" becomes "SELECT * FROM [C:\data\lookup.mdb].CODE WHERE X=1 ".
    ''' </summary>
    Private Function MapDBpath(ByVal SqlStr As String) As String
        ' Repeats the caller's MySQL check, so calling this directly for MySQL also leaves the SQL
        ' unchanged.
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then Return SqlStr
        Dim Lc_filepath As String = clsDataAccess.G_DBPathName
        ' Keeps the folder and its trailing backslash; a path with no backslash gives index 0 and
        ' an empty folder, leaving only the lookup file name in the prefix.
        Lc_filepath = Lc_filepath.Substring(0, Lc_filepath.LastIndexOf("\") + 1)
        ' The added trailing space lets a table name at the very end of the statement still match
        ' the " name " pattern; names that follow a comma or parenthesis, or start the string, are
        ' not matched.
        SqlStr &= " "
        For Each str As String In clsDataAccess.lookuplist
            ' Matching runs on the upper-cased SQL with a case-sensitive Contains, so lookuplist
            ' entries have to be upper case to ever match.
            Do While SqlStr.ToUpper.Contains(" " & str & " ")
                ' The +1 places the prefix after the leading space; the inserted "]." then sits
                ' before the name, so that occurrence no longer matches and the loop moves on to
                ' the next one.
                SqlStr = SqlStr.Insert(SqlStr.ToUpper.IndexOf(" " & str & " ") + 1, "[" & Lc_filepath & clsDataAccess.DB_LookupName & "].")
            Loop
        Next
        ' The returned SQL keeps the extra trailing space added above.
        Return SqlStr
    End Function
End Class
