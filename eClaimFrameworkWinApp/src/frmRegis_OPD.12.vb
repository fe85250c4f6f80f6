' Fills the outpatient registration form from an imported table of charge rows. searchADP first
' checks the DEMAND table and the project lookup to decide whether the whole import takes the
' "orf" path. It then sends each row through a Select Case on its TYPE column. Looked-up prices
' cap what is payable and move any excess into copay. Results go to local list views, the form's
' dtHC_CA, dtIcu and dtMedSup tables, the Reg running totals and the cost text boxes. After the
' loop the CA table is split across two grids, CalCaCost runs, and the collected list items are
' copied into the form's item arrays.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.BusinessEntity.EclaimDS

Partial Public Class frmRegis_OPD
    Inherits _eClaim.Framework.WinApp.PatientForm

    ''' <summary>
    ''' Walks the imported charge rows and routes each one by its TYPE column into list views, the
    ''' CA and ICU/med-supply tables, or the cost text boxes. Each row has its own Try, so a row
    ''' that throws is skipped, its code and error are shown, and the rest are still processed. For
    ''' example, Rows(0) on an empty lookup throws IndexOutOfRangeException and only that row is lost.
    ''' </summary>
    Public Sub searchADP(ByVal dt As DataTable, ByVal adpDate As String, ByVal adpID As String)
        ' totalcopay holds the current row's full payable amount before any cap, so the sentinel
        ' codes below can move all of it into copay. rateCost is the looked-up unit cost times
        ' qty.
        Dim totalcopay, rateCost As Decimal
        Dim r_Instrument, r_ServiceOth, r_Detail As DataRow
        Dim Instrument_code, instrument_name, instrument_cost, instrument_unit, dtlitemcode, ued_edittable, adp_type As String
        Dim qty As Integer
        Dim rate, totPrice, copay As Decimal
        ' seq numbers only the med-supply rows of TYPE 11 and starts again at 1 on each call.
        Dim seq As Short = 1
        ' These ListView controls are never displayed. They only collect ListViewItems per
        ' category, and those items are copied into the form's arrays after the loop.
        Dim lviInscl As New ListView
        Dim lvi19 As New ListView
        Dim lvic As New ListView
        ' ValChk applies to the whole import. When set, several types are remapped to 8, and
        ' totals go to the ...orf boxes instead of the plain ones.
        Dim ValChk As Boolean = False
        Try
            ' The DEMAND check takes the AE combo index, the import date and the main right. Only
            ' the PAGE8 column of its first row is read.
            Dim dtchktml As DataTable = ClsBusiness.Lc_Business.CheckTableDEMAND(cboAE.SelectedIndex, adpDate, cboMainInscl.Right_id)

            Dim dtproject As DataTable = ClsBusiness.Lc_Business.chkProjectcode_adp(adpID, adpDate)
            ' ValChk becomes True when the project lookup for adpID returns any row. It also
            ' becomes True when the DEMAND table's first row has PAGE8 equal to Y. A DEMAND row
            ' with any other PAGE8 leaves it False.
            If dtproject.Rows.Count <> 0 Or dtchktml.Rows.Count <> 0 Then
                If dtchktml.Rows.Count <> 0 AndAlso dtchktml.Rows(0).Item("PAGE8").ToString = "Y" Then
                    ValChk = True
                End If

                If dtproject.Rows.Count <> 0 Then
                    ValChk = True
                End If
            End If


            Dim dv As DataView
            ' Rows are handled in dt's order. That order matters for TYPE 5 versus TYPE 15, and
            ' for the first-row zeroing in TYPE 8.
            For Each row As DataRow In dt.Rows
                Try
                    Instrument_code = row("CODE").ToString
                    dtlitemcode = row("TMLTCODE").ToString
                    adp_type = row("TYPE").ToString

                    ' With ValChk set, TYPE 11, 12, 14, 15, 16 and 17 are all handled by the TYPE
                    ' 8 branch. TYPE 13 is not in this list and keeps its own branch.
                    If ValChk = True And (adp_type = "11" Or adp_type = "12" Or adp_type = "14" Or adp_type = "15" Or adp_type = "16" Or adp_type = "17") Then
                        adp_type = "8"
                    End If
                    ' Rows without a CODE are dropped, except TYPE 15 rows, which are still
                    ' processed with an empty code. A TYPE 15 row already remapped to 8 no longer
                    ' qualifies, so it is dropped as well.
                    If adp_type <> "15" Then
                        If String.IsNullOrEmpty(Instrument_code) = True Then Continue For
                    End If

                    ' CastInt and CastDec parse the column text. These three values feed every
                    ' branch below.
                    qty = clsFunction.CastInt(row("QTY").ToString)
                    rate = clsFunction.CastDec(row("RATE").ToString)
                    totPrice = clsFunction.CastDec(row("TOTPAY").ToString)

                    ' A zero TOTPAY is rebuilt from rate × qty, e.g. RATE 120, QTY 3 gives 360.
                    ' Every row then sets totalcopay to its payable amount.
                    If totPrice = 0 Then
                        totPrice = rate * qty
                    End If
                    totalcopay = totPrice
                    ' copay restarts at zero for each row, so a branch that never sets it adds
                    ' nothing to any copay box.
                    copay = 0D

                    Select Case adp_type
                        ' TYPE 2 prices an instrument against the instrument table for the main
                        ' right and admit date, and a zero total skips the row. The billed total
                        ' is capped at cost times qty, with the excess moved to copay. For
                        ' example, TOTPAY 500 with cost 100 and QTY 3 gives rateCost 300, totPrice
                        ' 300 and copay 200. A total at or under the cap is kept with copay 0.
                        Case "2"
                            If totPrice = 0 Then Continue For
                            Dim g_year As Integer = clsFunction.GetGYear(dateAdmit.Value)
                            r_Instrument = ClsBusiness.Lc_Business.FnTableInstruments(Instrument_code.Trim, cboMainInscl.Right_id, clsFunction.DateofStr(dateAdmit.Text)).Tables(0).Rows(0)
                            ' Code, name, cost and unit are read from the table row, so the list
                            ' item shows the table's code rather than the imported one.
                            Instrument_code = r_Instrument.Item("code").ToString
                            instrument_name = r_Instrument.Item("name").ToString
                            instrument_cost = clsFunction.CastDec(r_Instrument.Item("cost").ToString)
                            instrument_unit = r_Instrument.Item("unit").ToString
                            rateCost = instrument_cost * qty
                            If totPrice > rateCost Then
                                copay = totPrice - rateCost
                                totPrice = rateCost
                            End If
                            Dim serialNo As String = row("SERIALNO").ToString
                            ' For the code XXXX2 the whole original amount becomes copay, nothing
                            ' is payable and the serial number is blanked. For example, TOTPAY 500
                            ' gives totPrice 0 and copay 500.
                            If r_Instrument.Item("code").ToString = "XXXX2" Then
                                copay = totalcopay
                                totPrice = 0
                                serialNo = String.Empty
                            End If
                            ' Item columns are code, code plus name, unit, unit cost, qty, capped
                            ' cost, payable and copay. The serial number sits at index 9 and the
                            ' remaining slots are left empty.
                            lviInscl.Items.Add(New ListViewItem(New String() {Instrument_code, Instrument_code & " " & instrument_name, instrument_unit, instrument_cost, qty, rateCost, totPrice, copay, "", serialNo, "", "", "", "", "", "", ""}))
                            ' The totals add onto whatever the boxes already hold, because nothing
                            ' here clears them. ValChk chooses between the plain pair and the orf
                            ' pair.
                            If ValChk = False Then
                                txtCost_SEV02.Text = clsFunction.CastDec(txtCost_SEV02.Text) + totPrice
                                txtCost_SEV02U.Text = clsFunction.CastDec(txtCost_SEV02U.Text) + copay
                            Else
                                txtCost_SEV02orf.Text = clsFunction.CastDec(txtCost_SEV02orf.Text) + totPrice
                                txtCost_SEV02Uorf.Text = clsFunction.CastDec(txtCost_SEV02Uorf.Text) + copay
                            End If

                        ' TYPE 3 applies the same cap-and-copay rule against the service-others
                        ' table. The code is upper-cased first and kept as the item's code. The
                        ' item also carries QTYDAY as its ninth column.
                        Case "3" '-- ค่าวิกจิฉัยบริการ
                            If totPrice = 0 Then Continue For
                            Instrument_code = Instrument_code.ToUpper()
                            r_ServiceOth = ClsBusiness.Lc_Business.FnTableServiceOthers(Instrument_code.Trim, cboMainInscl.Right_id, clsFunction.DateofStr(dateAdmit.Text)).Tables(0).Rows(0)
                            instrument_name = r_ServiceOth.Item("name").ToString
                            instrument_cost = clsFunction.CastDec(r_ServiceOth.Item("cost").ToString)
                            instrument_unit = r_ServiceOth.Item("unit").ToString
                            rateCost = instrument_cost * qty
                            If totPrice > rateCost Then
                                copay = totPrice - rateCost
                                totPrice = rateCost
                            End If
                            ' XXX19 moves the full amount to copay with nothing payable, the same
                            ' as XXXX2 above.
                            If Instrument_code = "XXX19" Then
                                copay = totalcopay
                                totPrice = 0
                            End If
                            lvi19.Items.Add(New ListViewItem(New String() {Instrument_code, Instrument_code & " " & instrument_name, instrument_unit, instrument_cost, qty, rateCost, totPrice, copay, row("QTYDAY").ToString}))
                            If ValChk = False Then
                                txtCost_SEV19.Text = clsFunction.CastDec(txtCost_SEV19.Text) + totPrice
                                txtCost_SEV19U.Text = clsFunction.CastDec(txtCost_SEV19U.Text) + copay
                            Else
                                txtCost_SEV19orf.Text = clsFunction.CastDec(txtCost_SEV19orf.Text) + totPrice
                                txtCost_SEV19Uorf.Text = clsFunction.CastDec(txtCost_SEV19Uorf.Text) + copay
                            End If

                        Case "4"
                            ' TYPE 4 runs only when the admit date string is not before 25591001.
                            ' These are equal-length digit strings, so the string comparison
                            ' follows date order. Copay here comes straight from TOTCOPAY rather
                            ' than from a cap.
                            If Not clsFunction.DateofStr(dateAdmit.Text) < "25591001" Then
                                copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                                '----- หัตถการ
                                Dim drug_factor0, drug_factor1, drug_factor3, drug_factor4 As String
                                Dim code_name As DataSet
                                drug_factor0 = "" '=ว่าง
                                drug_factor1 = "" 'ชื่อหมวด
                                drug_factor3 = ""
                                drug_factor4 = ""
                                code_name = Nothing
                                drug_factor4 = txtYear.Text
                                ' Codes not starting with 3 always go to LoadImportPPcom, which
                                ' updates Reg. The boxes are then refreshed from Reg.SEV18 and
                                ' SEV18U.
                                If Instrument_code.Substring(0, 1) <> "3" Then
                                    LoadImportPPcom(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text), dateAdmit.Text)
                                    txtCost_SEV18.Text = Reg.SEV18
                                    txtCost_SEV18U.Text = Reg.SEV18U
                                End If
                                If Instrument_code.Substring(0, 1) = "3" Then
                                    ' A code starting with 3 is loaded when it is 30001 under the
                                    ' UCS right, or whenever txtSex holds the literal compared
                                    ' here. Any other 3-code is ignored.
                                    If (Instrument_code = "30001" And (cboMainInscl.Right_id = "UCS")) Or _
                                        (Instrument_code = "30008" And txtSex.Text = "หญิง") Or (Instrument_code = "30009" And txtSex.Text = "หญิง") Or (Instrument_code = "30010" And txtSex.Text = "หญิง") Then
                                        LoadImportPPcom(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text), dateAdmit.Text)
                                        txtCost_SEV18.Text = Reg.SEV18
                                        txtCost_SEV18U.Text = Reg.SEV18U
                                    ElseIf txtSex.Text = "หญิง" Then
                                        LoadImportPPcom(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text), dateAdmit.Text)
                                        txtCost_SEV18.Text = Reg.SEV18
                                        txtCost_SEV18U.Text = Reg.SEV18U
                                    End If
                                End If
                            End If

                        Case "1"

                            ' TYPE 1 sets fixed form fields by upper-cased code. HC011, HC012,
                            ' HC07 and HC08 fill quantity and rate boxes, and HC02 and HC04 fill
                            ' cost boxes. HC051 and HC052 share txtCost_HC06 and select item 1 or
                            ' 2 of cboCMV. A later row with the same code overwrites the earlier
                            ' value instead of adding to it.
                            Instrument_code = Instrument_code.ToUpper
                            Select Case Instrument_code
                                Case "HC011", "HC012", "HC02", "HC04", "HC051", "HC052", "HC07", "HC08"
                                    Select Case Instrument_code
                                        Case "HC011"
                                            txtHC01_1.Text = qty
                                            txtHC01_2.Text = rate
                                        Case "HC012"
                                            txtHC01_3.Text = qty
                                            txtHC01_4.Text = rate
                                        Case "HC02"
                                            txtCost_HC02.Text = totPrice
                                        Case "HC04"
                                            txtCost_HC03.Text = totPrice
                                        Case "HC051"
                                            cboCMV.SelectedIndex = 1
                                            txtCost_HC06.Text = totPrice
                                        Case "HC052"
                                            cboCMV.SelectedIndex = 2
                                            txtCost_HC06.Text = totPrice
                                        Case "HC07"
                                            txtHC07_1.Text = qty
                                            txtHC07_2.Text = rate
                                        Case "HC08"
                                            txtHC08_1.Text = qty
                                            txtHC08_2.Text = rate
                                    End Select
                                Case Else
                                    ' OI codes go to the heart list with their rate, and
                                    ' calculate_opheart reruns after each addition.
                                    If Instrument_code.StartsWith("OI") Then
                                        lsvOPHeart.Items.Add(New ListViewItem(New String() {Instrument_code, rate}))
                                        calculate_opheart()
                                    ElseIf Instrument_code.StartsWith("CA") Then
                                        ' dtHC_CA is created on first use and is not cleared here,
                                        ' so rows already in it stay. A CA row added here has no
                                        ' CAPCODE, which places it in the CA grid after the loop.
                                        If dtHC_CA Is Nothing Then dtHC_CA = New M_HC_CABREASTDataTable

                                        Dim dr_ha As EclaimDS.M_HC_CABREASTRow = dtHC_CA.NewM_HC_CABREASTRow

                                        dr_ha.CA_BREAST_NAME = Instrument_code
                                        dr_ha.UNIT_CABREAST = qty
                                        dr_ha.RATE_CABREAST = rate
                                        dr_ha.COST = totPrice

                                        dtHC_CA.AddM_HC_CABREASTRow(dr_ha)
                                    End If
                            End Select


                        Case "5"
                            ' TYPE 5 selects the first project whose text starts with the
                            ' upper-cased code. With no match, FindString returns -1 and the
                            ' selection is cleared. TYPE 15 rows later read the first word of
                            ' cboProjects.Text, so a TYPE 5 row has to come earlier in dt to
                            ' affect them.
                            cboProjects.SelectedIndex = cboProjects.FindString(Instrument_code.ToUpper)
                        Case "6" '-- ค่าใช้จ่ายยาเคมีบำบัด
                            ' TYPE 6 applies only when Right_main is S and the total is non-zero.
                            ' The row starts from the imported values and is then filled from the
                            ' CA formula and dose tables. If either lookup finds nothing, the row
                            ' is dropped without being added.
                            If cboMainInscl.Right_main <> "S" Then Continue For
                            If totPrice = 0 Then Continue For
                            If dtHC_CA Is Nothing Then dtHC_CA = New M_HC_CABREASTDataTable

                            Dim dr_ha As EclaimDS.M_HC_CABREASTRow = dtHC_CA.NewM_HC_CABREASTRow
                            dr_ha.CA_BREAST_NAME = Instrument_code
                            dr_ha.UNIT_CABREAST = qty
                            dr_ha.RATE_CABREAST = rate
                            dr_ha.COST = totPrice

                            Dim dtDose As DataTable, dtz As DataTable
                            Dim ca_type As String = ""
                            Dim caf_name As String = ""
                            Dim cap As String = ""
                            Dim cap_name As String = ""
                            Dim cag As String = ""
                            Dim cag_name As String = ""
                            Dim caf_unit As String = ""
                            Dim caf_rate As String = ""
                            Dim caf_dose As String = ""
                            Dim caf_strength As String = ""
                            Dim caf_strength_unit As String = ""
                            Dim caf_totdose As String = ""
                            Dim caf_totdose_unit As String = ""
                            Dim project_y As Integer = clsFunction.GETYear(dateAdmit.Value)


                            Dim M_CAFORMULA As DataRow

                            ca_type = row("CA_TYPE").ToString
                            ca_type = "v"
                            ' The formula lookup uses the code, the admit date and the year from
                            ' GETYear. Its first row supplies the claim code that replaces
                            ' CA_BREAST_NAME, along with the group and protocol codes and names.
                            dtz = ClsBusiness.Lc_Business.FnCAFormula("", "", Instrument_code, clsFunction.DateofStr(dateAdmit.Text), project_y, ca_type)

                            If dtz.Rows.Count > 0 Then

                                dr_ha.CA_BREAST_NAME = dtz.Rows(0).Item("CAF_CLAIMCODE").ToString
                                caf_name = dtz.Rows(0).Item("CAFNAME").ToString
                                cap = dtz.Rows(0).Item("CAPCODE").ToString
                                cap_name = dtz.Rows(0).Item("CAPNAME").ToString
                                cag = dtz.Rows(0).Item("CAGCODE").ToString
                                cag_name = dtz.Rows(0).Item("CAGNAME").ToString
                                ca_type = dtz.Rows(0).Item("CA_TYPE").ToString

                                dtDose = ClsBusiness.Lc_Business.FnCADose(Instrument_code.ToString, "", ca_type)

                                If dtDose.Rows.Count > 0 Then
                                    M_CAFORMULA = dtDose.Rows(0)
                                    ' When there are several dose rows and the import gives a
                                    ' dose, the row with the matching dose is used; single quotes
                                    ' are doubled for the filter expression. Otherwise the first
                                    ' dose row is kept.
                                    If dtDose.Rows.Count > 1 And row.Item("dose").ToString <> "" Then
                                        Dim rowA() As Data.DataRow = dtDose.Select(String.Format("dose = '{0}'", row.Item("dose").ToString.Replace("'", "''")))
                                        If rowA.Length > 0 Then
                                            M_CAFORMULA = rowA(0)
                                        End If
                                    End If
                                    caf_unit = M_CAFORMULA.Item("caf_unit").ToString
                                    caf_rate = M_CAFORMULA.Item("caf_rate").ToString
                                    caf_dose = M_CAFORMULA.Item("dose").ToString
                                    caf_strength = M_CAFORMULA.Item("strength").ToString
                                    caf_strength_unit = M_CAFORMULA.Item("strength_unit").ToString
                                    caf_totdose = M_CAFORMULA.Item("totdose").ToString
                                    caf_totdose_unit = M_CAFORMULA.Item("totdose_unit").ToString
                                Else
                                    Continue For
                                End If
                            Else
                                Continue For
                            End If

                            dr_ha.CAGCODE = cag
                            dr_ha.CAGNAME = cag_name
                            dr_ha.CAPCODE = cap
                            dr_ha.CAPNAME = cap_name
                            dr_ha.CAFNAME = caf_name
                            dr_ha.UNITNAME = caf_unit
                            dr_ha.PAYRATE = caf_rate
                            dr_ha.Dose = caf_dose
                            dr_ha.CA_TYPE = ca_type
                            ' RATE_CABREAST is overwritten with the formula rate, replacing the
                            ' imported rate set earlier.
                            dr_ha.RATE_CABREAST = caf_rate
                            dr_ha.STRENGTH = caf_strength
                            dr_ha.STRENGTH_UNIT = caf_strength_unit
                            dr_ha.TOTDOSE = caf_totdose
                            dr_ha.TOTDOSE_UNIT = caf_totdose_unit
                            ' CATOTPAY is the formula rate times qty, stored as a formatted
                            ' string. For example, rate 1500 and QTY 2 give 3,000.00.
                            dr_ha.CATOTPAY = (clsFunction.CastDbl(caf_rate) * clsFunction.CastDbl(qty)).ToString("#,##0.00")
                            dtHC_CA.AddM_HC_CABREASTRow(dr_ha)
                        Case "7" 'ค่ารังสีรักษาและเคมีบำบัด
                            ' TYPE 7 builds a row from L_CARadio, skipping zero totals. CAPCODE is
                            ' set to -, which places the row in the radio grid after the loop.
                            ' Nothing is added when L_CARadio has no matching row.
                            If totPrice = 0 Then Continue For
                            If dtHC_CA Is Nothing Then dtHC_CA = New M_HC_CABREASTDataTable

                            Dim dr_ha As EclaimDS.M_HC_CABREASTRow = dtHC_CA.NewM_HC_CABREASTRow
                            dr_ha.CA_BREAST_NAME = Instrument_code.ToUpper
                            dr_ha.UNIT_CABREAST = qty
                            dr_ha.RATE_CABREAST = rate
                            dr_ha.COST = totPrice
                            ' The imported CAGCODE is stored on the row and is also used for the
                            ' group-name lookup below.
                            dr_ha.CAGCODE = row("CAGCODE").ToString

                            Dim caf_name As String = ""
                            Dim cap As String = "-"
                            Dim cag As String = ""
                            Dim cag_name As String = ""

                            Dim caf_unit As String = ""
                            Dim caf_rate As String = ""

                            Dim adp_date As String = clsFunction.DateofStr(dateAdmit.Text)

                            Dim date_year As String
                            Dim date_month As String
                            Dim date_day As String
                            Dim adp_date_before As String
                            ' The first four digits of the admit date are reduced by 543 and
                            ' joined to the month and day. For example, 25640315 gives 2021 and
                            ' 0315, so cag becomes 20210315. Here cag holds this converted date
                            ' string, not a group code.
                            If adp_date <> "" Then
                                date_year = adp_date.Substring(0, 4)
                                date_month = adp_date.Substring(4, 4)
                                date_day = CDbl(date_year) - 543
                                adp_date_before = date_day & date_month
                                cag = adp_date_before
                            End If

                            Dim dtCA_Group As DataTable = ClsBusiness.Lc_Business.FnCAGroup(row("CAGCODE").ToString)
                            Dim dt_ca As DataTable
                            If dtCA_Group.Rows.Count > 0 Then
                                cag_name = dtCA_Group.Rows(0)!CAGNAME.ToString
                            End If
                            ' On MySQL, only the converted date is tested against the row's start
                            ' and expiry dates. On other databases, either the unconverted or the
                            ' converted date may fall in the range.
                            If clsDataAccess.Lc_DataAcc.TypeDBValue = eClaimDBType.MySQL Then
                                dt_ca = ClsBusiness.Lc_Business.SelectAll("L_CARadio where car_claimcode = '" & Instrument_code.Replace("'", "''") & "' and '" & cag & "' between DATE_FORMAT(startdate, '%Y%m%d') and DATE_FORMAT(expdate,'%Y%m%d') ").Tables(0)
                                If dt_ca.Rows.Count > 0 Then
                                    caf_name = dt_ca.Rows(0)!CAR_NAME.ToString
                                    caf_unit = dt_ca.Rows(0)!CAR_UNIT.ToString
                                    caf_rate = dt_ca.Rows(0)!CAR_RATE.ToString
                                    dr_ha.CAGNAME = cag_name
                                    dr_ha.CAPCODE = cap
                                    dr_ha.CAFNAME = caf_name
                                    dr_ha.UNITNAME = caf_unit
                                    dr_ha.PAYRATE = caf_rate
                                    dr_ha.CA_TYPE = "r"
                                    dtHC_CA.AddM_HC_CABREASTRow(dr_ha)
                                End If
                            Else
                                dt_ca = ClsBusiness.Lc_Business.SelectAll("L_CARadio where car_claimcode = '" & Instrument_code.Replace("'", "''") & "' and (('" & adp_date & "' between FORMAT(startdate, 'yyyymmdd') and FORMAT(expdate,'yyyymmdd'))  or ('" & cag & "' between FORMAT(startdate,'yyyyMMdd') and FORMAT(expdate,'yyyyMMdd'))) ").Tables(0)
                                If dt_ca.Rows.Count > 0 Then
                                    caf_name = dt_ca.Rows(0)!CAR_NAME.ToString
                                    caf_unit = dt_ca.Rows(0)!CAR_UNIT.ToString
                                    caf_rate = dt_ca.Rows(0)!CAR_RATE.ToString
                                    dr_ha.CAGNAME = cag_name
                                    dr_ha.CAPCODE = cap
                                    dr_ha.CAFNAME = caf_name
                                    dr_ha.UNITNAME = caf_unit
                                    dr_ha.PAYRATE = caf_rate
                                    dr_ha.CA_TYPE = "r"
                                    dtHC_CA.AddM_HC_CABREASTRow(dr_ha)
                                End If
                            End If

                        Case "8" '-- ค่าบริการการพยาบาล และความหนักของโรค
                            ' TYPE 8, which also receives the remapped types, does nothing unless
                            ' ValChk is True. The code is priced through FnSpecialDiagItem for the
                            ' admit date. Only costtype 1 caps the total and moves the excess to
                            ' copay; any other costtype keeps the full total with zero copay.
                            If totPrice = 0 Then Continue For
                            Dim diagnosis As String
                            If ValChk Then
                                Dim dta As DataTable = ClsBusiness.Lc_Business.FnSpecialDiagItem(Instrument_code, dateAdmit.Value)

                                If dta.Rows.Count > 0 Then

                                    instrument_name = dta.Rows(0).Item("name").ToString
                                    instrument_cost = dta.Rows(0).Item("cost").ToString
                                    instrument_unit = dta.Rows(0).Item("unit").ToString
                                    diagnosis = dta.Rows(0).Item("diaggroup").ToString

                                    rateCost = instrument_cost * qty
                                    If dta.Rows(0).Item("costtype").ToString = "1" Then
                                        If totPrice > rateCost Then
                                            copay = totPrice - rateCost
                                            totPrice = rateCost
                                        End If
                                    Else
                                        copay = Decimal.Zero
                                    End If

                                    ' Diag groups 5 to 14 are also listed in lvic, with the group
                                    ' as the seventh column. Groups 1 and 15 only update totals.
                                    Select Case diagnosis
                                        Case "5", "6", "7", "8", "9", "10", "11", "12", "13", "14"
                                            lvic.Items.Add(New ListViewItem(New String() {Instrument_code, instrument_name, instrument_unit, instrument_cost, qty, totPrice, diagnosis, copay, rate}))
                                    End Select

                                    Select Case diagnosis
                                        Case "1"
                                            txtCost_SEV01orf.Text = clsFunction.CastDec(txtCost_SEV01orf.Text) + totPrice
                                            txtCost_SEV01Uorf.Text = clsFunction.CastDec(txtCost_SEV01Uorf.Text) + copay


                                        ' For groups 5, 6, 10, 13 and 14, a set form flag makes
                                        ' the next matching row reset the box to 0.00 before
                                        ' adding. Clearing the flag lets later rows accumulate.
                                        ' For example, a box holding 800 followed by two rows of
                                        ' 100 ends at 200.
                                        Case "5"
                                            If chk_sev05orf Then txtCost_SEV05orf.Text = "0.00"
                                            If chk_sev05uorf Then txtCost_SEV05Uorf.Text = "0.00"
                                            chk_sev05orf = False
                                            chk_sev05uorf = False
                                            txtCost_SEV05orf.Text = clsFunction.CastDec(txtCost_SEV05orf.Text) + totPrice
                                            txtCost_SEV05Uorf.Text = clsFunction.CastDec(txtCost_SEV05Uorf.Text) + copay


                                        Case "6"
                                            If chk_sev06orf Then txtCost_SEV06orf.Text = "0.00"
                                            If chk_sev06uorf Then txtCost_SEV06Uorf.Text = "0.00"
                                            chk_sev06orf = False
                                            chk_sev06uorf = False
                                            txtCost_SEV06orf.Text = clsFunction.CastDec(txtCost_SEV06orf.Text) + totPrice
                                            txtCost_SEV06Uorf.Text = clsFunction.CastDec(txtCost_SEV06Uorf.Text) + copay


                                        Case "7"
                                            txtCost_SEV07orf.Text = clsFunction.CastDec(txtCost_SEV07orf.Text) + totPrice
                                            txtCost_SEV07Uorf.Text = clsFunction.CastDec(txtCost_SEV07Uorf.Text) + copay

                                        Case "8"
                                            txtCost_SEV08orf.Text = clsFunction.CastDec(txtCost_SEV08orf.Text) + totPrice
                                            txtCost_SEV08Uorf.Text = clsFunction.CastDec(txtCost_SEV08Uorf.Text) + copay


                                        Case "9"
                                            txtCost_SEV09orf.Text = clsFunction.CastDec(txtCost_SEV09orf.Text) + totPrice
                                            txtCost_SEV09Uorf.Text = clsFunction.CastDec(txtCost_SEV09Uorf.Text) + copay


                                        Case "10"
                                            If chk_sev10orf Then txtCost_SEV10orf.Text = "0.00"
                                            If chk_sev10uorf Then txtCost_SEV10Uorf.Text = "0.00"
                                            chk_sev10orf = False
                                            chk_sev10uorf = False
                                            txtCost_SEV10orf.Text = clsFunction.CastDec(txtCost_SEV10orf.Text) + totPrice
                                            txtCost_SEV10Uorf.Text = clsFunction.CastDec(txtCost_SEV10Uorf.Text) + copay


                                        Case "11"
                                            txtCost_SEV11orf.Text = clsFunction.CastDec(txtCost_SEV11orf.Text) + totPrice
                                            txtCost_SEV11Uorf.Text = clsFunction.CastDec(txtCost_SEV11Uorf.Text) + copay

                                        Case "12"
                                            txtCost_SEV12orf.Text = clsFunction.CastDec(txtCost_SEV12orf.Text) + totPrice
                                            txtCost_SEV12Uorf.Text = clsFunction.CastDec(txtCost_SEV12Uorf.Text) + copay

                                        Case "13"
                                            If chk_sev13orf Then txtCost_SEV13orf.Text = "0.00"
                                            If chk_sev13uorf Then txtCost_SEV13Uorf.Text = "0.00"
                                            chk_sev13orf = False
                                            chk_sev13uorf = False
                                            txtCost_SEV13orf.Text = clsFunction.CastDec(txtCost_SEV13orf.Text) + totPrice
                                            txtCost_SEV13Uorf.Text = clsFunction.CastDec(txtCost_SEV13Uorf.Text) + copay


                                        Case "14"
                                            If chk_sev14orf Then txtCost_SEV14orf.Text = "0.00"
                                            If chk_sev14uorf Then txtCost_SEV14Uorf.Text = "0.00"
                                            chk_sev14orf = False
                                            chk_sev14uorf = False
                                            txtCost_SEV14orf.Text = clsFunction.CastDec(txtCost_SEV14orf.Text) + totPrice
                                            txtCost_SEV14Uorf.Text = clsFunction.CastDec(txtCost_SEV14Uorf.Text) + copay

                                        Case "15"
                                            txtCost_SEV15orf.Text = clsFunction.CastDec(txtCost_SEV15orf.Text) + totPrice
                                            txtCost_SEV15Uorf.Text = clsFunction.CastDec(txtCost_SEV15Uorf.Text) + copay

                                    End Select
                                Else
                                    ' An unknown code is still listed as group 7 with its imported
                                    ' rate and zero copay. Its total is added to the SEV07 orf
                                    ' box.
                                    lvic.Items.Add(New ListViewItem(New String() {Instrument_code, "", "", rate, qty, totPrice, "7", "0.00", rate}))
                                    txtCost_SEV07orf.Text = clsFunction.CastDec(txtCost_SEV07orf.Text) + totPrice
                                End If
                            End If



                        Case "9"
                            ' TYPE 9 selects the leukemia type and protocol by value and writes
                            ' the imported rate as the price.
                            cboLeukemiaType.SelectedValue = row("CAGCODE").ToString
                            cboLeukemiaProtocol.SelectedValue = Instrument_code.ToUpper
                            txtLLPrice.Text = rate

                        Case "10"
                            ' TYPE 10 skips the UCS and SSS rights before 25630302. ICU items
                            ' follow the same cap-and-copay rule, and each row is added to the
                            ' form's dtIcu table.
                            If (cboMainInscl.Right_id = "UCS" Or cboMainInscl.Right_id = "SSS") And clsFunction.DateofStr(dateAdmit.Text) < "25630302" Then Continue For
                            If dtIcu Is Nothing Then dtIcu = New M_INSTRUMENTDataTable
                            Dim r_icus As DataRow = ClsBusiness.Lc_Business.FnTableIcus(Instrument_code.Trim, cboMainInscl.Right_id, clsFunction.DateofStr(dateAdmit.Text)).Tables(0).Rows(0)
                            If Not r_icus Is Nothing Then
                                instrument_name = r_icus.Item("name").ToString
                                instrument_unit = r_icus.Item("unit").ToString
                                instrument_cost = clsFunction.CastDec(r_icus.Item("cost").ToString)
                                rateCost = instrument_cost * qty
                                If totPrice > rateCost Then
                                    copay = totPrice - rateCost
                                    totPrice = rateCost
                                End If
                            Else
                                instrument_name = ""
                                instrument_unit = ""
                                instrument_cost = ""
                            End If

                            Dim dr_i As EclaimDS.M_INSTRUMENTRow = dtIcu.NewM_INSTRUMENTRow
                            dr_i.CODE = Instrument_code
                            dr_i.NAME = instrument_name
                            dr_i.UNIT = instrument_unit
                            dr_i.COST = instrument_cost
                            dr_i.QTY = qty
                            dr_i.RATECOST = rateCost

                            ' XXXX1 moves the full original amount into copay and stores zero as
                            ' payable.
                            If Instrument_code = "XXXX1" Then
                                dr_i.TOTCOPAY = totalcopay
                                dr_i.TOTPAY1 = 0
                                copay = totalcopay
                            Else
                                dr_i.TOTCOPAY = copay
                                dr_i.TOTPAY1 = totPrice
                            End If
                            dtIcu.AddM_INSTRUMENTRow(dr_i)
                            ' Both branches add to the same Reg.SEV01 running totals. ValChk only
                            ' decides whether the plain boxes or the orf boxes show them.
                            If ValChk = False Then
                                Reg.SEV01 = clsFunction.CastDec(Reg.SEV01) + totPrice
                                Reg.SEV01U = clsFunction.CastDec(Reg.SEV01U) + copay
                                txtCost_SEV01.Text = Reg.SEV01
                                txtCost_SEV01U.Text = Reg.SEV01U
                            Else
                                Reg.SEV01 = clsFunction.CastDec(Reg.SEV01) + totPrice
                                Reg.SEV01U = clsFunction.CastDec(Reg.SEV01U) + copay
                                txtCost_SEV01orf.Text = Reg.SEV01
                                txtCost_SEV01Uorf.Text = Reg.SEV01U
                            End If


                        Case "11"
                            ' TYPE 11 applies only when Right_main is C. With EDITABLE set to Y,
                            ' the imported total is kept and copay comes from TOTCOPAY; otherwise
                            ' the cap rule applies. An unknown code keeps the imported total with
                            ' rateCost 0.
                            If cboMainInscl.Right_main <> "C" Then Continue For
                            If dtMedSup Is Nothing Then dtMedSup = New M_INSTRUMENTDataTable
                            Dim dtMapID As DataTable
                            Instrument_code = Instrument_code.ToUpper
                            dtMapID = ClsBusiness.Lc_Business.FnTableMedSupplies(Instrument_code, cboMainInscl.Right_id, clsFunction.DateofStr(dateAdmit.Text))
                            If dtMapID.Rows.Count > 0 Then
                                instrument_name = dtMapID.Rows(0).Item("name").ToString
                                instrument_unit = dtMapID.Rows(0).Item("unit").ToString
                                instrument_cost = clsFunction.CastDec(dtMapID.Rows(0).Item("cost").ToString)
                                rateCost = instrument_cost * qty
                                If Not dtMapID.Rows(0).Item("EDITABLE").ToString() = "Y" Then
                                    If totPrice > rateCost Then
                                        copay = totPrice - rateCost
                                        totPrice = rateCost
                                    End If
                                Else
                                    copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                                End If
                            Else
                                instrument_name = ""
                                instrument_unit = ""
                                instrument_cost = ""
                                rateCost = 0D
                            End If

                            Dim dr_i As EclaimDS.M_INSTRUMENTRow = dtMedSup.NewM_INSTRUMENTRow
                            dr_i.CODE = Instrument_code
                            dr_i.NAME = instrument_name
                            dr_i.UNIT = instrument_unit
                            dr_i.COST = instrument_cost
                            dr_i.QTY = qty
                            dr_i.RATECOST = rateCost
                            ' XXXXX5 moves the full amount to copay with nothing payable.
                            If Instrument_code = "XXXXX5" Then
                                dr_i.TOTCOPAY = totalcopay
                                dr_i.TOTPAY1 = 0
                                copay = totalcopay
                            Else
                                dr_i.TOTCOPAY = copay
                                dr_i.TOTPAY1 = totPrice
                            End If
                            dr_i.USE_STATUS = row("USE_STATUS").ToString
                            ' seq numbers the med-supply rows of this call in order (1, 2, 3) and
                            ' only rises after a row is added.
                            dr_i.SEQ = seq
                            dtMedSup.AddM_INSTRUMENTRow(dr_i)
                            ' Totals accumulate in Reg.SEV05 and are copied to the boxes, so they
                            ' grow with every TYPE 11 row.
                            Reg.SEV05 = clsFunction.CastDec(Reg.SEV05) + totPrice
                            Reg.SEV05U = clsFunction.CastDec(Reg.SEV05U) + copay
                            seq += 1
                            txtCost_SEV05.Text = Reg.SEV05
                            txtCost_SEV05U.Text = Reg.SEV05U

                        Case "12"
                            ' TYPES 12 to 17 pass the code, qty, total and the TOTCOPAY copay to a
                            ' LoadImportSev method that updates Reg. The matching Reg pair is then
                            ' copied into the boxes. TYPE 12 runs only for right C from 25591001.
                            If (cboMainInscl.Right_main = "C") And clsFunction.DateofStr(dateAdmit.Text) >= "25591001" Then
                                copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                                LoadImportSev13(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text))
                                txtCost_SEV13.Text = Reg.SEV13
                                txtCost_SEV13U.Text = Reg.SEV13U

                            End If

                        Case "13" '-- ค่าธรรมเนียมบุคลลากร
                            ' And binds tighter than Or, so this condition reads as right C from
                            ' 25591001, or right UCS from 25631001.
                            If cboMainInscl.Right_main = "C" And clsFunction.DateofStr(dateAdmit.Text) >= "25591001" Or _
                               cboMainInscl.Right_id = "UCS" And clsFunction.DateofStr(dateAdmit.Text) >= "25631001" Then
                                copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                                LoadImportSev15(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text))
                                txtCost_SEV15.Text = Reg.SEV15
                                txtCost_SEV15U.Text = Reg.SEV15U
                            End If

                        Case "14" '-- เบิกได้เฉพาะ ช.ย. ม. 72
                            ' TYPE 14 needs right C from 25611001.
                            If cboMainInscl.Right_main = "C" And clsFunction.DateofStr(dateAdmit.Text) >= "25611001" Then
                                copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                                LoadImportSev6(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text))
                                txtCost_SEV06.Text = Reg.SEV06
                                txtCost_SEV06U.Text = Reg.SEV06U
                            End If

                        Case "15" '-- 66-3
                            If Not clsFunction.DateofStr(dateAdmit.Text) < "25611001" Then
                                copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                                ' Only the first space-separated word of the project combo text is
                                ' passed. That word comes from the project chosen by an earlier
                                ' TYPE 5 row, if there was one.
                                Dim project_name As String = cboProjects.Text.Split(" "c)(0)
                                LoadImportSev7(Instrument_code, dtlitemcode, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text), project_name)

                                ' ValChk rows of this type were remapped to 8, so ValChk is False
                                ' whenever this branch runs.
                                If ValChk = False Then
                                    txtCost_SEV07.Text = Reg.SEV07
                                    txtCost_SEV07U.Text = Reg.SEV07U
                                End If
                            End If

                        Case "16" '-- เบิกได้เฉพาะ ช.ย. ม. 73	
                            ' TYPE 16 needs right C from 25631001.
                            If cboMainInscl.Right_main = "C" And clsFunction.DateofStr(dateAdmit.Text) >= "25631001" Then
                                copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                                LoadImportSev8(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text))
                                txtCost_SEV08.Text = Reg.SEV08
                                txtCost_SEV08U.Text = Reg.SEV08U
                            End If

                        Case "17" '-- 14 โรค
                            ' TYPE 17 has no right or date condition.
                            copay = clsFunction.CastDec(row("TOTCOPAY").ToString)
                            LoadImportSev12(Instrument_code, qty, totPrice, copay, clsFunction.DateofStr(dateAdmit.Text))
                            txtCost_SEV12.Text = Reg.SEV12
                            txtCost_SEV12U.Text = Reg.SEV12U
                    End Select
                Catch ex As Exception
                    ' The code shown is its value at the moment of failure, which may already be
                    ' upper-cased or replaced by a table code.
                    MessageBox.Show(Instrument_code & " : " & ex.Message)
                End Try

            Next
            ' The CA table is split into two views. Rows whose CAPCODE is not -, or is null, go to
            ' the CA grid, whose first column is hidden. Rows with - go to the radio grid.
            dv = New DataView(dtHC_CA)
            dv.RowFilter = "capcode <> '-' or capcode is null"
            dgvCAlist.DataSource = dv
            dgvCAlist.Columns(0).Visible = False
            dv = New DataView(dtHC_CA)
            dv.RowFilter = "capcode = '-'"
            dgvRadioList.DataSource = dv

            ' CalCaCost runs once, after both grids are bound, rather than once per row.
            CalCaCost()

            ' Each non-empty collection replaces the matching form array with one sized to its
            ' item count. An empty collection leaves the existing array untouched.
            If lviInscl.Items.Count <> 0 Then
                ReDim lviInstrument(lviInscl.Items.Count - 1)
                lviInscl.Items.CopyTo(lviInstrument, 0)
            End If
            If lvi19.Items.Count <> 0 Then
                ReDim lviServiceOth(lvi19.Items.Count - 1)
                lvi19.Items.CopyTo(lviServiceOth, 0)
            End If
            If lvic.Items.Count <> 0 Then
                ReDim lviServiceDetail(lvic.Items.Count - 1)
                lvic.Items.CopyTo(lviServiceDetail, 0)
            End If
        Catch ex As Exception
            ' An exception outside the per-row Try, for example in the pre-checks or the grid
            ' binding, shows the full exception text and ends the method.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

End Class
