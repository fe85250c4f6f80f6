' Reads reference and claim-detail rows for claim import and validation, and hands them back as a
' DataSet, a DataTable or a single DataRow. Most queries take a command from Lc_DataAcc, bind
' values as named parameters, and pass the command to LoadTable or LoadDataSet. The Map* lookups
' instead read the reader themselves and return only the first matching row. Most query methods
' rebuild the class-level _sqlBuilder and overwrite Lc_SQL on each call, so those fields hold only
' the most recent query text. Methods wrapped in Try return Nothing or an empty result on any
' error, while methods without a Try pass exceptions to the caller.
Imports System.Data.OleDb
Imports System.Text
Imports System.Data.Common
Imports _eClaim.Framework
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.BusinessEntity
Imports MySql.Data.MySqlClient

Partial Public Class ClsBusiness
    ''' <summary>
    ''' A shared instance of this class; MapSev7 calls FnChklabcat through it rather than through
    ''' the current instance.
    ''' </summary>
    Public Shared Lc_Business As New ClsBusiness

    ''' <summary>
    ''' Fills a new DataTable from the command's reader and only then passes the filled table and
    ''' its command to RememberCommand. Any database error goes to the caller, because there is no
    ''' Try here.
    ''' </summary>
    Private Function LoadTable(ByVal cmd As DbCommand) As DataTable
        Dim dt As New DataTable
        Dim dr = cmd.ExecuteReader()
        dt.Load(dr)
        RememberCommand(dt, cmd)
        Return dt
    End Function

    ''' <summary>
    ''' Wraps LoadTable's result in a new DataSet as its only table, under tableName. Callers that
    ''' read by name must use the same name, for example "m_hc_ll" in GetHC_LL, while most callers
    ''' use "Table1".
    ''' </summary>
    Private Function LoadDataSet(ByVal cmd As DbCommand, ByVal tableName As String) As DataSet
        Dim dt As DataTable = LoadTable(cmd)
        dt.TableName = tableName
        Dim ds As New DataSet
        ds.Tables.Add(dt)
        Return ds
    End Function

#Region "Import Data Methods"

