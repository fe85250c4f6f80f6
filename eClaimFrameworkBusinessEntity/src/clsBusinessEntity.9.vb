' Builds parameterised INSERT commands for the tables that hold the detail rows of an e-claim.
' Each command comes from the shared Lc_DataAcc object, gets its SQL text and one parameter per
' placeholder, and is returned to the caller without being executed. The eleven builders that take
' no arguments leave every value as Nothing, or as an empty string for the service-item table, so
' the caller must assign each parameter by name before running the command. The two builders that
' take a typed EclaimDS row bind its values at once. Every statement writes ECLAIM_NO and HCODE
' first, so both values are needed for a row in any of these tables.
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports System.Data.Common
Imports System.Data


Imports _eClaim.Framework.BusinessEntity.clsValidate
Imports _eClaim.Framework.Common.clsDateTimeThai

Partial Public Class clsBusinessEntity
    ''' <summary>
    ''' Returns an insert command for m_laboratory with eight unbound parameters. The caller sets
    ''' the lab identifier, its status and both audit stamp pairs (create and update) before
    ''' executing it.
    ''' </summary>
    Private Function CreateInsertLaboratory43Command() As DbCommand
        ' CREATEDATE/CREATEBY and UPDATEDATE/UPDATEBY are plain parameters, so the database gets
        ' whatever stamp values the caller assigns. This SQL does not fill them in itself.
        Dim Lc_sql As String = "INSERT INTO m_laboratory(ECLAIM_NO,HCODE,LAB_ID,LAB_STATUS,CREATEDATE,CREATEBY,UPDATEDATE,UPDATEBY) values (@eclaim_no,@hcode,@lab_id,@lab_status,@createdate,@createby,@updatedate,@updateby)"

        ' A new command object comes back from Lc_DataAcc on each call, so two commands built here
        ' never share parameter values.
        Dim Lc_Cmd As DbCommand = Lc_DataAcc.getCommand
        Lc_Cmd.CommandText = Lc_sql

        ' Parameters are added in the same order as their placeholders in the VALUES list. Every
        ' parameter in this method starts with Nothing as its value.
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@lab_id", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@lab_status", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@createdate", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@createby", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@updatedate", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@updateby", Nothing))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Builds the insert for the single wide m_serviceitem row: the claim keys, a service type,
    ''' nineteen numbered SEV columns and seven charge and subtotal columns, 29 parameters in all.
    ''' </summary>
    Private Function CreateInsertServiceitemOP43Command() As DbCommand

        Dim Lc_Cmd As DbCommand = Lc_DataAcc.getCommand
        ' The vbCrLf breaks only split the statement for readability; the database treats them as
        ' whitespace. CHARGE_OHTER and @charge_ohter are the exact names the table and the
        ' parameter list use, so any code that sets this value must spell the name the same way.
        Lc_Cmd.CommandText = "INSERT INTO m_serviceitem(" & vbCrLf & _
        "ECLAIM_NO,HCODE,SERVICETYPE,SEV01,SEV02,SEV03,SEV04,SEV05,SEV06,SEV07,SEV08,SEV09,SEV10" & vbCrLf & _
        ",SEV11,SEV12,SEV13,SEV14,SEV15,SEV16,SEV17,SEV18,SEV19" & vbCrLf & _
        ",SEVPPCOM,CHARGE_RF,CHARGE_OHTER,SUMSALL_1,CHARGE_SELF,CHARGE_RULE,SUMSALL_2)" & vbCrLf & _
        "VALUES (@eclaim_no,@hcode,@servicetype,@sev01,@sev02,@sev03,@sev04,@sev05,@sev06,@sev07,@sev08,@sev09,@sev10" & vbCrLf & _
        ",@sev11,@sev12,@sev13,@sev14,@sev15,@sev16,@sev17,@sev18,@sev19" & vbCrLf & _
        ",@sevppcom,@charge_rf,@charge_ohter,@sumsall_1,@charge_self,@charge_rule,@sumsall_2)"

        ' Unlike the other builders here, these parameters start as empty strings rather than
        ' Nothing. Any value the caller leaves unassigned is therefore sent as "".
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@servicetype", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev01", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev02", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev03", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev04", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev05", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev06", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev07", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev08", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev09", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev10", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev11", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev12", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev13", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev14", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev15", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev16", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev17", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev18", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sev19", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sevppcom", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@charge_rf", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@charge_ohter", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sumsall_1", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@charge_self", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@charge_rule", ""))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sumsall_2", ""))

        Return Lc_Cmd

    End Function

    ''' <summary>
    ''' Returns the insert for one M_LEAVEDAY row. SEQ numbers the rows when a claim has several
    ''' periods.
    ''' </summary>
    Private Function CreateInsertLeavedayOP43Command() As DbCommand

        ' Out and back-in moments are stored as separate date and time columns (DATEOUT/TIMEOUT,
        ' DATEIN/TIMEIN), so the caller supplies four values per period. LEAVEDAY is a separate
        ' value; this SQL does not compute it from the dates.
        Dim Lc_sql = "INSERT INTO M_LEAVEDAY(ECLAIM_NO,HCODE,SEQ,DATEOUT,TIMEOUT,DATEIN,TIMEIN,LEAVEDAY) VALUES (@eclaim_no,@hcode,@seq,@dateout,@timeout,@datein,@timein,@leaveday)"

        Dim Lc_Cmd As DbCommand = Lc_DataAcc.getCommand
        Lc_Cmd.CommandText = Lc_sql

        ' All eight values start as Nothing and must be assigned by parameter name before
        ' execution.
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@dateout", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@timeout", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@datein", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@timein", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@leaveday", Nothing))
        Return Lc_Cmd

    End Function

    ''' <summary>
    ''' Builds the insert for m_medical_supplies. It has the same item layout as the SEV tables
    ''' (code, name, unit, quantity, cost, rate cost, two pay amounts, sequence) plus a use_status
    ''' column.
    ''' </summary>
    Private Function CreateInsertMedSupplyOP43Command() As DbCommand

        Dim Lc_Cmd As DbCommand = Lc_DataAcc.getCommand

        ' The parameter list below follows this column order exactly, ending with @use_status and
        ' then @seq.
        Lc_Cmd.CommandText = "insert into m_medical_supplies (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,use_status,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@use_status,@seq)"

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@qty", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@ratecost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totpay1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totcopay", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@use_status", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", Nothing))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Returns the insert for an m_ppcom item row: a group item name, an item name, a unit, a cost,
    ''' CHILD_DOB and a check status, all keyed by claim number and HCODE.
    ''' </summary>
    Private Function CreateInsertPPComOP43Command() As DbCommand

        ' CHILD_DOB is passed through as a parameter unchanged, so whatever type and format the
        ' caller assigns reaches the column directly.
        Dim Lc_sql = "INSERT INTO m_ppcom(ECLAIM_NO,HCODE,GR_ITEMNAME,ITEMNAME,UNIT,COST,CHILD_DOB,CHECKSTATUS) values (@eclaim_no,@hcode,@gr_itemname,@itemname,@unit,@cost,@child_dob,@checkstatus)"

        Dim Lc_Cmd As DbCommand = Lc_DataAcc.getCommand
        Lc_Cmd.CommandText = Lc_sql

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@gr_itemname", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@itemname", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@child_dob", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@checkstatus", Nothing))

        Return Lc_Cmd
    End Function
    ''' <summary>
    ''' Parameterless version of the procedure insert, for callers that fill values themselves.
    ''' CLASS and SUBCLASS are fixed in the SQL as 'P' and '1', so no caller can change them per
    ''' row.
    ''' </summary>
    Private Function CreateInsertProcOP43Command() As DbCommand

        ' The placeholder for DRPROC is named @drdx, and the name placeholder here is
        ' @proc1_names, not the @proc1_name used by CreateInsertProcCommand. Callers must set
        ' values under these exact names.
        Dim Lc_Sql As String = "INSERT INTO m_procedures (ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,PROC1,PROC1_NAMES,DRPROC,DATEIN,TIMEIN) values (@eclaim_no,@hcode,'P','1',@seq,@proc1,@proc1_names,@drdx,@datein,@timein)"
        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand
        Lc_Cmd.CommandText = Lc_Sql

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@proc1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@proc1_names", Nothing))
        ' This is the parameter that feeds the DRPROC column, despite its name.
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@drdx", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@datein", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@timein", Nothing))

        Return Lc_Cmd

    End Function

    ''' <summary>
    ''' Builds the insert for m_serviceother. Unlike the SEV tables, this SQL has no SEQ column and
    ''' instead carries DAY_MORPHINE as its last value.
    ''' </summary>
    Private Function CreateInsertServiceOtherOP43Command() As DbCommand

        ' The spaces after some commas in the column and value lists have no effect; placeholders
        ' still pair with columns by position in the SQL.
        Dim Lc_Sql As String = "INSERT INTO m_serviceother (ECLAIM_NO,HCODE,CODE,NAME, UNIT, QTY, COST,RATECOST,TOTPAY1,TOTCOPAY,DAY_MORPHINE ) values (@eclaim_no,@hcode,@code,@name, @unit, @qty, @cost,@ratecost,@totpay1,@totcopay,@day_morphine)"
        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand
        Lc_Cmd.CommandText = Lc_Sql


        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@qty", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@ratecost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totpay1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totcopay", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@day_morphine", Nothing))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Insert for M_SEV6. Its eleven columns match M_SEV13 exactly, so the same value-filling code
    ''' can serve both commands if it sets parameters by name.
    ''' </summary>
    Private Function CreateInsertSev6OP43Command() As DbCommand
        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand

        Lc_Cmd.CommandText = "insert into M_SEV6 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@seq)"

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@qty", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@ratecost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totpay1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totcopay", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", Nothing))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Insert for M_SEV7. Besides the common item columns it carries STATUS1, HCT and MCV, giving
    ''' fourteen parameters.
    ''' </summary>
    Private Function CreateInsertSev7OP43Command() As DbCommand
        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand

        ' STATUS1 sits between TOTPAY1 and TOTCOPAY, and the parameter list below keeps that same
        ' position.
        Lc_Cmd.CommandText = "insert into M_SEV7 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,status1,totcopay,seq,hct,mcv) " & vbCrLf & _
                             "values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@status1,@totcopay,@seq,@hct,@mcv)"

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@qty", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@ratecost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totpay1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@status1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totcopay", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hct", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@mcv", Nothing))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Insert for M_SEV13, with the same eleven-column item layout as M_SEV6.
    ''' </summary>
    Private Function CreateInsertSev13OP43Command() As DbCommand
        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand

        Lc_Cmd.CommandText = "insert into M_SEV13 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@seq)"

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@qty", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@ratecost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totpay1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totcopay", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", Nothing))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Insert for M_SEV15. It uses the common item layout plus a trailing BI column, twelve
    ''' parameters in total.
    ''' </summary>
    Private Function CreateInsertSev15OP43Command() As DbCommand
        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand

        ' BI is the only column that differs from the M_SEV13 statement. Omitting @bi would leave
        ' its placeholder unbound.
        Lc_Cmd.CommandText = "insert into M_SEV15 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,seq,bi) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@seq,@bi)"

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@code", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@name", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@unit", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@qty", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@ratecost", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totpay1", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@totcopay", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", Nothing))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@bi", Nothing))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Unlike the builders above, this one binds values from a typed M_DIAGNOSISRow at build time,
    ''' so the returned command is ready to execute for that single diagnosis. Build a new command
    ''' for each row.
    ''' </summary>
    Private Function CreateInsertDiagCommand(ByVal dr As EclaimDS.M_DIAGNOSISRow) As DbCommand

        ' CLASS is fixed as 'D' in the SQL, while SUBCLASS comes from the row. Diagnoses therefore
        ' keep their own subclass, whereas procedures always get '1'.
        Dim Lc_Sql As String = "INSERT INTO m_diagnosis (ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,SDX1,SDX1_NAME,DRDX,DATEIN,TIMEIN) " & _
                               "values (@eclaim_no,@hcode,'D',@subclass,@seq,@sdx1,@sdx1_name,@drdx,@datein,@timein)"

        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand
        Lc_Cmd.CommandText = Lc_Sql

        ' Each value is read through a typed row property. For a column holding DBNull, such a
        ' property raises an exception unless the dataset defines a null substitute, so a row with
        ' an empty column can fail here before any SQL runs.
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@subclass", dr.SUBCLASS))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sdx1", dr.SDX1))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@sdx1_name", dr.SDX1_NAME))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@drdx", dr.DRDX))
        ' DATEIN and TIMEIN are bound as separate values, matching the split date and time columns
        ' used by the other inserts in this class.
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@datein", dr.DATEIN))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@timein", dr.TIMEIN))

        Return Lc_Cmd
    End Function

    ''' <summary>
    ''' Row-based counterpart of CreateInsertProcOP43Command. It writes the same m_procedures
    ''' columns but takes every value from a typed M_PROCEDURESRow at build time.
    ''' </summary>
    Private Function CreateInsertProcCommand(ByVal dr As EclaimDS.M_PROCEDURESRow) As DbCommand

        ' CLASS 'P' and SUBCLASS '1' are literals here as well. Any SUBCLASS value on the row is
        ' never read by this method.
        Dim Lc_Sql As String = "INSERT INTO m_procedures (ECLAIM_NO,HCODE,CLASS,SUBCLASS,SEQ,PROC1,PROC1_NAMES,DRPROC,DATEIN,TIMEIN) " & _
                               "values (@eclaim_no,@hcode,'P','1',@seq,@proc1,@proc1_name,@drdx,@datein,@timein)"

        Dim Lc_Cmd As IDbCommand = Lc_DataAcc.getCommand
        Lc_Cmd.CommandText = Lc_Sql

        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@proc1", dr.PROC1))
        ' The row's PROC1_NAMES value is bound under the placeholder @proc1_name, which is the
        ' name that appears in this SQL.
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@proc1_name", dr.PROC1_NAMES))
        ' The row's DRPROC value goes into the parameter named @drdx, which is the placeholder
        ' that fills the DRPROC column.
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@drdx", dr.DRPROC))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@datein", dr.DATEIN))
        Lc_Cmd.Parameters.Add(Lc_DataAcc.createParameter("@timein", dr.TIMEIN))

        Return Lc_Cmd
    End Function
End Class
