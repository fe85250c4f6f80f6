Option Strict Off
Imports System.Text
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common


Partial Public Class ClsBusiness


    Public Function FnTableIcus(ByVal strServiceCode As String, maininscl As String, Optional ByVal gdate As String = Nothing) As DataSet
        Dim Error_Flag As Boolean = False
        Dim Lc_Ds As DataSet = Nothing
        Dim dummyDate As String = ""
        _sqlBuilder = New StringBuilder
        ' When gdate is not empty, dummyDate is gdate with 543 subtracted from its first four
        ' digits and the last four kept. For example "25670115" gives year "2567", monthDate
        ' "0115", yearH "2024" and dummyDate "20240115". gdate needs at least eight characters and
        ' a numeric first four, otherwise Substring or CDbl throws here, before the Try, and the
        ' error reaches the caller. A Nothing gdate compares equal to "" and skips this block.
        If gdate <> "" Then
            Dim year As String = gdate.Substring(0, 4)
            Dim monthDate As String = gdate.Substring(4, 4)
            Dim yearH As String = CStr(CDbl(year) - 543)
            Dim setdummyDate As String = yearH & monthDate
            dummyDate = setdummyDate
        End If

        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            _sqlBuilder.Append("SELECT * FROM l_intensive_care_units s ")
            _sqlBuilder.Append(" Where maininscl = @maininscl and (s.code = @code")
            _sqlBuilder.Append(" Or s.name = @name)")
            ' Code and name receive the same trimmed, upper-cased input, so a row is found when
            ' either column equals it exactly. A Nothing strServiceCode makes Trim throw, and the
            ' empty Catch turns that into a Nothing result.
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@maininscl", maininscl))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", UCase(strServiceCode.Trim)))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", UCase(strServiceCode.Trim)))
            ' TypeOf is False only for a Nothing gdate, which skips the date filter. An empty
            ' gdate still adds the filter, with dummyDate "" as the value compared.
            If TypeOf gdate Is String Then
                If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                    ' Dates are compared as yyyyMMdd text, which sorts like the dates because the
                    ' width is fixed, and BETWEEN is inclusive at both ends. The MySQL branch
                    ' tests only the converted dummyDate.
                    _sqlBuilder.Append(" and @dummydate between DATE_FORMAT(s.startdate,'%Y%m%d') and DATE_FORMAT(s.expdate,'%Y%m%d') ")
                    cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dummydate", dummyDate))
                Else
                    ' This branch accepts a row when either gdate as given or the converted
                    ' dummyDate falls in its range, so both year forms are tried.
                    _sqlBuilder.Append(" and (@gdate between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or @dummydate between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd') )")
                    cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@gdate", gdate))
                    cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dummydate", dummyDate))
                End If
            End If
            ' The ORDER BY is appended after any date filter so that it stays at the end of the
            ' statement.
            _sqlBuilder.Append(" order by s.code")


            Lc_SQL = _sqlBuilder.ToString
            cmd.CommandText = Lc_SQL
            Dim Lc_Dt As DataTable = GetDataAdp(cmd)
            Lc_Ds = New DataSet
            ' The result is returned inside a new DataSet under the name "Table1". Adding a copy
            ' gives Tables.Add a table that belongs to no other DataSet.
            Dim tableCopy As DataTable = Lc_Dt.Copy
            tableCopy.TableName = "Table1"
            Lc_Ds.Tables.Add(tableCopy)
        Catch ex As Exception
        End Try
        ' Lc_Ds is still Nothing when anything inside the Try failed, so callers get Nothing on
        ' error.
        Return Lc_Ds
    End Function

    ''' <summary>
    ''' Same lookup and date handling as FnTableIcus, run against l_serviceother: an exact code or
    ''' name, the scheme in maininscl, and an optional date window.
    ''' </summary>
    Public Function FnTableServiceOthers(ByVal strServiceCode As String, maininscl As String, Optional ByVal gdate As String = Nothing) As DataSet
        Dim Error_Flag As Boolean = False
        Dim Lc_Ds As DataSet = Nothing
        Dim dummyDate As String = ""
        _sqlBuilder = New StringBuilder
        ' Same conversion as in FnTableIcus: "25670115" gives dummyDate "20240115", and a short or
        ' non-numeric gdate throws before the Try.
        If gdate <> "" Then
            Dim year As String = gdate.Substring(0, 4)
            Dim monthDate As String = gdate.Substring(4, 4)
            Dim yearH As String = CStr(CDbl(year) - 543)
            Dim setdummyDate As String = yearH & monthDate
            dummyDate = setdummyDate
        End If

        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            _sqlBuilder.Append("SELECT * FROM l_serviceother s ")
            _sqlBuilder.Append(" Where maininscl = @maininscl and (s.code = @code")
            _sqlBuilder.Append(" Or s.name = @name)")
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@maininscl", maininscl))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", UCase(strServiceCode.Trim)))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", UCase(strServiceCode.Trim)))
            ' Only a Nothing gdate skips the date filter. An empty gdate adds it with dummyDate
            ' "".
            If TypeOf gdate Is String Then
                If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                    ' The MySQL branch checks only the converted date, while the other branch
                    ' accepts either form.
                    _sqlBuilder.Append(" and @dummydate between DATE_FORMAT(s.startdate,'%Y%m%d') and DATE_FORMAT(s.expdate,'%Y%m%d') ")
                    cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dummydate", dummyDate))
                Else
                    _sqlBuilder.Append(" and (@gdate between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd') ")
                    _sqlBuilder.Append(" or @dummydate between FORMAT(s.startdate,'yyyyMMdd') and FORMAT(s.expdate,'yyyyMMdd') )")
                    cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@gdate", gdate))
                    cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dummydate", dummyDate))
                End If
            End If
            _sqlBuilder.Append(" order by s.code")


            Lc_SQL = _sqlBuilder.ToString
            cmd.CommandText = Lc_SQL
            Dim Lc_Dt As DataTable = GetDataAdp(cmd)
            Lc_Ds = New DataSet
            ' Wrapped as "Table1" in a new DataSet, the same as FnTableIcus.
            Dim tableCopy As DataTable = Lc_Dt.Copy
            tableCopy.TableName = "Table1"
            Lc_Ds.Tables.Add(tableCopy)
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function

    ''' <summary>
    ''' Searches instruments whose code or name contains the trimmed, upper-cased input, for one
    ''' scheme, patient type and date. Any exception leaves Lc_Dt as the empty, column-less table
    ''' created below.
    ''' </summary>
    Public Function FnTableInstrument(ByVal strInstrumentID As String, maininscl As String, gdate As Date, ptype As String) As DataTable
        Dim Error_Flag As Boolean = False
        Dim Lc_Ds As DataSet = Nothing
        _sqlBuilder = New StringBuilder
        Dim Lc_Dt As DataTable = New DataTable
        Try

            ' "IP" maps to "I", and every other value, Nothing included, maps to "O". Rows whose
            ' ptype is 'B' match either case.
            If ptype = "IP" Then
                ptype = "I"
            Else
                ptype = "O"
            End If

            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            ' A null startdate makes the row valid for any date. Otherwise gdate must fall in the
            ' inclusive range. The parameters below are added in the same order as their
            ' placeholders.
            cmd.CommandText = "select code,name,unit,cost,choice,SN,flag1 from l_instrumentitem where (code like @code or name like @name) and maininscl=@maininscl and (ptype='B' or ptype=@ptype) and (startdate is null or @gdate between startdate and expdate) order by code "
            ' For example the input " ab " becomes the pattern "%AB%" for both code and name.
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", "%" & UCase(strInstrumentID.Trim) & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", "%" & UCase(strInstrumentID.Trim) & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@maininscl", maininscl))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ptype", ptype))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@gdate", gdate))

            Lc_Dt = GetDataAdp(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function

    ''' <summary>
    ''' Contains search over company and model name joined with no separator, limited to one
    ''' instrument code and to enabled rows that are valid on gdate. A null ENDDATE leaves the range
    ''' open from STARTDATE onward.
    ''' </summary>
    Public Function FnTableInstCompany(ByVal strInstrumentID As String, ByVal COMPANY_NAME As String, gdate As Date) As DataTable
        Dim Lc_Dt As DataTable = New DataTable

        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            ' Only the join differs by database: the non-MySQL text uses & and MySQL uses CONCAT.
            ' For example COMPANY_NAME "ACME" and MODEL_NAME "X2" join to "ACMEX2", which the
            ' input "MEX" matches.
            If clsDataAccess.Lc_DataAcc.TypeDBValue <> eClaimDBType.MySQL Then
                cmd.CommandText = "select Trim(COMPANY_NAME) AS COMPANY_NAME, Trim(MODEL_NAME) AS MODEL_NAME, COMPANY_ID, MODEL_ID from 
                               l_company_insttype where (COMPANY_NAME & MODEL_NAME like @COMPANY_NAME)
                               and INSTCODE=@INSTCODE and ENABLED = 'Y'
                               and ((@gdate between STARTDATE And ENDDATE) Or (STARTDATE <= @gdate And ENDDATE Is null ) ) order by COMPANY_NAME,MODEL_NAME "
            Else
                cmd.CommandText = "select Trim(COMPANY_NAME) AS COMPANY_NAME, Trim(MODEL_NAME) AS MODEL_NAME, COMPANY_ID, MODEL_ID from 
                               l_company_insttype where (CONCAT(COMPANY_NAME,MODEL_NAME) like @COMPANY_NAME)
                               and INSTCODE=@INSTCODE and ENABLED = 'Y' 
                               and ((@gdate between STARTDATE and ENDDATE) or (STARTDATE <= @gdate and ENDDATE is null ) ) order by COMPANY_NAME,MODEL_NAME "
            End If

            ' Unlike FnTableInstrument, the input here is neither trimmed nor upper-cased.
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@COMPANY_NAME", "%" & COMPANY_NAME & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@INSTCODE", strInstrumentID))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@gdate", gdate))
            Lc_Dt = GetDataAdp(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function
    ''' <summary>
    ''' Lists model names containing MODEL_NAME for one company and instrument code, with the same
    ''' ENABLED and date-window rules as FnTableInstCompany.
    ''' </summary>
    Public Function FnTableInstModel(ByVal strInstrumentID As String, ByVal COMPANY_ID As String, MODEL_NAME As String, gdate As Date) As DataTable
        Dim Lc_Dt As DataTable = New DataTable
        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "select MODEL_NAME, MODEL_ID from 
                               l_company_insttype where MODEL_NAME like @MODEL_NAME and COMPANY_ID = @COMPANY_ID
                               and INSTCODE=@INSTCODE and ENABLED = 'Y'
                               and ((@gdate between STARTDATE And ENDDATE) Or (STARTDATE <= @gdate And ENDDATE Is null ) ) order by MODEL_NAME "
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MODEL_NAME", "%" & MODEL_NAME & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@COMPANY_ID", COMPANY_ID))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@INSTCODE", strInstrumentID))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@gdate", gdate))
            Lc_Dt = GetDataAdp(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function

    ''' <summary>
    ''' Exact lookup by company, model and instrument code. Unlike the overload that takes a date,
    ''' it applies no ENABLED or date filter and does not trim the names.
    ''' </summary>
    Public Function FnTableInstCompany(ByVal strInstrumentID As String, ByVal COMPANY_ID As String, MODEL_ID As String) As DataTable
        Dim Lc_Dt As DataTable = New DataTable
        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = String.Format("select COMPANY_NAME, MODEL_NAME, COMPANY_ID, MODEL_ID from 
                               l_company_insttype where (COMPANY_ID=@COMPANY_ID and MODEL_ID=@MODEL_ID) 
                               and INSTCODE=@INSTCODE order by COMPANY_ID,MODEL_ID ")
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@COMPANY_ID", COMPANY_ID))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MODEL_ID", MODEL_ID))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@INSTCODE", strInstrumentID))
            Lc_Dt = GetDataAdp(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function

    ''' <summary>
    ''' Contains match on the trimmed type for one instrument code. The sort puts higher type values
    ''' first and then orders by side. A Nothing type makes Trim throw, so the empty table is
    ''' returned.
    ''' </summary>
    Public Function FnTableInstType(ByVal type As String, ByVal strInstrumentID As String) As DataTable
        Dim Lc_Dt As DataTable = New DataTable
        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "select type, side, detail from l_inst_surgery_type where type like @type and instcode=@code order by instcode, type desc, side "
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@type", "%" & type.Trim & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", strInstrumentID))
            Lc_Dt = GetDataAdp(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function
    ''' <summary>
    ''' Same as the two-argument overload, narrowed to an exact side.
    ''' </summary>
    Public Function FnTableInstType(ByVal type As String, ByVal strInstrumentID As String, ByVal strSide As String) As DataTable
        Dim Lc_Dt As DataTable = New DataTable
        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "select type, side, detail from l_inst_surgery_type where type like @type 
                                              and instcode=@code and side=@side order by instcode, type desc, side "
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@type", "%" & type.Trim & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", strInstrumentID))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@side", strSide))
            Lc_Dt = GetDataAdp(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function
    ''' <summary>
    ''' Contains match on the trimmed lot number within one company and model, sorted by lot number.
    ''' </summary>
    Public Function FnTableInstLot(ByVal COMPANY_ID As String, MODEL_ID As String, LOT_NO As String) As DataTable
        Dim Lc_Dt As DataTable = New DataTable
        Try
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = "select LOT_NO, COMPANY_ID, MODEL_ID from l_company_instlot where LOT_NO like @LOT_NO and COMPANY_ID=@COMPANY_ID and MODEL_ID = @MODEL_ID order by LOT_NO"

            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LOT_NO", "%" & LOT_NO.Trim & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@COMPANY_ID", COMPANY_ID))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MODEL_ID", MODEL_ID))
            Lc_Dt = GetDataAdp(cmd)
        Catch ex As Exception
        End Try
        Return Lc_Dt
    End Function

    ''' <summary>
    ''' Exact lookup by didstd in l_drug_ca. The result is wrapped in a DataSet only so that its
    ''' first table can be returned.
    ''' </summary>
    Public Function FnTableDrugCa(ByVal didstd As String) As DataTable
        Dim Lc_Ds As DataSet = Nothing
        Try

            Lc_SQL = "SELECT * FROM l_drug_ca where didstd = @didstd"

            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = Lc_SQL
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@didstd", didstd))
            Dim Lc_Dt As DataTable = GetDataAdp(cmd)
            Lc_Ds = New DataSet
            Dim tableCopy As DataTable = Lc_Dt.Copy
            tableCopy.TableName = "Table1"
            Lc_Ds.Tables.Add(tableCopy)
        Catch ex As Exception
        End Try
        ' If the Try failed, Lc_Ds is still Nothing, so this line raises instead of returning a
        ' table.
        Return Lc_Ds.Tables(0)
    End Function
    ''' <summary>
    ''' Returns True when no l_drug_catalog row has this filename. There is no Try, so database
    ''' errors reach the caller.
    ''' </summary>
    Public Function checkDrugCatalogFilename(ByVal filename As String)
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "select count(0) from l_drug_catalog where filename=@filename"
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@filename", filename))
        Return clsFunction.CastInt(cmd.ExecuteScalar) = 0
    End Function
    ''' <summary>
    ''' Drug search that keeps, for each hospdrugcode, only the version in effect on qdate, and then
    ''' drops versions flagged 'D'. Errors are caught, and the function then returns Nothing. The
    ''' Finally closes the reader either way.
    ''' </summary>
    Public Function FnDrugCatalog(q As String, qdate As Date, ptype As String, maininscl As String) As DataTable
        Dim dr As System.Data.Common.DbDataReader = Nothing
        Dim dt As DataTable
        Try
            dt = New DataTable
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            _sqlBuilder = New StringBuilder
            _sqlBuilder.Append("select hospdrugcode,tmtid,tradename,genericname,manufacturer as companyname,strength,content as unit,dosageform,unitprice as cost,ised as grpcode,ndc24 as didstd,updateflag,DATEEFFECTIVE ")
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                ' keycode joins hospdrugcode and tmtid. Outside Access, ifnull turns a null tmtid
                ' into "", so code "H1" with no tmtid gives "H1".
                _sqlBuilder.Append(",hospdrugcode & tmtid as keycode")
            Else
                _sqlBuilder.Append(",concat(hospdrugcode,ifnull(tmtid,'')) as KEYCODE")
            End If
            _sqlBuilder.Append(" FROM l_drug_catalog a where ")
            ' The correlated subquery picks, for each hospdrugcode, the latest dateeffective not
            ' after qdate. For example, with versions effective on day 1 and day 10 and qdate on
            ' day 5, only the day-1 version is returned. A drug whose first version comes after
            ' qdate is left out.
            _sqlBuilder.Append(" dateeffective = (select max(dateeffective) from l_drug_catalog b where a.hospdrugcode=b.hospdrugcode and b.dateeffective <= @qdate)")
            ' The same contains pattern is tested against the code, ndc24, the generic name and
            ' the trade name, each through its own parameter.
            _sqlBuilder.Append(" and (hospdrugcode like @q1")
            _sqlBuilder.Append(" or ndc24 like @q2 ")
            _sqlBuilder.Append(" or genericname like @q3 or tradename like @q4)")
            ' For ptype "O" the two listed codes are excluded, and for the three listed schemes
            ' 'XXXX3' is excluded. These values are fixed in the text.
            If ptype = "O" Then
                _sqlBuilder.Append(" and hospdrugcode not in ('NHSOED','NHSONED')")
            End If
            If maininscl = "UCS" Or maininscl = "SSS" Or maininscl = "SSI" Then
                _sqlBuilder.Append(" and hospdrugcode not in ('XXXX3')")
            End If
            _sqlBuilder.Append(" ORDER BY HOSPDRUGCODE,DATEEFFECTIVE ")
            cmd.CommandText = _sqlBuilder.ToString
            ' Parameters follow the order of the placeholders in the text: @qdate in the subquery
            ' first, then @q1 to @q4.
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@qdate", qdate))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q1", "%" & q & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q2", "%" & q & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q3", "%" & q & "%"))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q4", "%" & q & "%"))
            dr = cmd.ExecuteReader
            dt.Load(dr)

            Dim dv As DataView = dt.DefaultView
            ' The 'D' filter runs after the latest version has been chosen. If the version in
            ' effect on qdate is flagged 'D', the drug is dropped rather than falling back to an
            ' older version.
            dv.RowFilter = "updateflag<>'D'"



            Return dv.ToTable
        Catch ex As Exception
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try

    End Function

    ''' <summary>
    ''' Fetches one hospdrugcode exactly and reduces the result to a single version. There is no
    ''' Try, so errors reach the caller.
    ''' </summary>
    Public Function GetDrugCatalog(ByVal q As String, qdate As Date, ptype As String, tmtid As String) As DataTable
        Dim dr As System.Data.Common.DbDataReader
        Dim dt As New DataTable
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select hospdrugcode,ndc24 as didstd,tradename,genericname,distributor as companyname,strength,content as unit,dosageform,unitprice as cost,ised as grpcode,tmtid,updateflag,dateeffective ")
        If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
            _sqlBuilder.Append(",hospdrugcode & tmtid as keycode")
        Else
            _sqlBuilder.Append(",concat(hospdrugcode,ifnull(tmtid,'')) as keycode")
        End If
        ' Unlike FnDrugCatalog there is no max subquery here: every version up to qdate is read,
        ' oldest first.
        _sqlBuilder.Append(" FROM l_drug_catalog where dateeffective <= @qdate and ")
        _sqlBuilder.Append(" hospdrugcode = @q")
        If ptype = "O" Then
            _sqlBuilder.Append(" and hospdrugcode not in ('NHSOED','NHSONED')")
        End If
        _sqlBuilder.Append(" ORDER BY HOSPDRUGCODE,DATEEFFECTIVE")
        cmd.CommandText = _sqlBuilder.ToString
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@qdate", qdate))
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q", q))
        dr = cmd.ExecuteReader
        ' With HOSPDRUGCODE as the primary key, DataTable.Load merges each incoming row into the
        ' existing row with the same key instead of adding another. Rows arrive in DATEEFFECTIVE
        ' order, so the last one wins: versions from day 1 and day 10 leave one row holding the
        ' day-10 values.
        dt.Columns.Add("HOSPDRUGCODE")
        dt.PrimaryKey = New DataColumn() {dt.Columns("HOSPDRUGCODE")}
        dt.Load(dr)

        Dim dv As DataView = dt.DefaultView
        ' The filter runs on that one surviving row, so a latest version flagged 'D' gives an
        ' empty result.
        dv.RowFilter = "updateflag<>'D'"
        Dim result As DataTable = dv.ToTable

        Return result

    End Function

    ''' <summary>
    ''' Reads every version of one hospdrugcode regardless of date, with no ORDER BY and no primary
    ''' key, so several rows can come back in the database's order. Errors reach the caller.
    ''' </summary>
    Public Function CheckDrugCatalog(ByVal q As String, qdate As Date, ptype As String) As DataTable
        Dim dr As System.Data.Common.DbDataReader
        Dim dt As New DataTable
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select hospdrugcode,ndc24 as didstd,tradename,genericname,distributor as companyname,strength,content as unit,dosageform,unitprice as cost,ised as grpcode,tmtid,updateflag,dateeffective ")
        _sqlBuilder.Append(" FROM l_drug_catalog where ")
        _sqlBuilder.Append(" hospdrugcode = @q")
        If ptype = "O" Then
            _sqlBuilder.Append(" and hospdrugcode not in ('NHSOED','NHSONED')")
        End If
        cmd.CommandText = _sqlBuilder.ToString
        cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q", q))
        dr = cmd.ExecuteReader
        dt.Load(dr)

        Dim dv As DataView = dt.DefaultView
        dv.RowFilter = "updateflag<>'D'"
        Return dv.ToTable
    End Function
    ''' <summary>
    ''' q is appended verbatim after updateflag&lt;&gt;'D', so it must continue the WHERE clause,
    ''' for example by starting with AND, or add an ORDER BY. An empty q returns every row not
    ''' flagged 'D'. There is no Try, so errors reach the caller.
    ''' </summary>
    Public Function FnDrugCatalog(ByVal q As String) As DataTable
        Dim dr As System.Data.Common.DbDataReader
        Dim dt As New DataTable
        Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("select * FROM l_drug_catalog ")
        _sqlBuilder.Append(" where updateflag<>'D' ")
        _sqlBuilder.Append(q)
        cmd.CommandText = _sqlBuilder.ToString

        dr = cmd.ExecuteReader
        dt.Load(dr)

        Return dt
    End Function

    Public Function FnTableDrug(ByVal Str As String) As DataSet
        Dim Error_Flag As Boolean = False
        Dim Lc_Ds As DataSet = Nothing


        _sqlBuilder = New StringBuilder
        Try

            _sqlBuilder.Append("SELECT d.didstd, d.tradename, d.regno, d.companyname, ")
            _sqlBuilder.Append(" d.strength, d.dosageform, d.unit, d.genericname, d.grpcode, g.grpname ")
            _sqlBuilder.Append(" FROM l_drug d left join l_drug_group g ")
            _sqlBuilder.Append(" on d.grpcode = g.grpcode ")
            ' Str is inserted verbatim as the WHERE clause of both halves of the UNION, so it must
            ' be valid for l_drug and l_drug_lornetro alike and may use the aliases d and g. UNION
            ' drops rows that are identical across the halves, and the ORDER BY sorts the combined
            ' result.
            _sqlBuilder.Append(" WHERE " & Str)
            _sqlBuilder.Append(" UNION ")
            _sqlBuilder.Append("SELECT d.didstd, d.tradename, d.regno, d.companyname, ")
            _sqlBuilder.Append(" d.strength, d.dosageform, d.unit, d.genericname, d.grpcode, g.grpname ")
            _sqlBuilder.Append(" FROM l_drug_lornetro d left join l_drug_group g ")
            _sqlBuilder.Append(" on d.grpcode = g.grpcode ")
            _sqlBuilder.Append(" WHERE " & Str)
            _sqlBuilder.Append(" order by tradename asc ")


            Lc_SQL = _sqlBuilder.ToString
            ' This overload of GetDataAdp takes the SQL text and the table name. Lc_Ds stays
            ' Nothing on any error.
            Lc_Ds = GetDataAdp(Lc_SQL, "Table1")
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function

    ''' <summary>
    ''' Exact didstd lookup across both drug tables. On failure the empty table created below is
    ''' returned.
    ''' </summary>
    Public Function FnTableDrugByDidstd(ByVal didstd As String) As DataTable
        Dim Error_Flag As Boolean = False
        Dim Lc_dt As New DataTable


        _sqlBuilder = New StringBuilder
        Try

            _sqlBuilder.Append("SELECT d.didstd, d.tradename, d.regno, d.companyname, ")
            _sqlBuilder.Append(" d.strength, d.dosageform, d.unit, d.genericname, d.grpcode, g.grpname ")
            _sqlBuilder.Append(" FROM l_drug d left join l_drug_group g ")
            _sqlBuilder.Append(" on d.grpcode = g.grpcode ")
            _sqlBuilder.Append(" WHERE DIDSTD=@didstd")
            _sqlBuilder.Append(" UNION ")
            _sqlBuilder.Append("SELECT d.didstd, d.tradename, d.regno, d.companyname, ")
            _sqlBuilder.Append(" d.strength, d.dosageform, d.unit, d.genericname, d.grpcode, g.grpname ")
            _sqlBuilder.Append(" FROM l_drug_lornetro d left join l_drug_group g ")
            _sqlBuilder.Append(" on d.grpcode = g.grpcode ")
            _sqlBuilder.Append(" WHERE DIDSTD=@didstd2")
            _sqlBuilder.Append(" order by tradename asc ")


            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = Lc_SQL
            ' Each WHERE has its own parameter name carrying the same value, so every placeholder
            ' gets exactly one parameter, in order.
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@didstd", didstd))
            cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@didstd2", didstd))
            Lc_dt.Load(cmd.ExecuteReader)
        Catch ex As Exception
        End Try
        Return Lc_dt
    End Function

    ''' <summary>
    ''' Searches both drug tables by didstd or by trade or generic name, and returns Nothing on any
    ''' error.
    ''' </summary>
    Public Function FnTableDrug(ByVal val As String, ByVal sType As String) As DataSet
        Dim Error_Flag As Boolean = False
        Dim Lc_Ds As DataSet = Nothing

        _sqlBuilder = New StringBuilder
        ' Numeric input always switches to a code search, whatever sType says. For example "123"
        ' searches for didstd like "%123%".
        If IsNumeric(val) Then sType = "Code"

        Try
            _sqlBuilder.Remove(0, _sqlBuilder.Length)
            _sqlBuilder.Append("SELECT ")
            ' Access limits only the l_drug half, through TOP 50.
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.Access Then
                _sqlBuilder.Append(" top 50")
            End If

            _sqlBuilder.Append(" didstd,tradename,genericname,regno,companyname,strength,dosageform,unit,cost,grpcode FROM l_drug ")
            If sType = "Code" Then
                _sqlBuilder.Append(" Where didstd like @q1")
            Else
                _sqlBuilder.Append(" Where tradename like @q1")
                _sqlBuilder.Append(" Or genericname like @q2")
            End If
            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                ' For MySQL the l_drug half is wrapped in parentheses with LIMIT 50, so the limit
                ' applies to that half alone. The l_drug_lornetro half is not limited on any
                ' database.
                _sqlBuilder.Insert(0, "(")
                _sqlBuilder.Append(" limit 50)")
            End If

            _sqlBuilder.Append(" UNION ")
            _sqlBuilder.Append("SELECT didstd, tradename,genericname, regno, companyname,strength,dosageform,unit,cost,grpcode ")
            _sqlBuilder.Append(" FROM l_drug_lornetro ")

            If sType = "Code" Then
                _sqlBuilder.Append(" Where didstd like @q2")
                ' This ORDER BY follows the last half and sorts the combined result.
                _sqlBuilder.Append(" order by didstd asc ")
            Else
                _sqlBuilder.Append(" Where tradename like @q3")
                _sqlBuilder.Append(" Or genericname like @q4")
                _sqlBuilder.Append(" order by tradename asc ")
            End If



            Lc_SQL = _sqlBuilder.ToString
            Dim cmd As System.Data.Common.DbCommand = clsDataAccess.Lc_DataAcc.getCommand
            cmd.CommandText = Lc_SQL
            ' Code searches use the trimmed input as typed for @q1 and @q2. Name searches
            ' upper-case it for all four placeholders, in their order in the text.
            If sType = "Code" Then
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q1", "%" & val.Trim & "%"))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q2", "%" & val.Trim & "%"))
            Else
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q1", "%" & UCase(val.Trim) & "%"))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q2", "%" & UCase(val.Trim) & "%"))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q3", "%" & UCase(val.Trim) & "%"))
                cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@q4", "%" & UCase(val.Trim) & "%"))
            End If
            Dim Lc_Dt As DataTable = GetDataAdp(cmd)
            Lc_Ds = New DataSet
            ' The result is wrapped as "Table1" in a new DataSet, the same as in FnTableIcus.
            Dim tableCopy As DataTable = Lc_Dt.Copy
            tableCopy.TableName = "Table1"
            Lc_Ds.Tables.Add(tableCopy)
        Catch ex As Exception
        End Try
        Return Lc_Ds
    End Function
End Class