#Region "import ValidateData Methods"

    ''' <summary>
    ''' Returns the l_warning_error rows that match both type and code. If the query fails the error
    ''' is swallowed and Nothing is returned, so callers must check for Nothing before using
    ''' Tables(0).
    ''' </summary>
    Public Function FnDRGWarningError(ByVal strType As String, ByVal strCode As String) As DataSet

        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("Select * From l_warning_error ")
            _sqlBuilder.Append(" WHERE TYPE = @type")
            _sqlBuilder.Append(" AND CODE = @code")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@type", strType))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", strCode))
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds

    End Function
#End Region
#Region "import UploadM18 Methods"

    ''' <summary>
    ''' Returns an empty string both when no l_c40drg row matches, because Rows(0) throws and the
    ''' Catch sets "", and when the query fails. A DBNull DRGNAME also gives "" through ToString.
    ''' </summary>
    Public Function FnDRGName(ByVal drg As String) As String
        Dim Lc_xDs As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("Select DRGNAME From l_c40drg ")
            _sqlBuilder.Append(" WHERE DRG =@drg")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@drg", drg))
            Lc_xDs = LoadDataSet(cmd, "Table1")

            FnDRGName = Lc_xDs.Tables(0).Rows(0).Item("DRGNAME").ToString
        Catch ex As Exception
            FnDRGName = ""
        End Try
    End Function
    Public Function FntableDocter(ByVal strDOCCODE As String, Optional ByVal useLike As Boolean = False) As DataSet
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            If Lc_DataAcc.TypeDBValue = eClaimDBType.Oracle Or eClaimDBType.Oracle Then
                _sqlBuilder.Append("Select * From l_docter ")
                ' With useLike the code becomes a prefix match, so "12" is bound as "12%" and
                ' matches "120", "1234" and so on. Without it only an exact DOCCODE matches.
                If useLike Then
                    _sqlBuilder.Append(" Where DOCCODE like @doccode")
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@doccode", strDOCCODE & "%"))
                Else
                    _sqlBuilder.Append(" Where DOCCODE =@doccode")
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@doccode", strDOCCODE))
                End If
            End If

            Lc_SQL = _sqlBuilder.ToString
            cmd.CommandText = Lc_SQL
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception

        End Try
        Return Lc_Ds
    End Function
    ''' <summary>
    ''' Picks l_ppcom rows by code and gyear. When the query fails, Lc_Ds is still Nothing, so the
    ''' final Tables(0) access throws to the caller instead of returning an empty table.
    ''' </summary>
    Public Function MapPP(ByVal code As String, ByVal gyear As String) As DataTable
        Dim Lc_Ds As DataSet = Nothing
        Try
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("select * from l_ppcom")
            _sqlBuilder.Append(" where code = @code")
            _sqlBuilder.Append(" and gyear = @gyear")
            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@gyear", gyear))
            Lc_Ds = LoadDataSet(cmd, "ppcom")
        Catch ex As Exception
        End Try

        Return Lc_Ds.Tables(0)
    End Function
    ''' <summary>
    ''' Returns the first l_instrumentitem row for the code and maininscl that is valid on gdate, or
    ''' Nothing. A row with a null startdate matches any date; otherwise gdate, converted by
    ''' eclaimDateToDate, must fall within startdate and expdate, both ends included. There is no
    ''' Try, so database errors reach the caller.
    ''' </summary>
    Public Function MapInst(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_instrumentitem where code = @code and maininscl=@maininscl and (startdate is null or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Same query as MapInst, except that gdate goes to createDateParameter exactly as received,
    ''' without eclaimDateToDate. Callers must therefore pass whatever form that parameter helper
    ''' accepts.
    ''' </summary>
    Public Function MapInsts(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_instrumentitem where code = @code and maininscl=@maininscl and (startdate is null or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", gdate))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Unlike MapInst, a row counts as open-ended when either startdate or expdate is null. Only
    ''' rows where both are set are checked against gdate.
    ''' </summary>
    Public Function MapIcu(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_intensive_care_units where code = @code and maininscl=@maininscl and ((startdate is null or expdate is null) or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Counts the m_12_adp rows for this ID with TYPE '16', leaving out code '30001'. The ID is put
    ''' into the SQL text through SqlValue and AppendFormat rather than bound as a parameter. The
    ''' result is a one-row, one-column DataSet from GetDataAdp, or Nothing on error.
    ''' </summary>
    Public Function MapPPCOM_checkANC(code As String) As DataSet
        Dim Lc_Blnvisit As Boolean = False
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try

            _sqlBuilder.AppendFormat("select count(type) from m_12_adp where ID = '{0}' and TYPE = '16'  and code not in ('30001') ", SqlValue(code))

            Lc_SQL = _sqlBuilder.ToString
            Lc_Ds = GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function

    Public Function MapPPCOM_checkCOST(ByVal code As String, ByVal gdate As String, ByVal sex As String, ByVal maininscl As String) As DataSet
        Dim Lc_Blnvisit As Boolean = False
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Dim Lc_p As String = ""
        ' Builds Lc_p by taking 543 from the first four characters of gdate and keeping the next
        ' four. For example, "25660115" gives "2566" - 543 = 2023, so Lc_p is "20230115". This
        ' runs before the Try, so a gdate shorter than eight characters or with a non-numeric year
        ' throws to the caller. A Nothing gdate compares equal to "" in VB, so it skips this
        ' block.
        If gdate <> "" Then
            Dim Lc_y As String = gdate.Substring(0, 4)
            Dim Lc_md As String = gdate.Substring(4, 4)
            Dim Lc_su As String = (Lc_y - 543)
            Dim Lc_yc = Lc_su & Lc_md
            Lc_p = Lc_yc
        End If
        Try
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            _sqlBuilder.Append("select * from l_ppcom ")
            ' Sex '3' and maininscl 'ALL' act as wildcard rows, so each row either matches the
            ' caller's value or applies to everyone.
            _sqlBuilder.Append(" where CODE = @code and sex in ('3',@sex) and maininscl in (@maininscl,'ALL')")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@sex", sex))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
            ' An empty gdate still reaches this branch, because only Nothing is excluded. In that
            ' case Lc_p is "", so the range test can pass only through the null-startdate rows.
            If gdate IsNot Nothing Then
                ' MySQL compares only the shifted date Lc_p against the yyyyMMdd-formatted bounds.
                ' The other branch also tries the raw gdate, so a date in either form can match.
                If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                    _sqlBuilder.Append(" and (@p between DATE_FORMAT(startdate, '%Y%m%d') and DATE_FORMAT(expdate,'%Y%m%d') or startdate is null) ")
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@p", Lc_p))
                Else
                    _sqlBuilder.Append(" and ((@gdate between FORMAT(startdate,'yyyyMMdd') and FORMAT(expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or @p between FORMAT(startdate,'yyyyMMdd') and FORMAT(expdate,'yyyyMMdd') )or startdate is null)")
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdate", gdate))
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@p", Lc_p))
                End If
            End If
            Lc_SQL = _sqlBuilder.ToString
            cmd.CommandText = Lc_SQL
            Lc_Ds = LoadDataSet(cmd, "Table1")

        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function
    ''' <summary>
    ''' Returns the display columns Name, groups and cost for a code valid on gdate. Codes '10000'
    ''' and '20000' are never returned. The command text is set only for Oracle and MySQL, with
    ''' &amp; concatenation for Oracle and concat() for MySQL.
    ''' </summary>
    Public Function MapPPCOM(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand
        If Lc_DataAcc.TypeDBValue = eClaimDBType.Oracle Then
            cmd.CommandText = "select (code & ' ' & name) as Name , (ppgroup & ' ' & titlename) as groups , cost from l_ppcom where code = @code and code not in ('10000','20000' )  and (startdate is null or @gdate between startdate and expdate)"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
            cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        End If
        If Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
            cmd.CommandText = "select concat(code,' ', name) as Name , concat(ppgroup,' ', titlename) as groups , cost from l_ppcom where code = @code and code not in ('10000','20000' )  and (startdate is null or @gdate between startdate and expdate)"
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
            cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        End If
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Unlike MapInst, a row counts as open-ended here only when its expdate is null. A row with a
    ''' null startdate but a set expdate is still tested with BETWEEN.
    ''' </summary>
    Public Function MapSev6(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_sev6 where code = @code and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Picks one of several l_sev7 queries. If FnChklabcat(maininscl) returns no rows, it matches
    ''' on code alone. If it returns rows, the choice depends on whether code and tmltcode are
    ''' blank. The If tests run in order and later ones overwrite CommandText. For example, with
    ''' code "" and tmltcode "", the first and second queries are set and then replaced by the
    ''' both-null query. Rows tied to the project in proj are always excluded.
    ''' </summary>
    Public Function MapSev7(ByVal code As String, ByVal tmltcode As String, ByVal maininscl As String, ByVal gdate As String, ByVal proj As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()

        Dim dtlabcat As DataTable = Lc_Business.FnChklabcat(maininscl)
        If dtlabcat.Rows.Count <> 0 Then
            ' Only this test trims. With code "X" and tmltcode " ", this query is chosen first but
            ' then replaced by the code-and-tmltcode query, which binds " " as the value. A
            ' Nothing tmltcode throws here, and so does a Nothing dtlabcat on the line above.
            If tmltcode.Trim = "" Then
                cmd.CommandText = "select * from l_sev7 where code = @code  and tmltcode is null and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate) and (projectcode <> @proj or projectcode is null) "
            End If
            If code = "" Then
                cmd.CommandText = "select * from l_sev7 where code is null  and tmltcode = @tmltcode and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate) and (projectcode <> @proj or projectcode is null) "
            End If
            If code = "" And tmltcode = "" Then
                cmd.CommandText = "select * from l_sev7 where code is null  and tmltcode is null and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate) and (projectcode <> @proj or projectcode is null) "
            End If
            If code <> "" And tmltcode <> "" Then
                cmd.CommandText = "select * from l_sev7 where code = @code  and tmltcode = @tmltcode and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate) and (projectcode <> @proj or projectcode is null) "
            End If
        Else
            cmd.CommandText = "select * from l_sev7 where code = @code   and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate) and (projectcode <> @proj or projectcode is null) "
        End If
        ' Parameters are added only for the placeholders the chosen text contains. "@tmltcode"
        ' does not contain the substring "@code", so the two checks never trigger each other.
        If cmd.CommandText.Contains("@code") Then
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        End If
        If cmd.CommandText.Contains("@tmltcode") Then
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@tmltcode", tmltcode))
        End If
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@proj", proj))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Same validity rule as MapSev6: a null expdate matches any date, otherwise gdate must lie
    ''' within startdate and expdate.
    ''' </summary>
    Public Function MapSev8(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_sev8 where code = @code and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Same validity rule as MapSev6 and MapSev8, but reads l_sev12. It returns the first row or
    ''' Nothing, and errors reach the caller.
    ''' </summary>
    Public Function MapSev12(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_sev12 where code = @code and maininscl=@maininscl and (expdate is null or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Here a null startdate, not expdate, makes the row valid on any date, as in MapInst.
    ''' </summary>
    Public Function MapSev13(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_sev13 where code = @code and maininscl=@maininscl and (startdate is null or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Same startdate-null rule as MapSev13, but against l_sev15.
    ''' </summary>
    Public Function MapSev15(ByVal code As String, ByVal maininscl As String, ByVal gdate As String) As DataRow
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select * from l_sev15 where code = @code and maininscl=@maininscl and (startdate is null or @gdate between startdate and expdate)"
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
        cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", eclaimDateToDate(gdate)))
        Dim dr = cmd.ExecuteReader()
        Dim dt As New DataTable
        dt.Load(dr)
        If (dt.Rows.Count > 0) Then
            Return dt.Rows(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the enabled ('Y') l_hospitel rows for the maininscl, with no date filter even though
    ''' gdate is accepted. On error it returns Nothing.
    ''' </summary>
    Public Function FnTableCheckHospitel(ByVal maininscl As String, ByVal gdate As String) As DataTable
        Dim Lc_Blnvisit As Boolean = False
        Dim Lc_Dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("select * from l_hospitel Where maininscl =@maininscl and enabled = 'Y'")
            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
            Lc_Dt = LoadTable(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function
    ''' <summary>
    ''' Returns every l_sev7 row for the maininscl that has a labcode, with no date filter. On error
    ''' it returns Nothing.
    ''' </summary>
    Public Function FnTableChecklabcode(ByVal maininscl As String, ByVal gdate As String) As DataTable
        Dim Lc_Blnvisit As Boolean = False
        Dim Lc_Dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder

        Try
            _sqlBuilder.Append("select * from l_sev7 Where maininscl =@maininscl and labcode is not null")
            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))
            Lc_Dt = LoadTable(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function
    ''' <summary>
    ''' Reads the l_drug_catalog rows for one fixed HOSPDRUGCODE through the single-argument
    ''' GetDataAdp, which returns a DataTable. On error it returns Nothing.
    ''' </summary>
    Public Function FnTableCheckcoviddrug() As DataTable
        Dim Lc_Blnvisit As Boolean = False
        Dim Lc_Dt As DataTable = Nothing
        _sqlBuilder = New StringBuilder

        Try
            _sqlBuilder.Append("select * from l_drug_catalog Where HOSPDRUGCODE ='COVID-DRUG1' ")
            Lc_SQL = _sqlBuilder.ToString
            Lc_Dt = GetDataAdp(Lc_SQL)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function
#End Region
#Region "import UploadM22 Methods M_REGISTERDATA"

    ''' <summary>
    ''' Filters m_registerdata by ECLAIM_NO only; strHcode does not affect the query. The result is
    ''' a "Table1" DataSet, or Nothing on error.
    ''' </summary>
    Public Function FnTableRegisterData(ByVal strClaimNo As String, ByVal strHcode As String) As DataSet
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_registerdata ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function

    ''' <summary>
    ''' Lists the register rows for one HN, highest ECLAIM_NO first, with a fixed column list.
    ''' Because Lc_Dt is created up front and filled directly rather than through LoadTable, a
    ''' failure returns an empty table, not Nothing, and RememberCommand is not called.
    ''' </summary>
    Public Function FnTableRegisterData(ByVal strHN As String) As DataTable
        Dim Lc_Dt As New DataTable
        Dim Lc_Blnvisit As Boolean = False
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT ECLAIM_NO,HN,PID,TITLES,FNAME,LNAME,DOB,MARRY_STATUS,NATIONS,OCCUPA,HMAIN,PROHMAIN,PROZONE ")
            _sqlBuilder.Append(" FROM m_registerdata ")
            _sqlBuilder.Append(" Where HN =@hn")
            _sqlBuilder.Append(" ORDER BY ECLAIM_NO DESC")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@hn", strHN))
            Dim dr = cmd.ExecuteReader()
            Lc_Dt.Load(dr)

        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function
#End Region
#Region "import UploadM23 12files Methods"

    ''' <summary>
    ''' Returns the claim's m_diagnosis rows in ascending seq order, or Nothing on error.
    ''' </summary>
    Public Function GetDiagnosis(ByVal strClaimNo As String) As DataTable
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_diagnosis ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")
            _sqlBuilder.Append(" order by seq asc")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Return LoadTable(cmd)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the claim's m_procedures rows in ascending seq order, or Nothing on error.
    ''' </summary>
    Public Function GetProcedures(ByVal strClaimNo As String) As DataTable
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_procedures ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")
            _sqlBuilder.Append(" order by seq asc ")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Return LoadTable(cmd)
        Catch ex As Exception
        End Try
        Return Nothing
    End Function
#End Region
#Region "Import UploadM3 m_hc"
    ''' <summary>
    ''' The command is created before the SQL is complete so that parameters can be added as clauses
    ''' are appended. CommandText is set only once the text is final. A non-empty strHC_ID becomes a
    ''' prefix match, so "A1" is bound as "A1%".
    ''' </summary>
    Public Function GetHC(ByVal strClaimNo As String, Optional ByVal strHC_ID As String = "") As DataSet
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            _sqlBuilder.Append(" FROM m_hc ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            If Not strHC_ID = "" Then
                _sqlBuilder.Append(" and HC_ID like @hcid")
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcid", strHC_ID & "%"))
            End If

            Lc_SQL = _sqlBuilder.ToString
            cmd.CommandText = Lc_SQL
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function
#End Region
#Region "Import UploadM3 m_hc_cabreast"
    ''' <summary>
    ''' Returns the claim's m_hc_cabreast rows as a "Table1" DataSet, or Nothing on error.
    ''' </summary>
    Public Function GetCabreast(ByVal strClaimNo As String) As DataSet
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_hc_cabreast ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function
#End Region
#Region "Import UploadM3 m_hc_ll"
    ''' <summary>
    ''' Unlike its neighbours, this method names the returned table "m_hc_ll" instead of "Table1".
    ''' </summary>
    Public Function GetHC_LL(ByVal strClaimNo As String) As DataSet
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_hc_ll ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Lc_Ds = LoadDataSet(cmd, "m_hc_ll")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function
#End Region
#Region "Import UploadM3 m_hc_opheart"
    ''' <summary>
    ''' Returns the claim's m_hc_opheart rows as a "Table1" DataSet, or Nothing on error.
    ''' </summary>
    Public Function GetHC_OPHEART(ByVal strClaimNo As String) As DataSet
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_hc_opheart ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")

            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function
#End Region
#Region "Import UploadM3 m_serviceitem"

    ''' <summary>
    ''' When strServiceType is given, it adds an exact SERVICETYPE match; an empty value returns
    ''' every service item of the claim.
    ''' </summary>
    Public Function GetServiceItem(ByVal strClaimNo As String, Optional ByVal strServiceType As String = "") As DataSet
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            _sqlBuilder.Append(" FROM m_serviceitem ")
            _sqlBuilder.Append(" Where ECLAIM_NO = @claimno")
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            If Not strServiceType = "" Then
                _sqlBuilder.Append(" and SERVICETYPE = @servicetype")
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@servicetype", strServiceType))
            End If

            Lc_SQL = _sqlBuilder.ToString
            cmd.CommandText = Lc_SQL
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function

#End Region
#Region "Import UploadM3 m_leaveday"

    ''' <summary>
    ''' Lc_Ds starts as an empty DataSet and is replaced only on success. A failed query therefore
    ''' returns an empty DataSet with no tables, not Nothing. _sqlBuilder is reset, but the SQL here
    ''' is assigned directly to Lc_SQL.
    ''' </summary>
    Public Function GetLeaveday(ByVal strClaimNo As String) As DataSet
        Dim Lc_Ds As New DataSet
        _sqlBuilder = New StringBuilder
        Try
            Lc_SQL = "Select * From m_leaveday WHERE ECLAIM_NO = @claimno order by seq asc"

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Lc_Ds = LoadDataSet(cmd, "Table1")
        Catch ex As Exception

        End Try
        Return Lc_Ds
    End Function
#End Region
#Region "Import UploadM3 m_ppcom"
    ''' <summary>
    ''' Unlike most methods here, the Catch passes the exception to clsFunction.Log before Nothing
    ''' is returned.
    ''' </summary>
    Public Function GetPPCOM(ByVal strClaimNo As String) As DataTable
        Dim Lc_Ds As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_ppcom ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno")
            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            Lc_Ds = LoadTable(cmd)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return Lc_Ds
    End Function
    ''' <summary>
    ''' Narrows the claim's m_ppcom rows to one itemname. Errors are logged and Nothing is returned.
    ''' </summary>
    Public Function GetPPCOM_16file(ByVal strClaimNo As String, ByVal Item As String) As DataTable
        Dim Lc_Ds As DataTable = Nothing
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM m_ppcom ")
            _sqlBuilder.Append(" Where ECLAIM_NO =@claimno and itemname = @itemname")
            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@claimno", strClaimNo))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@itemname", Item))
            Lc_Ds = LoadTable(cmd)
        Catch ex As Exception
            clsFunction.Log(ex)
        End Try
        Return Lc_Ds
    End Function


#End Region

#End Region

End Class
