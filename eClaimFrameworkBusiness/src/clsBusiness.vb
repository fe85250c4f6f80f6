' Looks up reference rows from lookup tables and returns them as a DataTable or as a DataSet whose
' single table is named "Table1". Each method builds its SQL in the shared _sqlBuilder, gets a
' command from Lc_DataAcc, usually passes the text through MapDBpath, binds values through
' createParameter, and loads the reader. Some methods use the GetDataAdp helper instead.
' Lc_DataAcc.TypeDBValue picks the SQL dialect: 4 selects concat and DATE_FORMAT, while other
' values use FORMAT and either + or & for concatenation. Date-filtered lookups take an eight-digit
' gdate and build a second date string by subtracting 543 from its year. Most methods swallow
' exceptions and return Nothing, and the rest are noted where they differ.
Imports System.Text
Imports System.Data
Imports System.Data.Common
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.BusinessEntity
Imports MySql.Data.MySqlClient

Partial Public Class ClsBusiness

    ''' <summary>
    ''' Holds the SQL text of the most recent query that assigned it. FnSpecialDiagItem,
    ''' FnTableSpecialDiag, chkSpecialDiag, FnTableHospital and fnTableDept never set it, so after
    ''' those calls it still holds an earlier query.
    ''' </summary>
    Private Lc_SQL As String
    ''' <summary>
    ''' Instance-level builder that nearly every method replaces with a new StringBuilder before
    ''' appending, so no text carries over between calls. Because it is a field, two calls running
    ''' at once on the same instance would write into the same builder.
    ''' </summary>
    Private _sqlBuilder As StringBuilder

    ''' <summary>
    ''' Returns the L_SEV15 codes that also appear in m_12_adp for the given id with type '13',
    ''' filtered by maininscl and optionally by a validity window, ordered by code. Nothing-valued
    ''' id and maininscl are bound as empty strings.
    ''' </summary>
    Public Function FindSev15Codes(Optional ByVal id As String = "", Optional ByVal gdate As String = "", Optional ByVal maininscl As String = "") As DataTable
        Dim FnOK As Boolean = False
        Dim strgdate As String = ""
        Dim strgdateCon As String = ""
        Dim Dt As DataTable = Nothing

        _sqlBuilder = New StringBuilder
        ' The conversion runs before the Try, so a gdate shorter than eight characters (Substring)
        ' or with a non-numeric year (CDbl) throws to the caller instead of returning Nothing.
        If gdate <> "" Then
            ''change gdate from 25560611 to 20130611 for compare
            Dim strYear As String = gdate.Substring(0, 4)
            ' Substring(4, 4) takes month and day together, so the rebuilt string keeps the
            ' yyyyMMdd shape with only the first four digits changed.
            Dim strMonth As String = gdate.Substring(4, 4)
            ' CDbl yields a Double, and assigning it to a String turns, for example, 2556 - 543 =
            ' 2013 into "2013" with no decimals.
            Dim str_Year As String = CDbl(strYear) - 543
            Dim newYear As String = str_Year & strMonth
            strgdateCon = newYear
        End If

        Try

            _sqlBuilder.Append("SELECT code FROM L_SEV15 ")
            _sqlBuilder.Append(" WHERE code in (select code from m_12_adp where id = @id and type = '13') and maininscl = @maininscl  ")
            If gdate <> "" Then
                ' The date filter compares yyyyMMdd strings, so ordering is lexical and only works
                ' because both sides are zero-padded eight-digit dates.
                If CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                    _sqlBuilder.Append(" and @gdateCon between DATE_FORMAT(startdate, '%Y%m%d') and DATE_FORMAT(expdate,'%Y%m%d') ")
                Else
                    ' This dialect tests both the raw gdate and the year-shifted @gdateCon, so a
                    ' row matches if its startdate–expdate span contains either form. Branch 4
                    ' tests only @gdateCon.
                    _sqlBuilder.Append(" and (@gdate between FORMAT(startdate,'yyyyMMdd') and FORMAT(expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or @gdateCon between FORMAT(startdate,'yyyyMMdd') and FORMAT(expdate,'yyyyMMdd') )")
                End If
            End If

            _sqlBuilder.Append(" order by code")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@id", If(id, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
            ' Parameters are added under exactly the same conditions that added their
            ' placeholders, so @gdate is bound only when the SQL references it.
            If gdate <> "" Then
                If CDbl(Lc_DataAcc.TypeDBValue) <> 4 Then
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdate", gdate))
                End If
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdateCon", strgdateCon))
            End If
            Dim result As New DataTable
            ' DataTable.Load consumes the whole reader, so Dt is set only after every row has been
            ' read.
            result.Load(cmd.ExecuteReader)
            Dt = result
        Catch ex As Exception

        End Try

        ' Dt stays Nothing when the query fails, so callers must tell Nothing (error) apart from
        ' an empty table (no match).
        Return Dt
    End Function

    ''' <summary>
    ''' Returns every l_docter row through GetDataAdp under the table name "Table1", or Nothing if
    ''' the call throws.
    ''' </summary>
    Public Function LkTableDocter() As DataSet
        Dim Ds As DataSet = Nothing

        Try
            Ds = GetDataAdp("Select * From l_docter", "Table1")
        Catch ex As Exception

        End Try

        Return Ds
    End Function
    ''' <summary>
    ''' Returns l_cabreast rows, filtered by TYPE only when strTYPE is non-empty. In VB, Nothing
    ''' &lt;&gt; "" is False, so Nothing also returns all rows.
    ''' </summary>
    Public Function LkTableCABREAST(ByVal strTYPE As String) As DataSet
        Dim Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("Select * From l_cabreast ")
            If strTYPE <> "" Then
                _sqlBuilder.Append(" Where TYPE = @type")
            End If

            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            If strTYPE <> "" Then
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@type", strTYPE))
            End If
            Dim result As New DataSet
            ' Loading with the table name "Table1" gives the same table name that the
            ' GetDataAdp-based methods use, so callers can index Tables("Table1") whichever path
            ' filled the set.
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function
    ''' <summary>
    ''' Returns l_nation rows with an extra nation_name column of the form "&lt;nat_code&gt;
    ''' &lt;name_th&gt;", ordered by nat_code.
    ''' </summary>
    Public Function LkTableNation() As DataTable
        Dim Dt As DataTable

        _sqlBuilder = New StringBuilder
        Try
            ' Only TypeDBValue 1 (string +) and 4 (concat) build SQL. For any other value the
            ' builder stays empty and GetDataAdp receives an empty string.
            If CDbl(Lc_DataAcc.TypeDBValue) = 1 Then
                _sqlBuilder.Append("SELECT nat_code + ' ' + name_th as nation_name, nat_code, code_en, name_en, name_th ")
                _sqlBuilder.Append(" FROM l_nation ")
                _sqlBuilder.Append(" order by nat_code asc")
            ElseIf CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                _sqlBuilder.Append("SELECT concat(nat_code , ' ' ,name_th) as nation_name, nat_code, code_en, name_en, name_th ")
                _sqlBuilder.Append(" FROM l_nation ")
                _sqlBuilder.Append(" order by nat_code asc")
            End If
            Lc_SQL = _sqlBuilder.ToString
            ' This one-argument GetDataAdp overload is assigned to a DataTable, unlike the
            ' "Table1" overload used by the DataSet methods.
            Dt = GetDataAdp(Lc_SQL)
        Catch ex As Exception
            ' Any failure, including one from the query text, yields Nothing rather than an empty
            ' table.
            Dt = Nothing
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Same pattern as LkTableNation for l_marital_status: marital_name is "&lt;mar_code&gt;
    ''' &lt;mar_name&gt;", and rows are ordered by mar_code.
    ''' </summary>
    Public Function LkTableMaritalStatus() As DataTable
        Dim Dt As DataTable

        _sqlBuilder = New StringBuilder
        Try
            If CDbl(Lc_DataAcc.TypeDBValue) = 1 Then
                _sqlBuilder.Append("SELECT mar_code + ' ' + mar_name as marital_name, mar_code, mar_name ")
                _sqlBuilder.Append(" FROM l_marital_status ")
                _sqlBuilder.Append(" order by mar_code asc")
            ElseIf CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                _sqlBuilder.Append("SELECT  concat(mar_code , ' ' , mar_name) as marital_name, mar_code, mar_name ")
                _sqlBuilder.Append(" FROM l_marital_status ")
                _sqlBuilder.Append(" order by mar_code asc")
            End If
            Lc_SQL = _sqlBuilder.ToString
            Dt = GetDataAdp(Lc_SQL)
        Catch ex As Exception
            Dt = Nothing
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Returns all l_drug_dosageform rows sorted by dosageform in a DataSet named "Table1", or
    ''' Nothing on failure.
    ''' </summary>
    Public Function LkTableDosageform() As DataSet
        Dim Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM l_drug_dosageform ")
            _sqlBuilder.Append(" order by dosageform asc")
            Lc_SQL = _sqlBuilder.ToString
            Ds = GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception

        End Try

        Return Ds
    End Function
    Public Function LkTableL_DrugRemark() As DataTable
        Dim Dt As DataTable = Nothing
        Try
            Lc_SQL = "select * from l_drugremark where flag = 'Y' "
            ' Tables(0) is read straight from the GetDataAdp result. If that result is Nothing or
            ' has no tables, the exception is swallowed and Dt stays Nothing.
            Dt = GetDataAdp(Lc_SQL, "Table1").Tables(0)
        Catch ex As Exception

        End Try
        Return Dt
    End Function
    ''' <summary>
    ''' Returns l_drug_group rows, narrowed to one grpcode only when Str is non-empty. Nothing and
    ''' "" both return the whole table.
    ''' </summary>
    Public Function FnTableL_Drug_Group(Optional Str As String = "") As DataSet
        Dim Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * from l_drug_group")
            If Str <> "" Then
                _sqlBuilder.Append(" where grpcode = @grpcode")
            End If

            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            If Str <> "" Then
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@grpcode", Str))
            End If
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function

    ''' <summary>
    ''' Returns l_sev12 rows for maininscl, optionally restricted to rows valid on gdate. The code
    ''' argument is not used in the query.
    ''' </summary>
    Public Function CheckTableSev12(Optional code As String = Nothing, Optional ByVal gdate As String = Nothing, Optional ByVal maininscl As String = Nothing) As DataTable
        Dim FnOK As Boolean = False
        Dim strgdate As String = ""
        Dim Dt As DataTable = Nothing

        _sqlBuilder = New StringBuilder
        ' The conversion tests gdate <> "", but the filter below tests Is Nothing. With gdate = ""
        ' the date filter is still added, and @gdate and @gdateCon are both bound as "". With
        ' Nothing the filter is skipped.
        If gdate <> "" Then
            ''change gdate from 25560611 to 20130611 for compare
            Dim strYear As String = gdate.Substring(0, 4)
            Dim strMonth As String = gdate.Substring(4, 4)
            Dim str_Year As String = CDbl(strYear) - 543
            Dim newYear As String = str_Year & strMonth
            strgdate = newYear
        End If

        Try
            _sqlBuilder.Append("Select * FROM l_sev12  where maininscl = @maininscl")
            ' Unlike FindSev15Codes, this method checks for Nothing, so the filter depends on
            ' whether the caller omitted gdate or passed an empty string.
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                    _sqlBuilder.Append(" and (@gdateCon between DATE_FORMAT(startdate, '%Y%m%d') and DATE_FORMAT(expdate,'%Y%m%d')) ")
                Else
                    _sqlBuilder.Append(" and (@gdate between FORMAT(startdate,'yyyyMMdd') and FORMAT(expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or @gdateCon between FORMAT(startdate,'yyyyMMdd') and FORMAT(expdate,'yyyyMMdd'))  ")
                End If
            End If

            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) <> 4 Then
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdate", gdate))
                End If
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdateCon", strgdate))
            End If
            Dim result As New DataTable
            result.Load(cmd.ExecuteReader)
            Dt = result
        Catch ex As Exception

        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Returns the l_specialdiag rows with exactly this code that have not expired on gdate. Only
    ''' expdate is checked, not startdate.
    ''' </summary>
    Public Function FnSpecialDiagItem(code As String, gdate As Date) As DataTable
        ' Created before the Try, so a failure returns an empty (or partly loaded) table rather
        ' than Nothing.
        Dim Dt As New DataTable
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * from l_specialdiag ")
            _sqlBuilder.Append(" where code = @code")
            ' A NULL expdate counts as open-ended, and the <= makes expdate itself the last valid
            ' day. gdate is bound through createDateParameter as a real date, not a yyyyMMdd
            ' string.
            _sqlBuilder.Append(" and (expdate is null or @gdate <= expdate)")
            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(_sqlBuilder.ToString())
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", code))
            cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", gdate))
            Dt.Load(cmd.ExecuteReader)
        Catch ex As Exception

        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Prefix search over l_specialdiag by code or name for rows unexpired on gdate, returning a
    ''' fixed column list ordered by code. Returns Nothing on failure.
    ''' </summary>
    Public Function FnTableSpecialDiag(strServiceCode As String, gdate As Date) As DataTable

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT s.code ,s.name,s.unit,s.cost, s.CHOICE,s.diaggroup,s.costtype,s.chk_cancer")
            _sqlBuilder.Append(" FROM l_specialdiag s ")
            _sqlBuilder.Append(" Where (s.code like @q1")
            ' AND binds tighter than OR, so this reads as (code prefix AND flag1 not 1) OR name
            ' prefix. A row with flag1 = 1 is hidden from code matches but still found by name.
            _sqlBuilder.Append(" and (flag1 is null or flag1<>1)")
            _sqlBuilder.Append(" Or s.name like @q2)")
            _sqlBuilder.Append(" and (expdate is null or @gdate <= expdate)")
            _sqlBuilder.Append(" order by s.code")

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(_sqlBuilder.ToString())

            ' For example, strServiceCode "ab" becomes the pattern "AB%". The name match uses the
            ' same uppercased prefix. A Nothing argument throws here and the method returns
            ' Nothing.
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", strServiceCode.ToUpper + "%"))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@q2", strServiceCode.ToUpper + "%"))
            cmd.Parameters.Add(Lc_DataAcc.createDateParameter("@gdate", gdate))
            Dim Dt As New DataTable
            Dt.Load(cmd.ExecuteReader)
            Return Dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Exact, uppercased code lookup limited to rows with chk_cancer = 'Y'. A non-empty result
    ''' means the code carries that flag, an empty one means it does not, and Nothing means the
    ''' query failed.
    ''' </summary>
    Public Function chkSpecialDiag(strServiceCode As String) As DataTable

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT s.code ")
            _sqlBuilder.Append(" FROM l_specialdiag s ")
            _sqlBuilder.Append(" Where s.code = @q1 and chk_cancer = 'Y'")
            _sqlBuilder.Append(" order by s.code")

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(_sqlBuilder.ToString())
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", strServiceCode.ToUpper))
            Dim Dt As New DataTable
            Dt.Load(cmd.ExecuteReader)
            Return Dt
        Catch ex As Exception

        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the l_accpid rows whose PID equals strPid as a "Table1" DataSet. Nothing is bound as
    ''' "", and a failure returns Nothing.
    ''' </summary>
    Public Function FnTableAccPid(ByVal strPid As String) As DataSet
        Dim FnOK As Boolean = False
        Dim Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT *")
            _sqlBuilder.Append(" FROM l_accpid")
            _sqlBuilder.Append(" Where PID = @pid")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@pid", If(strPid, "")))
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function
    ''' <summary>
    ''' Same exact-PID lookup as FnTableAccPid, but against l_unaccpid.
    ''' </summary>
    Public Function FnUnAccPid(ByVal strPid As String) As DataSet
        Dim Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT * ")
            _sqlBuilder.Append(" FROM l_unaccpid")
            _sqlBuilder.Append(" Where PID = @pid")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@pid", If(strPid, "")))
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function
    ''' <summary>
    ''' Substring search of registered hospitals by HMAIN or hname, joined to l_province for a
    ''' "&lt;province id&gt; &lt;province name&gt;" column and limited to rows with no
    ''' dateout_hmain.
    ''' </summary>
    Public Function FnTableHospitalRegister(strHmain As String) As DataTable

        Dim Dt As New DataTable
        _sqlBuilder = New StringBuilder
        Try
            ' TypeDBValue 1 concatenates with &, and 4 uses concat. For any other value no select
            ' list is written, and the text starts at FROM.
            If CDbl(Lc_DataAcc.TypeDBValue) = 1 Then
                _sqlBuilder.Append("SELECT distinct h.HMAIN,h.hname,h.PURCHASEPROVINCE & ' ' & p.province_name as name1,p.lornetro_zonename")
            ElseIf CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                _sqlBuilder.Append("SELECT distinct h.HMAIN,h.hname,concat(h.PURCHASEPROVINCE , ' ' , p.province_name) as name1,p.lornetro_zonename")
            End If

            _sqlBuilder.Append(" FROM l_hospital_register AS h, l_province  as p")
            _sqlBuilder.Append(" Where (h.HMAIN like @hmain")
            _sqlBuilder.Append(" Or h.hname like @hmain)")
            ' The comma join plus this equality acts as an inner join, so hospitals whose
            ' PURCHASEPROVINCE has no l_province row are dropped.
            _sqlBuilder.Append(" and h.PURCHASEPROVINCE = p.province_id ")
            _sqlBuilder.Append(" and h.dateout_hmain is null ")
            _sqlBuilder.Append(" order by h.HMAIN asc ")

            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand
            ' The text goes to the command as is, without MapDBpath, unlike most lookups here.
            cmd.CommandText = Lc_SQL
            ' @hmain appears twice in the SQL but is bound once, so the query relies on parameters
            ' being matched by name. "12" becomes "%12%" and matches anywhere in the field.
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@hmain", "%" & strHmain & "%"))
            Dt.Load(cmd.ExecuteReader)
        Catch ex As Exception
            ' The exception is logged, and the method still returns Dt, which is empty or partly
            ' filled rather than Nothing.
            clsFunction.Log(ex)
        End Try

        Return Dt
    End Function

    ''' <summary>
    ''' Substring search of l_hospital by hmain or hname, returning hmain, hname and PROVINCE_ID
    ''' ordered by hmain. Failures are swallowed and yield the empty table.
    ''' </summary>
    Public Function FnTableHospital(strHmain As String) As DataTable

        Dim Dt As New DataTable
        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT h.hmain,h.hname,h.PROVINCE_ID")
            _sqlBuilder.Append(" FROM l_hospital AS h")
            _sqlBuilder.Append(" Where (h.hmain like @hmain")
            _sqlBuilder.Append(" Or h.hname like @hmain)")
            _sqlBuilder.Append(" order by h.hmain asc ")

            Dim cmd As DbCommand = Lc_DataAcc.getCommand
            ' Set directly from the builder: Lc_SQL is not updated and MapDBpath is not applied.
            cmd.CommandText = _sqlBuilder.ToString
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@hmain", "%" & strHmain & "%"))
            Dt.Load(cmd.ExecuteReader)
        Catch ex As Exception

        End Try

        Return Dt
    End Function
    ''' <summary>
    ''' Searches l_department by substring of code or name within one maininscl, keeping only rows
    ''' with used = 'Y'.
    ''' </summary>
    Public Function fnTableDept(ByVal dept As String, ByVal maininscl As String) As DataTable
        ' There is no Try in this method, so any database error reaches the caller.
        Dim cmd As DbCommand = Lc_DataAcc.getCommand()
        cmd.CommandText = "select department_code,department_name from l_department where (department_code like @dept or department_name like @dept) and maininscl=@maininscl and used='Y' "
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@dept", "%" & dept & "%"))
        cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", maininscl))

        Dim dt As New DataTable
        dt.Load(cmd.ExecuteReader)
        Return dt
    End Function
    ''' <summary>
    ''' Returns the id and name of the province whose PROVINCE_ID equals the trimmed argument. A
    ''' Nothing argument throws on Trim and the method returns Nothing.
    ''' </summary>
    Public Function FnTableProvince(strProvince_id As String) As DataSet
        Dim Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT p.Province_id,p.PROVINCE_NAME")
            _sqlBuilder.Append(" FROM l_province AS p")
            _sqlBuilder.Append(" Where p.PROVINCE_ID = @province_id")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@province_id", strProvince_id.Trim))
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function
    ''' <summary>
    ''' Loads every l_icd101 code and desc_r with valid = 'T', ordered by code, into a "Table1"
    ''' DataSet.
    ''' </summary>
    Public Function LoadTableICD101() As DataSet
        Dim Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        Try
            _sqlBuilder.Append("SELECT i.code ,i.desc_r ")
            _sqlBuilder.Append(" FROM l_icd101 i")
            _sqlBuilder.Append(" Where i.valid ='T'")
            _sqlBuilder.Append(" order by i.code")

            Lc_SQL = _sqlBuilder.ToString

            Ds = GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception

        End Try

        Return Ds
    End Function

    ''' <summary>
    ''' Lists active l_ppcom items of one ppgroup for a sex, optionally valid on gdate, with a
    ''' "&lt;code&gt; &lt;name&gt;" display column, ordered by codeorder.
    ''' </summary>
    Public Function FnTableIPPCOM(strPPcom As String, Optional gdate As String = Nothing, Optional sex As String = Nothing) As DataSet
        Dim FnOK As Boolean = False
        Dim Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Dim strgdate As String = ""
        Try
            ' The date conversion sits inside the Try here, so a malformed gdate returns Nothing
            ' instead of throwing as it does in the sibling methods.
            If gdate <> "" Then
                ''change gdate from 25560611 to 20130611 for compare
                Dim strYear As String = gdate.Substring(0, 4)
                Dim strMonth As String = gdate.Substring(4, 4)
                Dim str_Year As String = CDbl(strYear) - 543
                Dim newYear As String = str_Year & strMonth
                strgdate = newYear
            End If

            If CDbl(Lc_DataAcc.TypeDBValue) = 1 Then
                _sqlBuilder.Append("Select p.code & ' ' &  p.name as name1,name,code")
            ElseIf CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                _sqlBuilder.Append("Select concat(p.code , ' ' ,  p.name) as name1,name,code")
            End If
            _sqlBuilder.Append(" FROM l_ppcom p ")
            _sqlBuilder.Append(" Where p.ppgroup = @ppgroup")
            ' Codes 10000 and 20000 are always excluded. Rows with sex '3' are returned for every
            ' @sex, and a Nothing sex binds "", which matches only those rows.
            _sqlBuilder.Append(" And p.code not in ('10000','20000' )")
            _sqlBuilder.Append(" and p.flag = 'Y' AND p.sex in ('3', @sex)")
            If gdate <> "" Then
                If CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                    _sqlBuilder.Append(" and @gdateCon between DATE_FORMAT(p.startdate,'%Y%m%d') and DATE_FORMAT(p.expdate,'%Y%m%d') ")
                Else
                    _sqlBuilder.Append(" and (@gdate between FORMAT(p.startdate,'yyyyMMdd') and FORMAT(p.expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or   @gdateCon between FORMAT(p.startdate,'yyyyMMdd') and FORMAT(p.expdate,'yyyyMMdd'))")
                End If
            End If
            ' Ordering uses codeorder rather than code, so the list follows the table's own
            ' sequence.
            _sqlBuilder.Append(" order by  p.codeorder asc")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@ppgroup", If(strPPcom, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@sex", If(sex, "")))
            If gdate <> "" Then
                If CDbl(Lc_DataAcc.TypeDBValue) <> 4 Then
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdate", gdate))
                End If
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdateCon", strgdate))
            End If
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception
        End Try

        Return Ds
    End Function

    ''' <summary>
    ''' Prefix search of l_serviceother by code or name within maininscl, optionally restricted to
    ''' rows valid on gdate, ordered by code.
    ''' </summary>
    Public Function FnTableServiceOther(strServiceCode As String, maininscl As String, Optional ByVal gdate As String = Nothing) As DataSet
        Dim FnOK As Boolean = False
        Dim Ds As DataSet = Nothing
        Dim strgdate As String = ""
        _sqlBuilder = New StringBuilder
        If gdate <> "" Then
            ''change gdate from 25560611 to 20130611 for compare
            Dim strYear As String = gdate.Substring(0, 4)
            Dim strMonth As String = gdate.Substring(4, 4)
            Dim str_Year As String = CDbl(strYear) - 543
            Dim newYear As String = str_Year & strMonth
            strgdate = newYear
        End If

        Try
            _sqlBuilder.Append("SELECT * FROM l_serviceother s ")
            _sqlBuilder.Append(" Where maininscl = @maininscl and (s.code like @q1")
            _sqlBuilder.Append(" Or s.name like @q2)")
            ' As in CheckTableSev12, omitting gdate skips the filter, while gdate = "" adds it
            ' with both date parameters empty.
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                    _sqlBuilder.Append(" and @gdateCon between DATE_FORMAT(s.startdate,'%Y%m%d') and DATE_FORMAT(s.expdate,'%Y%m%d') ")
                Else
                    _sqlBuilder.Append(" and (@gdate between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or   @gdateCon between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd'))")
                End If
            End If

            _sqlBuilder.Append(" order by s.code")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
            ' The search text is trimmed and uppercased before "%" is appended, so " xy " becomes
            ' "XY%". A Nothing strServiceCode throws on Trim, and the method returns Nothing.
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", UCase(strServiceCode.Trim) & "%"))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@q2", UCase(strServiceCode.Trim) & "%"))
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) <> 4 Then
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdate", gdate))
                End If
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdateCon", strgdate))
            End If
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function

    ''' <summary>
    ''' Exact lookup of one l_ppcom code, optionally limited to rows whose validity window contains
    ''' gdate. Unlike FnTableIPPCOM, flag, sex and ppgroup are not checked.
    ''' </summary>
    Public Function FnTablePPCOM(Code As String, Optional ByVal gdate As String = Nothing) As DataSet
        Dim FnOK As Boolean = False
        Dim Ds As DataSet = Nothing
        Dim strgdate As String = ""
        _sqlBuilder = New StringBuilder
        If gdate <> "" Then
            ''change gdate from 25560611 to 20130611 for compare
            Dim strYear As String = gdate.Substring(0, 4)
            Dim strMonth As String = gdate.Substring(4, 4)
            Dim str_Year As String = CDbl(strYear) - 543
            Dim newYear As String = str_Year & strMonth
            strgdate = newYear
        End If

        Try
            _sqlBuilder.Append("SELECT * FROM l_ppcom s ")
            _sqlBuilder.Append(" Where  s.code = @code")
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                    _sqlBuilder.Append(" and @gdateCon between DATE_FORMAT(s.startdate,'%Y%m%d') and DATE_FORMAT(s.expdate,'%Y%m%d') ")
                Else
                    _sqlBuilder.Append(" and (@gdate between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or @gdateCon between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd')) ")
                End If
            End If
            _sqlBuilder.Append(" order by s.code")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            ' The code is trimmed and uppercased before binding, so lowercase or padded input
            ' still matches an uppercase stored code.
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", UCase(Code.Trim)))
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) <> 4 Then
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdate", gdate))
                End If
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdateCon", strgdate))
            End If
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function

    ''' <summary>
    ''' Exact-match lookup in l_instrumentitem by code or name within maininscl, with the same
    ''' optional gdate window as FnTableServiceOther.
    ''' </summary>
    Public Function FnTableInstruments(strServiceCode As String, maininscl As String, Optional ByVal gdate As String = Nothing) As DataSet
        Dim FnOK As Boolean = False
        Dim Ds As DataSet = Nothing
        Dim strgdate As String = ""
        _sqlBuilder = New StringBuilder
        If gdate <> "" Then
            ''change gdate from 25560611 to 20130611 for compare
            Dim strYear As String = gdate.Substring(0, 4)
            Dim strMonth As String = gdate.Substring(4, 4)
            Dim str_Year As String = CDbl(strYear) - 543
            Dim newYear As String = str_Year & strMonth
            strgdate = newYear
        End If

        Try
            _sqlBuilder.Append("SELECT * FROM l_instrumentitem s ")
            ' This uses = rather than LIKE, so the trimmed, uppercased text must equal the whole
            ' code or the whole name.
            _sqlBuilder.Append(" Where maininscl = @maininscl and (s.code = @q1")
            _sqlBuilder.Append(" Or s.name = @q2)")
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) = 4 Then
                    _sqlBuilder.Append(" and @gdateCon between DATE_FORMAT(s.startdate,'%Y%m%d') and DATE_FORMAT(s.expdate,'%Y%m%d') ")
                Else
                    _sqlBuilder.Append(" and (@gdate between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or @gdateCon between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd')) ")
                End If
            End If
            _sqlBuilder.Append(" order by s.code")
            Lc_SQL = _sqlBuilder.ToString

            Dim cmd As DbCommand = Lc_DataAcc.getCommand()
            cmd.CommandText = MapDBpath(Lc_SQL)
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@maininscl", If(maininscl, "")))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@q1", UCase(strServiceCode.Trim)))
            cmd.Parameters.Add(Lc_DataAcc.createParameter("@q2", UCase(strServiceCode.Trim)))
            If Not gdate Is Nothing Then
                If CDbl(Lc_DataAcc.TypeDBValue) <> 4 Then
                    cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdate", gdate))
                End If
                cmd.Parameters.Add(Lc_DataAcc.createParameter("@gdateCon", strgdate))
            End If
            Dim result As New DataSet
            result.Load(cmd.ExecuteReader, LoadOption.OverwriteChanges, "Table1")
            Ds = result
        Catch ex As Exception

        End Try

        Return Ds
    End Function

End Class
