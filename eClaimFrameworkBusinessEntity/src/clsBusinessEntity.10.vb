' Builds parameterized INSERT commands for claim detail tables, with one factory per target table,
' each mapping fields of a typed EclaimDS row onto named placeholders. Every factory gets a
' command from the shared DataAccess.clsDataAccess.Lc_DataAcc helper, sets its SQL text, binds one
' parameter per placeholder through createParameter and returns the command without executing it.
' The caller therefore decides the connection, the transaction and the order in which the inserts
' run. Most factories read their values from a row at call time; the sum-subfund factory instead
' returns a template whose parameters all start as Nothing and must be filled before execution.
' Numeric fields in the Sev tables pass through CastInt and CastDec, which are imported
' unqualified from clsFunction.
Imports System.Text.Encoding
Imports System.Data
Imports _eClaim.Framework.Common.clsFunction



Partial Public Class clsBusinessEntity

#Region "Create DataBase Command"

#Region "Service Till&Withrow"
   
#End Region

#Region "Create Add&DeleteInstrument"
    ''' <summary>
    ''' Writes an instrument row to m_serviceother. Unlike the Sev factories built from the same row
    ''' type, it binds QTY, COST and the payment totals as raw row values without CastInt or
    ''' CastDec, and it has no seq column.
    ''' </summary>
    Private Function CreateInsertServiceOtherCommand(ByVal dr As EclaimDS.M_INSTRUMENTRow) As System.Data.Common.DbCommand
        ' Eleven columns match eleven placeholders in the same order. Adding a column means
        ' editing both lists and adding a parameter below, otherwise the new placeholder is left
        ' unbound when the command runs.
        Dim sSQL As String = "INSERT INTO m_serviceother (ECLAIM_NO,HCODE,CODE,NAME, UNIT, QTY, COST,RATECOST,TOTPAY1,TOTCOPAY,DAY_MORPHINE ) values (@eclaim_no,@hcode,@code,@name, @unit, @qty, @cost,@ratecost,@totpay1,@totcopay,@day_morphine)"
        ' cmd is typed as IDbCommand here although the function returns DbCommand, so the Return
        ' converts whatever object getCommand produced at run time.
        Dim cmd As IDbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = sSQL
        ' Values are read from dr while the command is being built, so dr must already hold its
        ' final values. Under default typed DataSet settings, reading a column that is DBNull
        ' raises an exception at this point, and no command is returned.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cost", dr.COST))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ratecost", dr.RATECOST))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totpay1", dr.TOTPAY1))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totcopay", dr.TOTCOPAY))
        ' The row's QTYDAY value feeds the DAY_MORPHINE column. The parameter is named after the
        ' column, not the row property, so searching the SQL for QTYDAY will not find this
        ' mapping.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@day_morphine", dr.QTYDAY))
        ' Returned unexecuted; running and disposing it is left to the caller.
        Return cmd

    End Function


   
    ''' <summary>
    ''' Maps a leave-day row onto M_LEAVEDAY, binding SEQ alongside ECLAIM_NO and HCODE. Dates and
    ''' times go out as the separate DATEOUT/TIMEOUT and DATEIN/TIMEIN values held in the row, with
    ''' no conversion or combining here.
    ''' </summary>
    Private Function CreateInsertLeavedayCommand(ByVal dr As EclaimDS.M_LEAVEDAYRow) As System.Data.Common.DbCommand
        ' LEAVEDAY is taken as stored in the row and is not computed from the out and in dates, so
        ' whoever fills the row must keep it consistent with those dates.
        Dim sSQL = "INSERT INTO M_LEAVEDAY(ECLAIM_NO,HCODE,SEQ,DATEOUT,TIMEOUT,DATEIN,TIMEIN,LEAVEDAY) VALUES (@eclaim_no,@hcode,@seq,@dateout,@timeout,@datein,@timein,@leaveday)"
        Dim cmd As System.Data.Common.DbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = sSQL
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@dateout", dr.DATEOUT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@timeout", dr.TIMEOUT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@datein", dr.DATEIN))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@timein", dr.TIMEIN))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@leaveday", dr.LEAVEDAY))
        Return cmd
    End Function

  
#End Region

