' Builds parameterised INSERT commands for the detail tables of one eClaim record, with one
' private builder per table, each starting from ECLAIM_NO and HCODE. The builders work in two
' ways. Those that take a typed EclaimDS row bind its values at once. The hc, opheart, LL and
' serviceitem builders bind every parameter to an empty string, so the caller must fill in each
' value by name before running the command. None of the methods executes a command or opens a
' connection: each gets a command from clsDataAccess.Lc_DataAcc, sets CommandText and adds
' parameters. The PPCOM and drug builders also write back into the row they are given, so those
' changes stay in the dataset after the call.
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Text
Imports MySql.Data.MySqlClient

Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common

Partial Public Class clsBusinessEntity

    Private Function CreateInsertHcCommand() As DbCommand
        Dim Lc_sqlinsert As String = "INSERT INTO m_hc" _
      & "(ECLAIM_NO,HCODE,HC_ID,UNIT,COST) " _
      & "values (@eclaim_no,@hcode,@hc_id,@unit,@cost)"
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        Lc_cmd.CommandText = Lc_sqlinsert
        ' The empty string is only an initial value. Parameters are added in the same order as the
        ' VALUES placeholders, so binding stays correct whether the provider matches parameters by
        ' name or by position.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hc_id", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", ""))

        Return Lc_cmd
    End Function

    ''' <summary>
    ''' Binds all 15 m_hc_cabreast columns straight from the typed row, one parameter per column in
    ''' placeholder order. In a generated typed DataSet, reading a column that holds DBNull raises
    ''' an exception by default, so every column read here must have a value.
    ''' </summary>
    Private Function CreateInsertHcCaCommand(ByVal dr As EclaimDS.M_HC_CABREASTRow) As DbCommand
        Dim Lc_sqlinsert As String = "INSERT INTO m_hc_cabreast" _
      & "(ECLAIM_NO,HCODE,CA_BREAST_NAME,UNIT_CABREAST,UNITNAME,RATE_CABREAST,COST,PAYRATE,CAPCODE,CAGCODE,CAPNAME,CAGNAME,CAFNAME,Dose,CA_TYPE) " _
      & "values(@eclaim_no,@hcode,@ca_breast_name,@unit_cabreast,@unitname,@rate_cabreast,@cost,@payrate,@capcode,@cagcode,@capname,@cagname,@cafname,@dose,@ca_type)"
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        Lc_cmd.CommandText = Lc_sqlinsert
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ca_breast_name", dr.CA_BREAST_NAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit_cabreast", dr.UNIT_CABREAST))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unitname", dr.UNITNAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@rate_cabreast", dr.RATE_CABREAST))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", dr.COST))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@payrate", dr.PAYRATE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@capcode", dr.CAPCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cagcode", dr.CAGCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@capname", dr.CAPNAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cagname", dr.CAGNAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cafname", dr.CAFNAME))
        ' The row property is Dose in mixed case, unlike the others. The SQL column Dose and the
        ' parameter @dose line up by their position in the lists.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dose", dr.Dose))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ca_type", dr.CA_TYPE))
        Return Lc_cmd
    End Function

    Private Function CreateInsertHcOpCommand() As DbCommand
        Dim Lc_sqlinsert As String = "INSERT INTO m_hc_opheart" _
      & "(ECLAIM_NO,HCODE,OPHEART_NAME,COST) " _
      & "values (@eclaim_no,@hcode,@opheart_name,@cost)"
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        Lc_cmd.CommandText = Lc_sqlinsert
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@opheart_name", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", ""))

        Return Lc_cmd
    End Function

    Private Function CreateInsertHcLLCommand() As DbCommand
        Dim Lc_sqlinsert As String = "INSERT INTO M_HC_LL " _
            & "(ECLAIM_NO,HCODE,LL_TYPE,PROTOCOLCODE,CYCLE,PRICE_CYCLE) " _
            & "VALUES (@eclaim_no,@hcode,@ll_type,@protocolcode,@cycle,@price_cycle)"
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        Lc_cmd.CommandText = Lc_sqlinsert
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ll_type", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@protocolcode", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cycle", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@price_cycle", ""))

        Return Lc_cmd
    End Function
    ''' <summary>
    ''' Builds the m_ppcom insert from a typed row. It decides the UNIT value from a fixed slice of
    ''' ITEMNAME before binding, and CHILD_DOB goes through the data-access date parameter factory
    ''' instead of the plain one.
    ''' </summary>
    Private Function CreateInsertPPComCommand(ByVal dr As EclaimDS.M_PPCOMRow) As DbCommand
        Dim Lc_sqlinsert As String = "INSERT INTO m_ppcom" _
      & "(ECLAIM_NO,HCODE,GR_ITEMNAME,ITEMNAME,UNIT,COST,CHILD_DOB,CHECKSTATUS) " _
      & "values (@eclaim_no,@hcode,@gr_itemname,@itemname,@unit,@cost,@child_dob,@checkstatus)"
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        Lc_cmd.CommandText = Lc_sqlinsert

        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@gr_itemname", dr.GR_ITEMNAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@itemname", dr.ITEMNAME))
        ' Both this line and the next use the eight characters of ITEMNAME from index 6. A name
        ' shorter than 14 characters gives an empty string here instead.
        ' For example, "ABCDEF" followed by eight characters yields those eight characters.
        Dim Lc_itempart As String = If(dr.ITEMNAME.Length >= 14, dr.ITEMNAME.Substring(6, 8), "")
        ' Writes the extracted slice followed by " Test" to standard output on every call,
        ' including when the slice is empty.
        Console.WriteLine(Lc_itempart & " Test")
        ' Only an ITEMNAME whose eight characters at index 6 equal this eight-character Thai
        ' literal keep their UNIT. Any other name, including one shorter than 14 characters (slice
        ' ""), gets UNIT set to a single space. For example, a 10-character name always ends up
        ' with UNIT " ".
        If (Lc_itempart <> "ฝากครรภ์") Then
            ' This assigns to the caller's dataset row, not only to the parameter, so the blanked
            ' UNIT remains in the EclaimDS table after the method returns.
            dr.UNIT = " "
        End If
        ' Binds UNIT only after the check above, so the parameter carries either the original unit
        ' or the single space.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", dr.COST))
        ' CHILD_DOB uses createDateParameter, unlike every other value in this file. The parameter
        ' is therefore built by the date-specific factory of the data-access object.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createDateParameter("@child_dob", dr.CHILD_DOB))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@checkstatus", dr.CHECKSTATUS))

        Return Lc_cmd
    End Function

    ''' <summary>
    ''' Returns a template command for m_serviceitem with 29 empty-string parameters: the keys,
    ''' SERVICETYPE, SEV01 to SEV19 and seven charge and sum fields. The caller must set each value
    ''' by name before executing.
    ''' </summary>
    Private Function CreateInsertServiceitemCommand() As DbCommand
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        ' The vbNewLine breaks are only whitespace inside the SQL text. The column list and the
        ' VALUES list must stay the same length and order, so adding a SEV column means editing
        ' both lists and adding a parameter.
        Lc_cmd.CommandText = "INSERT INTO m_serviceitem(" & vbNewLine _
                           & "ECLAIM_NO,HCODE,SERVICETYPE,SEV01,SEV02,SEV03,SEV04,SEV05,SEV06,SEV07,SEV08,SEV09,SEV10" & vbNewLine _
                           & ",SEV11,SEV12,SEV13,SEV14,SEV15,SEV16,SEV17,SEV18,SEV19" & vbNewLine _
                           & ",SEVPPCOM,CHARGE_RF,CHARGE_OHTER,SUMSALL_1,CHARGE_SELF,CHARGE_RULE,SUMSALL_2)" & vbNewLine _
                           & "VALUES (@eclaim_no,@hcode,@servicetype,@sev01,@sev02,@sev03,@sev04,@sev05,@sev06,@sev07,@sev08,@sev09,@sev10" & vbNewLine _
                           & ",@sev11,@sev12,@sev13,@sev14,@sev15,@sev16,@sev17,@sev18,@sev19" & vbNewLine _
                           & ",@sevppcom,@charge_rf,@charge_ohter,@sumsall_1,@charge_self,@charge_rule,@sumsall_2)"

        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@servicetype", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev01", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev02", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev03", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev04", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev05", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev06", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev07", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev08", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev09", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev10", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev11", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev12", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev13", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev14", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev15", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev16", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev17", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev18", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sev19", ""))

        ' The column CHARGE_OHTER and the parameter @charge_ohter share this spelling. Any caller
        ' that looks up the parameter by name must use it exactly.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sevppcom", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_rf", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_ohter", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sumsall_1", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_self", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_rule", ""))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sumsall_2", ""))

        Return Lc_cmd
    End Function

    ''' <summary>
    ''' Inserts into m_intensive_care_units using an M_INSTRUMENTRow, the same row type the
    ''' instrument and medical-supply builders take. It binds the ten shared columns and leaves out
    ''' INSTRUMENTSN, USE_STATUS and SEQ.
    ''' </summary>
    Private Function CreateInsertIcuCommand(ByVal dr As EclaimDS.M_INSTRUMENTRow) As DbCommand
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand

        Lc_cmd.CommandText = "insert into m_intensive_care_units (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay) " _
                           & "values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay)"

        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        ' The four money columns pass through clsFunction.CastDec before binding.
        ' CreateInsertInstrumentCommand binds the same row fields without this conversion.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", clsFunction.CastDec(dr.COST)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", clsFunction.CastDec(dr.RATECOST)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", clsFunction.CastDec(dr.TOTPAY1)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", clsFunction.CastDec(dr.TOTCOPAY)))

        Return Lc_cmd
    End Function

    ''' <summary>
    ''' Builds the 23-column M_DRUG insert from a typed drug row, binding each field in placeholder
    ''' order. The one exception is DRUG_REMARK_CODE, which is shortened first.
    ''' </summary>
    Private Function CreateInsertDrugCommand(ByVal dr As EclaimDS.M_DRUGRow) As DbCommand
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand

        ' Spaces inside the column and placeholder lists are ignored by SQL. What matters is that
        ' the 23 names on each side stay in matching order.
        Lc_cmd.CommandText = "INSERT INTO M_DRUG " _
                           & "(ECLAIM_NO,HCODE,DIDSTD,DID,TMTID, DIDNAME, REGNO," _
                           & "STRENGTH, DOSAGEFORM, COMPANYNAME,UNIT, QTY, COST," _
                           & "RATECOST,TOTPAY1,TOTCOPAY,GRPCODE,DRUG_REMARK_CODE," _
                           & "PA_NO,CATEGORY,SEQ,SIGCODE,SIGTEXT) " _
                           & "VALUES (@eclaim_no,@hcode,@didstd,@did,@tmtid, @didname, @regno," _
                           & "@strength, @dosageform, @companyname,@unit, @qty, @cost," _
                           & "@ratecost,@totpay1,@totcopay,@grpcode,@drug_remark_code," _
                           & "@pa_no,@category,@seq,@sigcode,@sigtext)"

        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@didstd", dr.DIDSTD))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@did", dr.DID))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@tmtid", dr.TMTID))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@didname", dr.DIDNAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@regno", dr.REGNO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@strength", dr.STRENGTH))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dosageform", dr.DOSAGEFORM))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@companyname", dr.COMPANYNAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", dr.COST))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", dr.RATECOST))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", dr.TOTPAY1))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", dr.TOTCOPAY))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@grpcode", dr.GRPCODE))
        ' Keeps only the first two characters of a remark code longer than two, for example "ABC"
        ' becomes "AB". Codes of two characters or fewer, and Nothing, pass through unchanged.
        If (Not dr.DRUG_REMARK_CODE Is Nothing AndAlso dr.DRUG_REMARK_CODE.Length > 2) Then
            ' The shortened code is written back into the dataset row, so later readers of dr see
            ' the two-character value too.
            dr.DRUG_REMARK_CODE = dr.DRUG_REMARK_CODE.Substring(0, 2)
        End If
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@drug_remark_code", dr.DRUG_REMARK_CODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@pa_no", dr.PA_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@category", dr.CATEGORY))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sigcode", dr.SIGCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sigtext", dr.SIGTEXT))

        Return Lc_cmd
    End Function

    ''' <summary>
    ''' Inserts into m_instrument from the row, including INSTRUMENTSN. Money columns are bound as
    ''' raw row values, with no CastDec conversion.
    ''' </summary>
    Private Function CreateInsertInstrumentCommand(ByVal dr As EclaimDS.M_INSTRUMENTRow) As DbCommand
        Dim Lc_sqlinsert As String = "INSERT INTO m_instrument " _
                                   & "(ECLAIM_NO,HCODE,CODE,NAME, UNIT, QTY, COST," _
                                   & "RATECOST,TOTPAY1,TOTCOPAY,instrumentsn) " _
                                   & "values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@instrumentsn)"
        ' The local variable is typed as the IDbCommand interface while the function returns
        ' DbCommand. The object from getCommand is converted back implicitly at the Return.
        Dim Lc_cmd As IDbCommand = clsDataAccess.Lc_DataAcc.getCommand
        Lc_cmd.CommandText = Lc_sqlinsert
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", dr.COST))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", dr.RATECOST))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", dr.TOTPAY1))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", dr.TOTCOPAY))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@instrumentsn", dr.INSTRUMENTSN))
        Return Lc_cmd
    End Function

    ''' <summary>
    ''' Inserts into m_medical_supplies from an M_INSTRUMENTRow. It adds USE_STATUS and SEQ to the
    ''' ten columns it shares with the intensive-care insert, and it omits INSTRUMENTSN.
    ''' </summary>
    Private Function CreateInsertMedSupplyCommand(ByVal dr As EclaimDS.M_INSTRUMENTRow) As DbCommand
        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand

        Lc_cmd.CommandText = "insert into m_medical_supplies (eclaim_no,hcode,code,name,unit,qty,cost,ratecost,totpay1,totcopay,use_status,seq) " _
                           & "values (@eclaim_no,@hcode,@code,@name,@unit,@qty,@cost,@ratecost,@totpay1,@totcopay,@use_status,@seq)"
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@name", dr.NAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        ' As in the intensive-care builder, the four money fields are converted with
        ' clsFunction.CastDec, while QTY and the text columns are bound as they are.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", clsFunction.CastDec(dr.COST)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", clsFunction.CastDec(dr.RATECOST)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", clsFunction.CastDec(dr.TOTPAY1)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", clsFunction.CastDec(dr.TOTCOPAY)))
        ' USE_STATUS and SEQ are read from the instrument row here. Only this builder puts them
        ' into an insert.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@use_status", dr.USE_STATUS))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@seq", dr.SEQ))

        Return Lc_cmd
    End Function

    ''' <summary>
    ''' Builds the m_specialdiag insert, including its DIAGGROUP column, from a typed row. It
    ''' assembles the SQL in a StringBuilder instead of a concatenated literal.
    ''' </summary>
    Private Function CreateInsertSpecialdiagCommand(ByVal dr As EclaimDS.M_SPECIALDIAGRow) As DbCommand
        ' _sqlBuilder is a field of the class, not a local, so each call replaces whatever builder
        ' the field held. The text is copied into CommandText before the method returns, so later
        ' reuse of the field does not change this command.
        _sqlBuilder = New StringBuilder
        _sqlBuilder.Append("INSERT INTO m_specialdiag (ECLAIM_NO,HCODE,DIAGGROUP,")
        _sqlBuilder.Append("CODE,DIAGNAME, UNIT, QTY, COST,")
        _sqlBuilder.Append("RATECOST,TOTPAY1,TOTCOPAY) " _
                         & "values (@eclaim_no,@hcode,@diaggroup,@code,@diagname,@unit, @qty, @cost,@ratecost,@totpay1,@totcopay)")

        Dim Lc_cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand
        ' The three appended pieces join with no added separators, so each piece must end in a
        ' comma or a space for the column list to stay valid.
        Lc_cmd.CommandText = _sqlBuilder.ToString
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", dr.ECLAIM_NO))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode", dr.HCODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@diaggroup", dr.DIAGGROUP))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@code", dr.CODE))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@diagname", dr.DIAGNAME))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@unit", dr.UNIT))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@qty", dr.QTY))
        ' As in the intensive-care and medical-supply builders, the four money columns go through
        ' clsFunction.CastDec, and QTY is bound as read from the row.
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", clsFunction.CastDec(dr.COST)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ratecost", clsFunction.CastDec(dr.RATECOST)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totpay1", clsFunction.CastDec(dr.TOTPAY1)))
        Lc_cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@totcopay", clsFunction.CastDec(dr.TOTCOPAY)))

        Return Lc_cmd
    End Function

End Class
