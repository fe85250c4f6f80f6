' Builds the parameterised INSERT command for the m_sumfund table as part of the partial class
' clsBusinessEntity. CreateInsertSumfundCommand puts the column list and the matching named
' placeholders into one SQL string. It then takes a command object from clsDataAccess.Lc_DataAcc
' and attaches one parameter per placeholder, with no value yet. The returned command is a
' template, so each parameter's value must be filled before it runs. For the same reason, the SQL
' text and the parameter collection have to change together whenever a column is added, removed or
' renamed. Option Strict Off allows late binding and implicit narrowing conversions, while Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.DateTime
Imports _eClaim.Framework.Common.StringUtil


Partial Public Class clsBusinessEntity

#Region "M_SUMFUND"

    ''' <summary>
    ''' Returns a command whose text inserts one m_sumfund row across 110 columns. Its Parameters
    ''' collection holds 110 entries, one per placeholder, listed in the same order as the columns.
    ''' Nothing is executed here; the function only shapes the command. Because the method is
    ''' Private, only other members of clsBusinessEntity can obtain this command, and they must put
    ''' real values into the parameters before running it.
    ''' </summary>
    Private Function CreateInsertSumfundCommand() As DbCommand
        'create sql
        Dim Lc_Sql As String = "INSERT INTO m_sumfund (" & _
        "ECLAIM_NO,IPACC,FILENAME_SEND,FUND_AF,SUB_FUND,AEN,RF,BF,CHK,MAININSCL_AF,PA,RG1,RG2," & _
        "HMAIN3,DA,CHARGE_COST,SELF_COST,SUMS_TOTAL_RATE,PS_AF,PS_AF_RATE,SUMS_PRE_NET_SALARY," & _
        "CHARGE_RULE,RATE,SUMS_SALARY,SUMS_NET_SALARY,SUMS_IPHC,SUMS_OPHC,SUMS_OPAE,SUMS_IPNB," & _
        "SUMS_IPPUC,SUMS_IP3SSS,SUMS_IP7SSS,SUMS_CARAE,SUMS_CAREF,SUMS_CAREF_PUC,SUMS_OPINST," & _
        "SUMS_INST,SUMS_IPAEC,SUMS_IPAER,SUMS_IPINRGC,SUMS_IPINRGR,SUMS_IPINSPSN,SUMS_IPPRCC," & _
        "SUMS_IPPRCC_PUC,SUMS_CATARACT,EXPENSE_AMT,SUMS_CATINST,SUMS_DMISRC,SUMS_RCUHOSC," & _
        "SUMS_RCUHOSR,SUMS_LLOP,SUMS_LLRGC,SUMS_LLRGR,SUMS_LP,SUMS_COST,CLAIM_FROM," & _
        "SUMS_STROKE_DRUG,DENY_HC,DENY_AE,DENY_INST,DENY_IP,DENY_DMIS,EXPENSE_AMT_PROV," & _
        "EXPENSE_AMT_HOSP,SUMS_EXPENSE_AMT_DMISRC,SUMS_EXPENSE_AMT_RUCHOSC,SUMS_EXPENSE_AMT_RUCHOSR," & _
        "HCODE_TYPE,HMAIN2_TYPE,DMIS_AF,HC_ID,COST,SUMS_ITEM,MODI_COST,OPREF,CLAIM_NET" & ","

        ' The first block ends with "CLAIM_NET" & "," so this second block can start straight at
        ' SUMS_CASE; without that trailing comma, CLAIM_NET and SUMS_CASE would fuse into one
        ' invalid name. The closing parenthesis of the column list and the whole VALUES clause sit
        ' in this block, so the columns in both blocks and the placeholders here must keep the
        ' same order and count. For example, the 76th column, CLAIM_NET, pairs with @claim_net,
        ' the 76th placeholder, and the 77th, SUMS_CASE, pairs with @sums_case.
        Lc_Sql = Lc_Sql & "SUMS_CASE,LT16,GT16,SUMS_OPHC_01,SUMS_OPHC_02,SUMS_OPHC_03," & _
        "SUMS_OPHC_04,SUMS_OPHC_05,SUMS_OPHC_06,SUMS_OPHC_07,SUMS_OPHC_08,PAY_BY,PAY_NET,DENY_OP," & _
        "DENY_PA,DENY_OT,SERVICE_TYPE,HCODE_SEND,SUMS_IP,SUMS_OP,SUMS_PA,SUMS_OT,SUMS_IPSSI," & _
        "SUMS_AEINST,SUMS_TRM,SUMS_TRW,SUMS_SRT,SUMS_AGENCY,CCUF,CA_TYPE,CHARGE_COST_NDRUG," & _
        "CHARGE_COST_DRUG,ADJRW_CAL,SUMS_DRUG) Values (@eclaim_no,@ipacc,@filename_send,@fund_af," & _
        "@sub_fund,@aen,@rf,@bf,@chk,@maininscl_af,@pa,@rg1,@rg2,@hmain3,@da,@charge_cost,@self_cost," & _
        "@sums_total_rate,@ps_af,@ps_af_rate,@sums_pre_net_salary,@charge_rule,@rate,@sums_salary," & _
        "@sums_net_salary,@sums_iphc,@sums_ophc,@sums_opae,@sums_ipnb,@sums_ippuc,@sums_ip3sss," & _
        "@sums_ip7sss,@sums_carae,@sums_caref,@sums_caref_puc,@sums_opinst,@sums_inst,@sums_ipaec," & _
        "@sums_ipaer,@sums_ipinrgc,@sums_ipinrgr,@sums_ipinspsn,@sums_ipprcc,@sums_ipprcc_puc," & _
        "@sums_cataract,@expense_amt,@sums_catinst,@sums_dmisrc,@sums_rcuhosc,@sums_rcuhosr," & _
        "@sums_llop,@sums_llrgc,@sums_llrgr,@sums_lp,@sums_cost,@claim_from,@sums_stroke_drug," & _
        "@deny_hc,@deny_ae,@deny_inst,@deny_ip,@deny_dmis,@expense_amt_prov,@expense_amt_hosp," & _
        "@sums_expense_amt_dmisrc,@sums_expense_amt_ruchosc,@sums_expense_amt_ruchosr,@hcode_type," & _
        "@hmain2_type,@dmis_af,@hc_id,@cost,@sums_item,@modi_cost,@opref,@claim_net,@sums_case," & _
        "@lt16,@gt16,@sums_ophc_01,@sums_ophc_02,@sums_ophc_03,@sums_ophc_04,@sums_ophc_05," & _
        "@sums_ophc_06,@sums_ophc_07,@sums_ophc_08,@pay_by,@pay_net,@deny_op,@deny_pa,@deny_ot," & _
        "@service_type,@hcode_send,@sums_ip,@sums_op,@sums_pa,@sums_ot,@sums_ipssi,@sums_aeinst," & _
        "@sums_trm,@sums_trw,@sums_srt,@sums_agency,@ccuf,@ca_type,@charge_cost_ndrug,@charge_cost_drug," & _
        "@adjrw_cal,@sums_drug)"

        ' The command object comes from the Shared data-access helper rather than from a
        ' provider-specific constructor, so this SQL and parameter set go to whatever DbCommand
        ' type that helper produces. The SQL text uses @-prefixed placeholder names, so that
        ' provider must accept this placeholder style for the statement to run.
        Dim Lc_Cmd As DbCommand = clsDataAccess.Lc_DataAcc.getCommand

        'assign command
        Lc_Cmd.CommandText = Lc_Sql

        ' One parameter is created per placeholder, each with its value left as Nothing, so this
        ' block only declares the slots. Each name here must match its placeholder in the VALUES
        ' clause exactly. The order mirrors the column list, which keeps the collection aligned
        ' both for providers that bind by name and for ones that bind by position. A name that
        ' appears here but not in the SQL, or the reverse, would make the SQL and the collection
        ' disagree.
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@eclaim_no", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ipacc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@filename_send", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@fund_af", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sub_fund", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@aen", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@rf", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@bf", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@chk", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@maininscl_af", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@pa", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@rg1", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@rg2", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hmain3", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@da", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_cost", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@self_cost", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_total_rate", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ps_af", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ps_af_rate", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_pre_net_salary", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_rule", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@rate", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_salary", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_net_salary", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_iphc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_opae", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipnb", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ippuc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ip3sss", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ip7sss", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_carae", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_caref", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_caref_puc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_opinst", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_inst", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipaec", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipaer", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipinrgc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipinrgr", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipinspsn", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipprcc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipprcc_puc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_cataract", Nothing))
        ' @expense_amt sits between @sums_cataract and @sums_catinst because EXPENSE_AMT sits
        ' between SUMS_CATARACT and SUMS_CATINST in the column list; the order follows the SQL,
        ' not any grouping by name.
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@expense_amt", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_catinst", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_dmisrc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_rcuhosc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_rcuhosr", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_llop", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_llrgc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_llrgr", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_lp", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_cost", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@claim_from", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_stroke_drug", Nothing))
        ' The deny_ parameters are split: @deny_hc through @deny_dmis follow @sums_stroke_drug
        ' here, while @deny_op, @deny_pa and @deny_ot come later, after @pay_net. Both groups
        ' match their positions in the column list.
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_hc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_ae", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_inst", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_ip", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_dmis", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@expense_amt_prov", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@expense_amt_hosp", Nothing))
        ' These three names spell ruchos, while the earlier @sums_rcuhosc and @sums_rcuhosr spell
        ' rcuhos. Each parameter must keep the exact spelling used by its placeholder, so the
        ' names here cannot be renamed without the SQL.
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_expense_amt_dmisrc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_expense_amt_ruchosc", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_expense_amt_ruchosr", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode_type", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hmain2_type", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@dmis_af", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hc_id", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@cost", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_item", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@modi_cost", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@opref", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@claim_net", Nothing))
        ' From @sums_case on, the parameters match the second SQL block; @sums_case is the 77th
        ' entry, directly after @claim_net, which closes the first block.
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_case", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@lt16", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@gt16", Nothing))
        ' The eight entries @sums_ophc_01 to @sums_ophc_08 are separate columns from the
        ' @sums_ophc parameter added earlier, so all nine need their own values.
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_01", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_02", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_03", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_04", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_05", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_06", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_07", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ophc_08", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@pay_by", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@pay_net", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_op", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_pa", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@deny_ot", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@service_type", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@hcode_send", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ip", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_op", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_pa", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ot", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_ipssi", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_aeinst", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_trm", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_trw", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_srt", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_agency", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ccuf", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@ca_type", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_cost_ndrug", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@charge_cost_drug", Nothing))
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@adjrw_cal", Nothing))
        ' @sums_drug is the 110th and last parameter, matching the last column and the last
        ' placeholder. To add a column, append its name before the closing parenthesis of the
        ' column list and its placeholder before the final parenthesis of the VALUES list. Then
        ' add a createParameter line after this one, keeping all three in the same position.
        Lc_Cmd.Parameters.Add(clsDataAccess.Lc_DataAcc.createParameter("@sums_drug", Nothing))

        ' The command is returned with its text set and every parameter value still Nothing; the
        ' caller must fill the values before executing it.
        Return Lc_Cmd
    End Function

#End Region

End Class