#Region "Create Add&DeleteIpcare Instrument"
    ''' <summary>
    ''' Writes an instrument row into M_SEV13. Its column list matches the Sev12, Sev6 and Sev8
    ''' factories, but like CreateInsertSev15Command it takes the generic M_INSTRUMENTRow rather
    ''' than a table-specific row type.
    ''' </summary>
    Private Function CreateInsertSev13Command(ByVal dr As EclaimDS.M_INSTRUMENTRow) As System.Data.Common.DbCommand
        Dim cmd As IDbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        ' The SQL is assigned directly instead of being staged in sSQL. Placeholders run eclaim_no
        ' through totcopay with seq last, and the parameters below follow that order.
        cmd.CommandText = "insert into M_SEV13 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@seq)"
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        ' QTY goes through CastInt and the four money fields through CastDec before binding, so
        ' the parameter values carry those helpers' result types rather than the row column types.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@qty", CastInt(dr.QTY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cost", CastDec(dr.COST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ratecost", CastDec(dr.RATECOST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totpay1", CastDec(dr.TOTPAY1)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totcopay", CastDec(dr.TOTCOPAY)))
        ' SEQ is bound raw, like the key and text fields above.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Return cmd
    End Function

    ''' <summary>
    ''' Same mapping as CreateInsertSev13Command plus one extra BI column, which is also cast
    ''' through CastDec. When changing anything, keep the column list, the placeholder list and the
    ''' parameter order aligned.
    ''' </summary>
    Private Function CreateInsertSev15Command(ByVal dr As EclaimDS.M_INSTRUMENTRow) As System.Data.Common.DbCommand
        Dim cmd As IDbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "insert into M_SEV15 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,bi,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@bi,@seq)"
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@qty", CastInt(dr.QTY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cost", CastDec(dr.COST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ratecost", CastDec(dr.RATECOST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totpay1", CastDec(dr.TOTPAY1)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totcopay", CastDec(dr.TOTCOPAY)))
        ' BI is the only field this table adds over M_SEV13, and it sits just before seq to match
        ' the VALUES order.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@bi", CastDec(dr.BI)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Return cmd
    End Function

    ''' <summary>
    ''' Same column set and casts as the Sev13 mapping, but aimed at M_SEV12 and typed to
    ''' M_SEV12Row, so only rows from that DataTable can be passed. A change to the shared column
    ''' set has to be repeated in each of these factories.
    ''' </summary>
    Private Function CreateInsertSev12Command(ByVal dr As EclaimDS.M_SEV12Row) As System.Data.Common.DbCommand
        Dim cmd As IDbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "insert into M_SEV12 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@seq)"
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        ' Uses the same cast pattern as the other Sev factories. For example, a row with QTY and
        ' COST set passes them as CastInt(QTY) and CastDec(COST), not as the raw column values.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@qty", CastInt(dr.QTY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cost", CastDec(dr.COST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ratecost", CastDec(dr.RATECOST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totpay1", CastDec(dr.TOTPAY1)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totcopay", CastDec(dr.TOTCOPAY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Return cmd
    End Function

    ''' <summary>
    ''' M_SEV6 counterpart taking M_SEV6Row, with the same column list and casts as
    ''' CreateInsertSev12Command.
    ''' </summary>
    Private Function CreateInsertSev6Command(ByVal dr As EclaimDS.M_SEV6Row) As System.Data.Common.DbCommand
        Dim cmd As IDbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "insert into M_SEV6 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@seq)"
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@qty", CastInt(dr.QTY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cost", CastDec(dr.COST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ratecost", CastDec(dr.RATECOST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totpay1", CastDec(dr.TOTPAY1)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totcopay", CastDec(dr.TOTCOPAY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Return cmd
    End Function

    ''' <summary>
    ''' M_SEV8 counterpart taking M_SEV8Row, with the same column list and casts as
    ''' CreateInsertSev12Command.
    ''' </summary>
    Private Function CreateInsertSev8Command(ByVal dr As EclaimDS.M_SEV8Row) As System.Data.Common.DbCommand
        Dim cmd As IDbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = "insert into M_SEV8 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,seq) values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@seq)"
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@qty", CastInt(dr.QTY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cost", CastDec(dr.COST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ratecost", CastDec(dr.RATECOST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totpay1", CastDec(dr.TOTPAY1)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totcopay", CastDec(dr.TOTCOPAY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Return cmd
    End Function

    ''' <summary>
    ''' Extends the common Sev layout with STATUS1, HCT, MCV, LABCODE, TMLTCODE, TMLTNAME,
    ''' HCODE_PRICE and LOINC, giving nineteen columns and nineteen parameters in all.
    ''' </summary>
    Private Function CreateInsertSev7Command(ByVal dr As EclaimDS.M_SEV7Row) As System.Data.Common.DbCommand
        Dim cmd As IDbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        ' The vbCrLf only separates the column list from VALUES and is whitespace to the SQL
        ' parser. Here status1 sits between totpay1 and totcopay, unlike the other Sev tables, and
        ' the parameters below follow this order.
        cmd.CommandText = "insert into M_SEV7 (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,status1,totcopay,seq,hct,mcv,labcode,tmltcode,tmltname,hcode_price,loinc) " & vbCrLf & _
         "values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@status1,@totcopay,@seq,@hct,@mcv,@labcode,@tmltcode,@tmltname,@hcodeprice,@loinc)"
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@qty", CastInt(dr.QTY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cost", CastDec(dr.COST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ratecost", CastDec(dr.RATECOST)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totpay1", CastDec(dr.TOTPAY1)))
        ' STATUS1 is bound raw, in the position it holds in the column list.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@status1", dr.STATUS1))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totcopay", CastDec(dr.TOTCOPAY)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        ' HCT and MCV are bound as the row holds them, with no CastDec, unlike the money fields
        ' and HCODE_PRICE.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hct", dr.HCT))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@mcv", dr.MCV))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@labcode", dr.LABCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@tmltcode", dr.TMLTCODE))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@tmltname", dr.TMLTNAME))
        ' The column is HCODE_PRICE but the placeholder is @hcodeprice. The name passed to
        ' createParameter must match the placeholder, not the column, or the placeholder stays
        ' unbound.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcodeprice", CastDec(dr.HCODE_PRICE)))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@loinc", dr.LOINC))
        Return cmd
    End Function


#End Region

#Region "Create Sum_Subfund Command"
    Private Function createInsertSumSubfundCommand() As System.Data.Common.DbCommand
        ' The column list is split across a string concatenation, with the break after FUND_TYPE.
        ' The VALUES list must keep the same twenty-two entries in the same order.
        Dim sSQL = "INSERT INTO m_sum_subfund (TRAN_ID,IPACC,HCODE,SUB_FUND,TOTL_AMT,TOTAL_RATE,PS_AF,ADJRW_LORNETRO,PRE_PAYMENT_RATE,ACT_AMT,PRE_PAYMENT_ACT_AMT,POINT,ITEM_CODE,ITEM_SOURCE,FUND_AF,FUND_TYPE," & _
                   "CANCEL_PAYMENT,CHARGE_RULE,EXPENSE_AMT,ITEM_REQ_QTY,ITEM_PAY_QTY,DENY) VALUES (@tran_id,@ipacc,@hcode,@sub_fund,@totl_amt,@total_rate,@ps_af,@adjrw_lornetro,@pre_payment_rate,@act_amt,@pre_payment_act_amt,@point,@item_code,@item_source,@fund_af,@fund_type,@cancel_payment,@charge_rule,@expense_amt,@item_req_qty,@item_pay_qty,@deny)"
        ' Held in a DbCommand variable that matches the return type, unlike the IDbCommand
        ' variables used by the Sev factories.
        Dim cmd As System.Data.Common.DbCommand = DataAccess.clsDataAccess.Lc_DataAcc.getCommand
        cmd.CommandText = sSQL
        ' Each parameter is registered with Nothing only to set up its name; the real values are
        ' expected to be assigned on the returned command.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@tran_id", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ipacc", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@hcode", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@sub_fund", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@totl_amt", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@total_rate", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@ps_af", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@adjrw_lornetro", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@pre_payment_rate", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@act_amt", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@pre_payment_act_amt", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@point", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@item_code", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@item_source", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@fund_af", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@fund_type", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@cancel_payment", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@charge_rule", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@expense_amt", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@item_req_qty", Nothing))
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@item_pay_qty", Nothing))
        ' DENY is last in both the column list and VALUES. A new column should be appended to both
        ' lists and get a parameter added here in the same position.
        cmd.Parameters.Add(DataAccess.clsDataAccess.Lc_DataAcc.createParameter("@deny", Nothing))
        ' The caller receives an unfilled template and is responsible for assigning every
        ' parameter value before running it.
        Return cmd
    End Function
#End Region

#End Region
End Class
