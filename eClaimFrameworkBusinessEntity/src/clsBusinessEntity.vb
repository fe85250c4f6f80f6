Imports System.Text
Imports _eClaim.Framework.DataAccess
Imports MySql.Data.MySqlClient
Partial Public Class clsBusinessEntity
    ''' <summary>
    ''' Shared instance of this class, so callers can reach these data methods without creating
    ''' their own object.
    ''' </summary>
    Public Shared Lc_BusinessEntity As New clsBusinessEntity
    Public Shared Lc_DataAdp As Object
    Public Shared Lc_CommandBuilder As Object
    Dim Lc_Errmsg As String = Nothing
    ''' <summary>
    ''' Claim tables keyed by ECLAIM_NO that DeleteMData and CleanFragmentData walk in this order.
    ''' m_registerdata comes first, so DeleteMData removes the register row before the detail rows.
    ''' CleanFragmentData skips that first entry and uses it as the parent list when hunting
    ''' orphans.
    ''' </summary>
    Dim tablelist As String() = {"m_registerdata", _
                                    "m_diagnosis", _
                                    "m_hc", _
                                    "m_hc_cabreast", _
                                    "m_hc_opheart", _
                                    "m_instrument", _
                                    "m_ppcom", _
                                    "m_procedures", _
                                    "m_serviceitem", _
                                    "m_serviceother", _
                                    "m_leaveday", _
                                    "m_laboratory", _
                                    "m_drug", _
                                    "m_specialdiag", _
                                    "m_hc_ll", _
                                    "m_intensive_care_units", _
                                    "m_medical_supplies", _
                                    "m_sev13", _
                                    "m_sev15", _
                                    "m_sumfund", _
                                    "m_sum_oprefer", _
                                    "m_sev7", _
                                    "m_sev6"}
    Dim Lc_myComm As OleDb.OleDbCommand
    Dim Lc_myComm_MySql As MySqlCommand = New MySqlCommand
    Dim _oleDbTransaction As OleDb.OleDbTransaction
    Dim Lc_myTr_MySql As MySqlTransaction
    ''' <summary>
    ''' Shared by several methods. Each one gives it a fresh StringBuilder before appending, so no
    ''' SQL text carries over from an earlier call.
    ''' </summary>
    Dim _sqlBuilder As StringBuilder = Nothing
    ''' <summary>
    ''' Holds the SQL most recently built by any method on this instance. Each method overwrites it
    ''' before executing, so it reflects only the last statement sent.
    ''' </summary>
    Dim Lc_SQL As String = ""
    Public Function GetFileVersion() As String
        ' Reads the version of the assembly that defines the runtime type of this object, not the
        ' version of the calling program.
        Return Me.[GetType]().Assembly.GetName().Version.ToString()
    End Function
    ''' <summary>
    ''' Passes the caller's SQL text to CommExecuteTrans unchanged and returns its Boolean result.
    ''' </summary>
    Public Function ExecuteSql(ByVal strSQL As String) As Boolean
        Return CommExecuteTrans(strSQL)
    End Function
    ''' <summary>
    ''' Inserts one drug catalog row from the typed DataSet row and returns the affected-row count
    ''' from ExecuteNonQuery. The command comes from the shared data-access object, so it runs on
    ''' that object's connection.
    ''' </summary>
    Function insertDrugCatalog(ByRef dr As EclaimDS.L_DRUG_CATALOGRow)
        Dim dbCmd As System.Data.Common.DbCommand
        dbCmd = clsDataAccess.Lc_DataAcc.getCommand
        dbCmd.CommandText = "Insert into l_drug_catalog " & _
                            "(hospdrugcode,productcat,tmtid,specprep," & _
                            "genericname,tradename,dsfcode,dosageform,strength," & _
                            "content,unitprice,distributor,manufacturer,ised," & _
                            "ndc24,packsize,packprice," & _
                            "updateflag,datechange,dateupdate,dateeffective,filename," & _
                            "flag)" & _
                        " values (@hospdrugcode,@productcat,@tmtid," & _
                                    "@specprep,@genericname,@tradename," & _
                                    "@dsfcode,@dosageform,@strength,@content,@unitprice,@distributor,@manufacture," & _
                                    "@ised,@ndc24,@packsize,@packprice,@updateflag,@datechange,@dateupdate," & _
                                    "@dateeffective,@filename,@flag)"
        ' Parameters are added in the same order as their placeholders appear in the VALUES list.
        ' The @manufacture placeholder feeds the manufacturer column.
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hospdrugcode", dr.HOSPDRUGCODE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@productcat", dr.PRODUCTCAT))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@tmtid", dr.TMTID))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@specprep", dr.SPECPREP))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@genericname", dr.GENERICNAME))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@tradename", dr.TRADENAME))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dsfcode", dr.DSFCODE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dosageform", dr.DOSAGEFORM))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@strength", dr.STRENGTH))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@content", dr.CONTENT))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unitprice", dr.UNITPRICE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@distributor", dr.DISTRIBUTOR))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@manufacture", dr.MANUFACTURER))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ised", dr.ISED))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ndc24", dr.NDC24))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@packsize", dr.PACKSIZE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@packprice", dr.PACKPRICE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@updateflag", dr.UPDATEFLAG))
        ' A null DATECHANGE is sent as DBNull, so the column stays empty instead of the typed
        ' row's getter being read. Set dates go through createDateParameter.
        If dr.IsDATECHANGENull Then
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@datechange", DBNull.Value))
        Else
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@datechange", dr.DATECHANGE))
        End If
        If dr.IsDATEUPDATENull Then
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dateupdate", DBNull.Value))
        Else
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@dateupdate", dr.DATEUPDATE))
        End If
        ' Unlike DATECHANGE and DATEUPDATE, DATEEFFECTIVE gets no null check, so the row is
        ' expected to carry a value here.
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@dateeffective", dr.DATEEFFECTIVE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@filename", dr.FILENAME))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@flag", dr.FLAG))
        Return dbCmd.ExecuteNonQuery
    End Function

    ''' <summary>
    ''' Inserts a TMLT-style lookup row into a table whose name is built from the row's TYPE_L. A
    ''' TYPE_L of LAB targets table L_LAB. The row's TYPE_L is also stored in the TYPE_L column.
    ''' </summary>
    Function insertTMLT(ByRef dr As EclaimDS.L_TMLTRow)

        Dim dbCmd As System.Data.Common.DbCommand
        dbCmd = clsDataAccess.Lc_DataAcc.getCommand
        ' Only the table name is concatenated. Every column value travels as a parameter in
        ' placeholder order.
        dbCmd.CommandText = "Insert into L_" & dr.TYPE_L & _
                            " (CODE,NAME,UNIT,COST,GYEAR,EXPDATE,STARTDATE,FLAG,TYPE_INSERT,LABCODE,TMLTCODE,TMLTNAME,HCODE_PRICE,LOINC,TYPE_L,MAININSCL)" & _
                        " values (@CODE,@NAME,@UNIT,@COST,@GYEAR,@EXPDATE,@STARTDATE,@FLAG,@TYPE_INSERT,@LABCODE,@TMLTCODE,@TMLTNAME,@HCODE_PRICE,@LOINC,@TYPE_L,@MAININSCL)"
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@CODE", dr.CODE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@NAME", dr.NAME))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@UNIT", dr.UNIT))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@COST", dr.COST))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@GYEAR", dr.GYEAR))
        ' Missing EXPDATE or STARTDATE values become DBNull rather than going through
        ' createDateParameter.
        If dr.IsEXPDATENull Then
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@EXPDATE", DBNull.Value))
        Else
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@EXPDATE", dr.EXPDATE))
        End If
        If dr.IsSTARTDATENull Then
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@STARTDATE", DBNull.Value))
        Else
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@STARTDATE", dr.STARTDATE))
        End If
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@FLAG", dr.FLAG))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TYPE_INSERT", dr.TYPE_INSERT))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LABCODE", dr.LABCode))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TMLTCODE", dr.TMLTCODE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TMLTNAME", dr.TMLTNAME))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@HCODE_PRICE", dr.HCODE_PRICE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@LOINC", dr.LOINC))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@TYPE_L", dr.TYPE_L))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@MAININSCL", dr.MAININSCL))
        ' Echoes the target type to the console before the insert runs.
        Console.WriteLine(dr.TYPE_L)
        Return dbCmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Rewrites the descriptive columns of an existing catalog entry, matched on hospdrugcode. It
    ''' returns the affected-row count, which is 0 when no entry has that code. unitprice,
    ''' packprice, updateflag, dateupdate, dateeffective and flag are not in the SET list, so their
    ''' stored values stay as they were.
    ''' </summary>
    Function updateDrugCatalog(ByRef dr As EclaimDS.L_DRUG_CATALOGRow)
        Dim dbCmd As System.Data.Common.DbCommand
        dbCmd = clsDataAccess.Lc_DataAcc.getCommand
        dbCmd.CommandText = "update l_drug_catalog set" & _
                            " productcat=@productcat,tmtid=@tmtid,specprep=@specprep," & _
                            "genericname=@genericname,tradename=@tradename,dsfcode=@dsfcode," & _
                            "dosageform=@dosageform,strength=@strength," & _
                            "content=@content,distributor=@distributor,manufacturer=@manufacture," & _
                            "ised=@ised,ndc24=@ndc24,packsize=@packsize," & _
                            "datechange=@datechange,filename=@filename" & _
                        " where hospdrugcode=@hospdrugcode"
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@productcat", dr.PRODUCTCAT))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@tmtid", dr.TMTID))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@specprep", dr.SPECPREP))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@genericname", dr.GENERICNAME))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@tradename", dr.TRADENAME))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dsfcode", dr.DSFCODE))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dosageform", dr.DOSAGEFORM))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@strength", dr.STRENGTH))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@content", dr.CONTENT))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@distributor", dr.DISTRIBUTOR))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@manufacture", dr.MANUFACTURER))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ised", dr.ISED))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ndc24", dr.NDC24))
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@packsize", dr.PACKSIZE))
        If dr.IsDATECHANGENull Then
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@datechange", DBNull.Value))
        Else
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@datechange", dr.DATECHANGE))
        End If
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@filename", dr.FILENAME))
        ' hospdrugcode is added last because its placeholder sits in the WHERE clause after all
        ' the SET placeholders. This keeps the parameter order aligned with the SQL text.
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hospdrugcode", dr.HOSPDRUGCODE))
        Return dbCmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Marks an entry as cancelled by setting updateflag to 'D' rather than deleting it, so the row
    ''' remains in l_drug_catalog.
    ''' </summary>
    Function cancelDrugCatalog(ByRef dr As EclaimDS.L_DRUG_CATALOGRow)
        Dim dbCmd As System.Data.Common.DbCommand
        dbCmd = clsDataAccess.Lc_DataAcc.getCommand
        dbCmd.CommandText = "update l_drug_catalog set" & _
                            " updateflag='D' where hospdrugcode=@hospdrugcode"
        dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hospdrugcode", dr.HOSPDRUGCODE))
        Return dbCmd.ExecuteNonQuery
    End Function
    ''' <summary>
    ''' Finds every distinct tran_id that links a register row sent in the given file to
    ''' m_sum_subfund. It then deletes the subfund rows one tran_id at a time through
    ''' deleteSubfundByTranid.
    ''' </summary>
    Function deleteSubfundByFile(ByVal filename_send) As Boolean
        Dim ds As DataSet = Nothing
        Try
            ' The file name goes through EscapeSqlValue before being placed inside the quoted
            ' literal. The join limits results to transactions that actually have subfund rows.
            Lc_SQL = String.Format("Select distinct a.tran_id from m_registerdata a inner Join m_sum_subfund b On(a.tran_id = b.tran_id) where a.filename_send = '{0}'", EscapeSqlValue(filename_send))
            ds = GetDataAdp(Lc_SQL, "Table1")
            Dim dt As DataTable = ds.Tables(0)
            For Each dr As DataRow In dt.Rows
                ' Each tran_id produces its own delete statement. The loop stops at the first
                ' exception, and any deletes already issued are not undone here.
                deleteSubfundByTranid(dr.Item("tran_id"))
            Next
        Catch ex As Exception
            ' Errors are shown in a message box rather than being passed to the caller.
            MsgBox(ex.ToString)
        End Try
    End Function
    Function deleteSubfundByTranid(ByVal tran_id As String) As Boolean
        ' Removes all m_sum_subfund rows for one transaction. The tran_id is placed in the quoted
        ' literal as given.
        Lc_SQL = String.Format("delete from m_sum_subfund where tran_id  = '{0}'", tran_id)
        Return CommExecuteTrans(Lc_SQL)
    End Function

    Function deleteRegisterByFile(ByVal eclaim_no As String) As Boolean
        ' Deletes register rows matching the given eclaim_no, and only those. Detail tables are
        ' left untouched; DeleteMData or CleanFragmentData remove those rows.
        Lc_SQL = String.Format("delete from m_registerdata where eclaim_no  = '{0}'", eclaim_no)
        Return CommExecuteTrans(Lc_SQL)
    End Function

    ''' <summary>
    ''' Each of these single-table deletes removes one claim's rows from its table and returns
    ''' CommExecuteTrans's result.
    ''' </summary>
    Function deletePpcomByEclaimno(ByVal eclaim_no As String) As Boolean
        Lc_SQL = String.Format("delete from m_ppcom where eclaim_no  = '{0}'", eclaim_no)
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function deleteDiagByEclaimno(ByVal eclaim_no As String) As Boolean
        Lc_SQL = String.Format("delete from m_diagnosis where eclaim_no  = '{0}'", eclaim_no)
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function deleteProcByEclaimno(ByVal eclaim_no As String) As Boolean
        Lc_SQL = String.Format("delete from m_procedures where eclaim_no  = '{0}'", eclaim_no)
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function deleteServiceByEclaimno(ByVal eclaim_no As String) As Boolean
        Lc_SQL = String.Format("delete from m_serviceitem where eclaim_no  = '{0}'", eclaim_no)
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function deleteSumfundByFile(ByVal filename_send) As Boolean
        Dim tablename As String = "m_sumfund"
        If (filename_send.Contains("ORF")) Then

        End If

        ' In the format string, {1} is the table name and {0} is the escaped file name. All
        ' m_sumfund rows recorded under that sent file are removed.
        Lc_SQL = String.Format("delete from {1} where filename_send = '{0}'", EscapeSqlValue(filename_send), tablename)
        Return CommExecuteTrans(Lc_SQL)
    End Function
    ''' <summary>
    ''' Deletes one ID's rows from each m_12 table in list order. The local tablelist hides the
    ''' class-level list.
    ''' </summary>
    Function DeleteM12Data(ByVal strID As String, Optional ByVal deleteRegister As Boolean = True) As Boolean
        Dim tablelist() As String = {"m_12_registerdata", "m_12_diagnosis", "m_12_procedures", _
                                     "m_12_serviceitem", "m_12_aer", "m_12_lvd", "m_12_adp", "m_12_drug"}
        Try
            For Each tablename As String In tablelist
                ' When deleteRegister is False, only m_12_registerdata is skipped, so the detail
                ' rows go but the header row stays.
                If tablename = "m_12_registerdata" Then
                    If Not deleteRegister Then Continue For
                End If
                Lc_SQL = "Delete From " + tablename + " Where ID = @p0"
                ' The ID is supplied separately for the @p0 placeholder instead of being written
                ' into the SQL. CommExecuteTrans's Boolean result is not checked, so True only
                ' means no exception was raised.
                CommExecuteTrans(Lc_SQL, strID)
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Batch form of DeleteM12Data. It issues one IN-list delete per table for all the given IDs
    ''' and always includes the register table.
    ''' </summary>
    Function DeleteM12Data(ByVal strID As String()) As Boolean
        Dim tablelist() As String = {"m_12_registerdata", "m_12_diagnosis", "m_12_procedures", _
                                     "m_12_serviceitem", "m_12_aer", "m_12_lvd", "m_12_adp", "m_12_drug"}
        Try
            For Each tablename As String In tablelist
                _sqlBuilder = New StringBuilder()
                ' The register table gets the IDs unquoted, while the other tables get them
                ' quoted. For IDs 5 and 7 the clauses read ID in (5,7) and ID in ('5','7').
                If tablename = "m_12_registerdata" Then
                    _sqlBuilder.Append("Delete From " + tablename + " Where ID in (" + String.Join(",", strID) + ")")
                Else
                    _sqlBuilder.Append("Delete From " + tablename + " Where ID in ('" + String.Join("','", strID) + "')")
                End If
                Lc_SQL = _sqlBuilder.ToString
                CommExecuteTrans(Lc_SQL)
            Next
        Catch ex As Exception
            ' The first exception stops the loop and returns False. Tables processed before it
            ' have already received their deletes.
            Return False
        End Try
        Return True
    End Function
    Function DeleteMData(ByVal strECLAIM_NO As String) As Boolean
        Try
            For Each tablename As String In tablelist
                _sqlBuilder = New StringBuilder()
                _sqlBuilder.Append("Delete From " + tablename + " Where ECLAIM_NO = @p0")
                Lc_SQL = _sqlBuilder.ToString
                ' Results from CommExecuteTrans are ignored. True is returned whenever no
                ' exception escapes the loop.
                CommExecuteTrans(Lc_SQL, strECLAIM_NO)
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Batch form that escapes each claim number with EscapeSqlValue before quoting it. For A and B
    ''' the clause becomes ECLAIM_NO in ('A','B'). One statement is issued per table.
    ''' </summary>
    Function DeleteMData(ByVal strECLAIM_NO As String()) As Boolean
        Try
            For Each tablename As String In tablelist
                _sqlBuilder = New StringBuilder()
                _sqlBuilder.Append("Delete From " + tablename + " Where ECLAIM_NO in ('" + String.Join("','", Array.ConvertAll(strECLAIM_NO, AddressOf EscapeSqlValue)) + "')")
                Lc_SQL = _sqlBuilder.ToString
                CommExecuteTrans(Lc_SQL)
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Clears detail rows from every listed table except m_registerdata. Passing Nothing makes the
    ''' Trim call throw inside the Try, so the method returns False.
    ''' </summary>
    Function CleanFragmentData(Optional ByVal eclaim_no As String = "") As Boolean
        Try
            For Each tablename As String In tablelist
                ' The register table is the parent and is never touched here.
                If tablename = "m_registerdata" Then
                    Continue For
                End If
                _sqlBuilder = New StringBuilder()
                ' An empty or all-blank claim number switches to orphan cleanup. That removes
                ' detail rows whose ECLAIM_NO no longer appears in m_registerdata.
                If eclaim_no.Trim = "" Then
                    _sqlBuilder.Append("Delete From " + tablename.ToLower + " Where ECLAIM_NO not in (select ECLAIM_NO FROM m_registerdata )")
                Else
                    ' With a claim number, only that claim's detail rows are removed and its
                    ' register row is kept.
                    _sqlBuilder.Append("Delete From " + tablename.ToLower + " Where ECLAIM_NO = '" + eclaim_no + "'")
                End If
                Lc_SQL = _sqlBuilder.ToString
                CommExecuteTrans(Lc_SQL)
            Next
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Empties the named table, except for l_drug_catalog. For that table only rows with a null or
    ''' empty flag are deleted, so flagged entries survive. The name comparison is case-insensitive.
    ''' </summary>
    Function DeleteAll(ByVal tableName As String) As Boolean
        If tableName.ToLower = "l_drug_catalog" Then
            Lc_SQL = "Delete From l_drug_catalog where flag is null or flag = ''"
        Else
            Lc_SQL = "Delete From " + tableName.ToLower
        End If
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function DeleteAllTMLT(ByRef dr As EclaimDS.L_TMLTRow) As Boolean
        Try
            Lc_SQL = "Delete From L_" + dr.TYPE_L + " WHERE maininscl = @p0  and TYPE_INSERT = @p1 AND PROJECTCODE IS  NULL"
            Return CommExecuteTrans(Lc_SQL, dr.MAININSCL, dr.TYPE_INSERT)

        Catch ex As Exception
            ' A failure is reported in a message box, and the function then falls through without
            ' setting a return value.
            MsgBox(ex.ToString)
        End Try
    End Function
    Function DeleteDrug(ByVal tableName As String) As Boolean
        ' Uses the same flag filter as DeleteAll's l_drug_catalog case, removing only unflagged
        ' catalog rows.
        Lc_SQL = "Delete From l_drug_catalog where flag is null or flag = ''"
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function DeleteDrugCovid(ByVal tableName As String) As Boolean
        ' Removes the listed fixed hospital drug codes, plus an empty code, but only where flag is
        ' 'Y'. Unflagged rows with those codes stay.
        Lc_SQL = "Delete From l_drug_catalog where HOSPDRUGCODE IN ('COVID-DRUG1','COVID-DRUG2','COVID-DRUG3','COVID-DRUG4','COVID-DRUG5','COVID-DRUG6','COVID-DRUG7','COVID-DRUG8','COVID-DRUG9','COVID-DRUG10','') and flag = 'Y'"
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function DeleteAllOp43(ByVal tableName As String, ByVal eclaim_no As String) As Boolean
        ' Deletes one claim's rows from the named table. Both the lowercased table name and the
        ' claim number are concatenated into the text.
        Lc_SQL = "Delete From " + tableName.ToLower + " Where ECLAIM_NO = '" + eclaim_no + "'"
        Return CommExecuteTrans(Lc_SQL)
    End Function
    Function Truncate(ByVal tablename As String) As Boolean
        ' Uses TRUNCATE rather than DELETE on the lowercased table name, so every row goes in a
        ' single statement.
        Lc_SQL = "truncate table " + tablename.ToLower
        Return CommExecuteTrans(Lc_SQL)
    End Function
    ''' <summary>
    ''' Inserts a doctor without a column list, so the three values must match l_docter's column
    ''' order: code, name, specialty. Returns True only after ExecuteNonQuery succeeds.
    ''' </summary>
    Function Inst_L_DOCTER(ByVal strDOCCODE As String, ByVal strDOCNAME As String, ByVal strSpecialist As String) As Boolean
        Try
            Dim dbCmd As System.Data.Common.DbCommand
            dbCmd = clsDataAccess.Lc_DataAcc.getCommand()
            dbCmd.CommandText = "Insert into l_docter values (@doccode,@docname,@spec)"
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@doccode", strDOCCODE))
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@docname", strDOCNAME))
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@spec", strSpecialist))

            dbCmd.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    Function Update_L_DOCTER(ByVal strDOCCODE As String, ByVal strDOCNAME As String, ByVal strSpecialist As String) As Boolean
        Try
            Dim dbCmd As System.Data.Common.DbCommand
            dbCmd = clsDataAccess.Lc_DataAcc.getCommand()
            ' Changes name and specialty for the doctor matched on doccode. Parameters are added
            ' in the order their placeholders appear.
            dbCmd.CommandText = "update l_docter set docname=@docname,specialist=@spec where doccode=@doccode"
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@docname", strDOCNAME))
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@spec", strSpecialist))
            dbCmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@doccode", strDOCCODE))
            dbCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    Function Del_L_DOCTER(ByVal strDocCode As String) As Boolean
        Try
            ' Removes the doctor whose code matches, with the code placed directly inside the
            ' quoted literal.
            Lc_SQL = "Delete From l_docter Where DOCCODE = '" + strDocCode + "'"
            Return CommExecuteTrans(Lc_SQL)
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Removes every l_accessing_data row for the given user. The False default is kept when an
    ''' exception occurs, because the Catch is empty.
    ''' </summary>
    Function Del_L_ACCESSING_DATA(ByVal strUser As String) As Boolean
        Dim blndResult As Boolean = False
        Try
            _sqlBuilder = New StringBuilder()
            _sqlBuilder.Append("Delete From l_accessing_data ")
            _sqlBuilder.Append("WHERE USER = @p0")
            Lc_SQL = _sqlBuilder.ToString
            blndResult = CommExecuteTrans(Lc_SQL, strUser)
        Catch ex As Exception

        End Try
        Return blndResult
    End Function
    Function Inst_L_ACCESSING_DATA(ByVal strUser As String, ByVal strECLAIMNO As String) As Boolean
        Dim blndResult As Boolean = False
        Try
            _sqlBuilder = New StringBuilder()
            ' The VALUES list has no column names, so the user and claim number fill the table's
            ' first two columns by position, through @p0 and @p1.
            _sqlBuilder.Append("INSERT INTO l_accessing_data VALUES")
            _sqlBuilder.Append("(@p0,@p1)")
            Lc_SQL = _sqlBuilder.ToString
            blndResult = CommExecuteTrans(Lc_SQL, strUser, strECLAIMNO)
        Catch ex As Exception

        End Try
        Return blndResult
    End Function
    ''' <summary>
    ''' Clears every row of l_confighcode and returns False if an exception interrupts the call.
    ''' </summary>
    Function Delete_ConfigHcode() As Boolean
        Dim blndResult As Boolean = False
        Try
            Lc_SQL = "Delete From l_confighcode "
            blndResult = CommExecuteTrans(Lc_SQL)
        Catch ex As Exception

        End Try
        Return blndResult
    End Function
End Class
