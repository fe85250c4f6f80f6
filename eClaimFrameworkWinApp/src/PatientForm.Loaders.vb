' Fills the patient form's diagnosis and procedure lists for a claim. It turns imported drug rows
' into the form's drug table, using catalogue lookups and payment splits. It also imports charge
' items into per-category tables. Each import function checks the amount, date or right, maps the
' code through Lc_Business against the main insurance right in cboMainInscl, splits the amount
' into pay and co-pay, adds a row to a form-level table created on first use, and adds the split
' to the matching Reg totals. Tables and Reg totals persist across calls, so each successful call
' adds to what earlier calls stored.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business
Partial Public Class PatientForm
    Inherits System.Windows.Forms.Form

#Region " LOAD DIAGNOSIS "
    ''' <summary>
    ''' Reads diagnosis rows for the claim through Lc_Business and rebuilds lsvICD101List, one item
    ''' per row, with columns for code, name, subclass label, DRDX value and admission date-time.
    ''' </summary>
    Protected Sub loadDiag(ByVal strClaimNo As String)

        Dim dsDiag As DataTable
        dsDiag = ClsBusiness.Lc_Business.GetDiagnosis(strClaimNo)
        ' An empty result clears the list and exits, so no items from a previously loaded
        ' claim stay on screen.
        If dsDiag.Rows.Count = 0 Then
            lsvICD101List.Items.Clear()
            Exit Sub
        End If

        Dim lvlItem As ListViewItem
        Dim SubItems As String() = Nothing

        lsvICD101List.Items.Clear()

        ' Each row has its own Try, so a row that fails to read shows the exception text and the
        ' loop goes on with the next row; rows already added stay in the list.
        For k As Integer = 0 To dsDiag.Rows.Count - 1
            Dim code As String = ""
            Dim dtime As String = ""
            Try
                ' Subclass values 2 to 5 are replaced by the digit plus a bilingual label; any
                ' other value, such as "1" or blank, is shown as it stands.
                code = dsDiag.Rows(k)("SUBCLASS").ToString
                If code = "2" Then
                    code = "2 โรคร่วม (Comorbidity)"
                ElseIf code = "3" Then
                    code = "3 โรคแทรกซ้อน (Complication)"
                ElseIf code = "4" Then
                    code = "4 อื่น ๆ (Other)"
                ElseIf code = "5" Then
                    code = "5 สาเหตุภายนอก (External Cause)"
                End If


                ' The date-time column stays blank when DATEIN is blank. Otherwise the date from
                ' StrofDate is joined with TIMEIN: a four-character time such as "0930" becomes
                ' "09:30", and any other length gives "00:00".
                If dsDiag.Rows(k)("datein").ToString.Trim <> "" Then
                    dtime = clsFunction.StrofDate(dsDiag.Rows(k)("DATEIN").ToString())
                    If dsDiag.Rows(k)("TIMEIN").ToString.Length = 4 Then
                        dtime += " " + dsDiag.Rows(k)("TIMEIN").ToString.Insert(2, ":")
                    Else
                        dtime += " 00:00"
                    End If
                End If

                ' The item's subitems take this array order, so the list view's columns must be
                ' laid out in the same order.
                SubItems = New String() {dsDiag.Rows(k)("SDX1").ToString, dsDiag.Rows(k)("SDX1_Name").ToString, code, dsDiag.Rows(k)("DRDX").ToString, dtime}


                lvlItem = New ListViewItem(SubItems)
                lsvICD101List.Items.Add(lvlItem)
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        Next
    End Sub
#End Region

#Region " LOAD PROCEDURE "
    ''' <summary>
    ''' Rebuilds lsvICDCMList from the claim's procedure rows in the same way as loadDiag, with four
    ''' columns and no subclass label.
    ''' </summary>
    Protected Sub loadProcedure(ByVal strClaimNo As String)
        Dim dsProc As DataTable = Lc_Business.GetProcedures(strClaimNo)
        ' As with diagnoses, no procedures clears the old list.
        If dsProc.Rows.Count = 0 Then
            lsvICDCMList.Items.Clear()
            Exit Sub
        End If

        Dim lvlItem As ListViewItem
        Dim SubItems As String() = Nothing
        lsvICDCMList.Items.Clear()

        For Each ob As DataRow In dsProc.Rows
            Try
                Dim dtime As String = ""
                ' Same date-time rule as the diagnosis list: blank DATEIN gives a blank column,
                ' and a TIMEIN that is not four characters gives "00:00".
                If ob("DATEIN").ToString.Trim <> "" Then
                    dtime = clsFunction.StrofDate(ob("DATEIN").ToString())
                    If ob("TIMEIN").ToString.Length = 4 Then
                        dtime += " " + ob("TIMEIN").ToString.Insert(2, ":")
                    Else
                        dtime += " 00:00"
                    End If
                End If

                SubItems = New String() {ob("PROC1").ToString, ob("PROC1_NAMES").ToString, ob("DRPROC").ToString, dtime}

                lvlItem = New ListViewItem(SubItems)
                lsvICDCMList.Items.Add(lvlItem)

            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try

        Next

    End Sub
#End Region

#Region " LOAD DRUG "


    ''' <summary>
    ''' Replaces dtDrug with a new table built from the imported rows, but only when dt has rows; an
    ''' empty dt leaves the existing dtDrug as it was. gdate is used only for the catalogue lookup.
    ''' </summary>
    Protected Sub searchDrugDbf(ByVal dt As DataTable, ByVal gdate As Date)
        If dt.Rows.Count > 0 Then
            dtDrug = New EclaimDS.M_DRUGDataTable
            For Each r As DataRow In dt.Rows
                Dim adr As EclaimDS.M_DRUGRow
                adr = dtDrug.NewM_DRUGRow
                adr.DID = r("DID").ToString
                adr.QTY = r("AMOUNT").ToString
                adr.COST = clsFunction.CastDec(r("DRUGPRIC").ToString)
                adr.DRUG_REMARK_CODE = r("DRUGREMARK").ToString
                adr.PA_NO = r("PA_NO").ToString
                adr.TOTPAY1 = clsFunction.CastDec(r("TOTPAY").ToString)
                adr.SIGCODE = r("SIGCODE").ToString
                adr.SIGTEXT = r("SIGTEXT").ToString
                ' When the source TOTPAY is zero, pay is derived as AMOUNT times DRUGPRIC, e.g. 10
                ' units at 2.5 give 25.
                If clsFunction.CastDec(adr.TOTPAY1) = 0 Then
                    adr.TOTPAY1 = clsFunction.CastDec(r("AMOUNT").ToString) * clsFunction.CastDec(r("DRUGPRIC").ToString)
                End If

                ' Looks up the catalogue by source DID with flag "I" and DIDSTD, using only the
                ' first row returned. A hit replaces DID with the hospital drug code, takes the
                ' trade name or, if blank, the generic name, and cuts UNIT to 50 characters. A
                ' miss keeps the source DID and DIDSTD and sets group "dr01".
                Dim dtD As DataTable = ClsBusiness.Lc_Business.GetDrugCatalog(r("DID").ToString, gdate, "I", r("DIDSTD").ToString)
                If dtD.Rows.Count > 0 Then
                    adr.DID = dtD.Rows(0)("HOSPDRUGCODE").ToString
                    adr.TMTID = dtD.Rows(0)("TMTID").ToString
                    adr.DIDSTD = dtD.Rows(0)("DIDSTD").ToString
                    If dtD.Rows(0)("TRADENAME").ToString.Trim = "" Then
                        adr.DIDNAME = dtD.Rows(0)("GENERICNAME").ToString
                    Else
                        adr.DIDNAME = dtD.Rows(0)("TRADENAME").ToString
                    End If
                    adr.GRPCODE = Helper.MapGrpCode(dtD.Rows(0)("GRPCODE").ToString)
                    adr.DOSAGEFORM = dtD.Rows(0)("DOSAGEFORM").ToString
                    adr.STRENGTH = dtD.Rows(0)("STRENGTH").ToString
                    adr.UNIT = clsFunction.SafeSubString(dtD.Rows(0)("UNIT").ToString, 0, 50)
                    adr.COMPANYNAME = dtD.Rows(0)("COMPANYNAME").ToString
                Else
                    adr.DIDSTD = r("DIDSTD").ToString
                    adr.GRPCODE = "dr01"
                End If
                ' Remark EF moves the whole pay into co-pay, e.g. TOTPAY1 25 becomes TOTCOPAY 25
                ' and TOTPAY1 0; other remarks take co-pay from the source TOTCOPAY.
                If adr.DRUG_REMARK_CODE = "EF" Then
                    adr.TOTCOPAY = adr.TOTPAY1
                    adr.TOTPAY1 = 0
                Else
                    adr.TOTCOPAY = clsFunction.CastDec(r("TOTCOPAY").ToString)
                End If

                ' Category is USE_STATUS plus one. Values 2 and 3 are kept. Values 4 or 5 become 3
                ' unless the main right is "C". Any other value, for example 1 from USE_STATUS 0,
                ' becomes 2 on in-patient forms and 3 otherwise.
                adr.CATEGORY = clsFunction.CastInt(r("USE_STATUS").ToString) + 1
                Select Case adr.CATEGORY
                    Case "2"
                    Case "3"
                    Case "4", "5"
                        If Me.cboMainInscl.Right_main <> "C" Then
                            adr.CATEGORY = "3"
                        End If
                    Case Else
                        If Me.FormType = patient_type.IP Then
                            adr.CATEGORY = "2"
                        Else
                            adr.CATEGORY = "3"
                        End If
                End Select
                ' DID may already have been replaced by the catalogue's hospital code, so this
                ' match applies to that code when the catalogue has an entry. It runs after the EF
                ' and copay step and overrides what that step set, except for remark EF, where the
                ' amount is already in co-pay.
                If adr.DID = "XXXX3" AndAlso adr.DRUG_REMARK_CODE <> "EF" Then
                    adr.TOTCOPAY = adr.TOTPAY1
                    adr.TOTPAY1 = 0
                End If
                dtDrug.Rows.Add(adr)
            Next
        End If

    End Sub


#End Region

#Region " IMPORT SERVICE CHARGE "
    ''' <summary>
    ''' Imports one charge item. It rejects a negative amount or a gdate below the cutoff, then maps
    ''' code and tmltcode against the main right id, gdate and proj. It returns False when nothing
    ''' maps and True once the row is added and the totals are updated.
    ''' </summary>
    Protected Function LoadImportSev7(ByVal code As String, ByVal tmltcode As String, ByVal qty As Integer, ByVal totpay1 As Decimal, ByVal totcopay As Decimal, ByVal gdate As String, ByVal proj As String)
        If totpay1 < 0 Then
            Return False
        ElseIf gdate < "25611001" Then
            Return False

        End If

        ' The table is created on first use and then kept, so rows from later calls accumulate in
        ' it.
        If dtSev7 Is Nothing Then
            dtSev7 = New EclaimDS.M_SEV7DataTable
        End If
        Dim dr As DataRow
        dr = ClsBusiness.Lc_Business.MapSev7(code.Trim, tmltcode.Trim, Me.cboMainInscl.Right_id, gdate, proj)
        If dr Is Nothing Then
            Return False
        Else
            Dim f_unitprice As Object = clsFunction.CastDec(dr("cost").ToString)
            Dim lab As Object = dr("labcode").ToString
            ' The mapped row's TMLT code replaces the one passed in, and that mapped code is what
            ' the row stores.
            tmltcode = dr("tmltcode").ToString
            Dim tmltname As Object = dr("tmltname").ToString
            Dim hcode_price As Object = clsFunction.CastDec(dr("hcode_price").ToString)
            Dim loinc As Object = dr("loinc").ToString
            Dim rateCost As Object = f_unitprice * qty

            ' With a positive mapped price, pay is capped at price times qty and the excess
            ' becomes co-pay: price 100, qty 3 and amount 350 give pay 300 and co-pay 50. When the
            ' amount fits under the cap, the passed co-pay is set to 0. With price 0, both amounts
            ' are kept as passed.
            If f_unitprice > 0 Then
                If totpay1 > rateCost Then
                    totcopay = totpay1 - rateCost
                    totpay1 = rateCost
                Else
                    totcopay = 0
                End If

            End If
            Dim adr As EclaimDS.M_SEV7Row
            adr = dtSev7.NewM_SEV7Row
            With adr
                .CODE = dr("code").ToString
                .NAME = dr("name").ToString
                .UNIT = dr("unit").ToString
                .COST = f_unitprice
                .QTY = qty
                .RATECOST = rateCost
                .TOTPAY1 = totpay1
                .TOTCOPAY = totcopay
                .LABCODE = lab
                .TMLTCODE = tmltcode
                .TMLTNAME = tmltname
                .HCODE_PRICE = hcode_price
                .LOINC = loinc
            End With
            Console.WriteLine(dr("code").ToString)
            Console.WriteLine(adr)
            dtSev7.AddM_SEV7Row(adr)
            ' The Reg totals grow with every successful call, so importing the same item twice
            ' counts it twice.
            Reg.SEV07 = clsFunction.CastDec(Reg.SEV07) + totpay1
            Reg.SEV07U = clsFunction.CastDec(Reg.SEV07U) + totcopay
            Return True
        End If

    End Function
#End Region

#Region " IMPORT SEV 18 "

    ''' <summary>
    ''' Imports one item into dtPPCom after a date cutoff check, mapping by code, right id and
    ''' gdate; returns False when nothing maps.
    ''' </summary>
    Protected Function LoadImportPPcom(ByVal code As String, ByVal qty As Integer, ByVal totpay1 As Decimal, ByVal totcopay As Decimal, ByVal gdate As String, ByVal gdate1 As String)
        Dim dr As DataRow
        If gdate < "25591001" Then
            Return False
        End If

        If dtPPCom Is Nothing Then
            dtPPCom = New EclaimDS.M_PPCOMDataTable
        End If
        dr = ClsBusiness.Lc_Business.MapPPCOM(code, Me.cboMainInscl.Right_id, gdate)
        If dr Is Nothing Then
            Return False
        End If
        Dim f_unitprice As Object = clsFunction.CastDec(dr("cost").ToString)
        Dim adr As EclaimDS.M_PPCOMRow
        adr = dtPPCom.NewM_PPCOMRow
        ' The cap is the mapped cost itself, with no positive-price check: cost 60 and amount 80
        ' give pay 60 and co-pay 20, while cost 0 moves the whole amount to co-pay.
        If totpay1 > f_unitprice Then
            totcopay = totpay1 - f_unitprice
            totpay1 = f_unitprice
        Else
            totcopay = 0
        End If
        With adr
            .GR_ITEMNAME = dr("groups").ToString
            .ITEMNAME = dr("Name").ToString
            .COST = ""
            .UNIT = ""
            .CHECKSTATUS = ""

            ' Only group "4 ANC" gets no child birth date. Any other group converts gdate1 with
            ' CDate, which throws on an unreadable date before the row is added or the totals
            ' change.
            If dr("groups").ToString <> "4 ANC" Then
                .CHILD_DOB = CDate(gdate1)
            Else
                .CHILD_DOB = Nothing
            End If

        End With
        dtPPCom.AddM_PPCOMRow(adr)
        Reg.SEV18 = clsFunction.CastDec(Reg.SEV18) + totpay1
        Reg.SEV18U = clsFunction.CastDec(Reg.SEV18U) + totcopay
        Return True
    End Function

#End Region

#Region " IMPORT SEV6 "
    ''' <summary>
    ''' Same import flow as LoadImportSev7 for dtSev6, mapping by code alone, and allowed only when
    ''' the main right is "C" and gdate is not below its cutoff.
    ''' </summary>
    Protected Function LoadImportSev6(ByVal code As String, ByVal qty As Integer, ByVal totpay1 As Decimal, ByVal totcopay As Decimal, ByVal gdate As String)
        If totpay1 < 0 Then
            Return False
        End If
        If Me.cboMainInscl.Right_main <> "C" Or gdate < "25611001" Then
            Return False
        End If
        If dtSev6 Is Nothing Then
            dtSev6 = New EclaimDS.M_SEV6DataTable
        End If
        Dim dr As DataRow
        dr = ClsBusiness.Lc_Business.MapSev6(code, Me.cboMainInscl.Right_id, gdate)
        If dr Is Nothing Then
            Return False
        End If
        Dim f_unitprice As Object = clsFunction.CastDec(dr("cost").ToString)
        Dim rateCost As Object = f_unitprice * qty
        If f_unitprice > 0 Then
            If totpay1 > rateCost Then
                totcopay = totpay1 - rateCost
                totpay1 = rateCost
            Else
                totcopay = 0
            End If
        End If
        Dim adr As EclaimDS.M_SEV6Row
        adr = dtSev6.NewM_SEV6Row
        With adr
            .CODE = dr("code").ToString
            .NAME = dr("name").ToString
            .UNIT = dr("unit").ToString
            .COST = f_unitprice
            .QTY = qty
            .RATECOST = rateCost
            .TOTPAY1 = totpay1
            .TOTCOPAY = totcopay

        End With
        dtSev6.AddM_SEV6Row(adr)
        Reg.SEV06 = clsFunction.CastDec(Reg.SEV06) + totpay1
        Reg.SEV06U = clsFunction.CastDec(Reg.SEV06U) + totcopay
        Return True

    End Function

#End Region

#Region " IMPORT SEV8 "
    ''' <summary>
    ''' Same flow as LoadImportSev6 for dtSev8, with its own, later date cutoff.
    ''' </summary>
    Protected Function LoadImportSev8(ByVal code As String, ByVal qty As Integer, ByVal totpay1 As Decimal, ByVal totcopay As Decimal, ByVal gdate As String)
        If totpay1 < 0 Then
            Return False
        End If
        If Me.cboMainInscl.Right_main <> "C" Or gdate < "25631001" Then
            Return False
        End If
        If dtSev8 Is Nothing Then
            dtSev8 = New EclaimDS.M_SEV8DataTable
        End If
        Dim dr As DataRow
        dr = ClsBusiness.Lc_Business.MapSev8(code, Me.cboMainInscl.Right_id, gdate)
        If dr Is Nothing Then
            Return False
        End If
        Dim f_unitprice As Object = clsFunction.CastDec(dr("cost").ToString)
        Dim rateCost As Object = f_unitprice * qty
        If f_unitprice > 0 Then
            If totpay1 > rateCost Then
                totcopay = totpay1 - rateCost
                totpay1 = rateCost
            Else
                totcopay = 0
            End If
        End If
        Dim adr As EclaimDS.M_SEV8Row
        adr = dtSev8.NewM_SEV8Row
        With adr
            .CODE = dr("code").ToString
            .NAME = dr("name").ToString
            .UNIT = dr("unit").ToString
            .COST = f_unitprice
            .QTY = qty
            .RATECOST = rateCost
            .TOTPAY1 = totpay1
            .TOTCOPAY = totcopay

        End With
        dtSev8.AddM_SEV8Row(adr)
        Reg.SEV08 = clsFunction.CastDec(Reg.SEV08) + totpay1
        Reg.SEV08U = clsFunction.CastDec(Reg.SEV08U) + totcopay
        Return True

    End Function

#End Region

#Region " IMPORT SEV12 "

    ''' <summary>
    ''' Same flow into dtSev12, but with no right or date check; only a negative amount or an
    ''' unmapped code rejects the item.
    ''' </summary>
    Protected Function LoadImportSev12(ByVal code As String, ByVal qty As Integer, ByVal totpay1 As Decimal, ByVal totcopay As Decimal, ByVal gdate As String)
        If totpay1 < 0 Then
            Return False
        End If
        If dtSev12 Is Nothing Then
            dtSev12 = New EclaimDS.M_SEV12DataTable
        End If
        Dim dr As DataRow
        dr = ClsBusiness.Lc_Business.MapSev12(code, Me.cboMainInscl.Right_id, gdate)
        If dr Is Nothing Then
            Return False
        End If
        Dim f_unitprice As Object = clsFunction.CastDec(dr("cost").ToString)
        Dim rateCost As Object = f_unitprice * qty
        If f_unitprice > 0 Then
            If totpay1 > rateCost Then
                totcopay = totpay1 - rateCost
                totpay1 = rateCost
            Else
                totcopay = 0
            End If
        End If
        Dim adr As EclaimDS.M_SEV12Row
        adr = dtSev12.NewM_SEV12Row
        With adr
            .CODE = dr("code").ToString
            .NAME = dr("name").ToString
            .UNIT = dr("unit").ToString
            .COST = f_unitprice
            .QTY = qty
            .RATECOST = rateCost
            .TOTPAY1 = totpay1
            .TOTCOPAY = totcopay

        End With
        dtSev12.AddM_SEV12Row(adr)
        Reg.SEV12 = clsFunction.CastDec(Reg.SEV12) + totpay1
        Reg.SEV12U = clsFunction.CastDec(Reg.SEV12U) + totcopay
        Return True

    End Function

#End Region

#Region " IMPORT SEV13 "
    ''' <summary>
    ''' Same flow into dtSev13, which uses the instrument table, allowed for right "C" from its
    ''' cutoff on.
    ''' </summary>
    Protected Function LoadImportSev13(ByVal code As String, ByVal qty As Integer, ByVal totpay1 As Decimal, ByVal totcopay As Decimal, ByVal gdate As String)
        If totpay1 < 0 Then
            Return False
        End If
        If Me.cboMainInscl.Right_main <> "C" Or gdate < "25591001" Then
            Return False
        End If
        If dtSev13 Is Nothing Then
            dtSev13 = New EclaimDS.M_INSTRUMENTDataTable
        End If
        Dim dr As DataRow
        dr = ClsBusiness.Lc_Business.MapSev13(code, Me.cboMainInscl.Right_id, gdate)
        If dr Is Nothing Then
            Return False
        End If
        Dim f_unitprice As Object = clsFunction.CastDec(dr("cost").ToString)
        Dim rateCost As Object = f_unitprice * qty
        If f_unitprice > 0 Then
            If totpay1 > rateCost Then
                totcopay = totpay1 - rateCost
                totpay1 = rateCost
            Else
                totcopay = 0
            End If
        End If
        Dim adr As EclaimDS.M_INSTRUMENTRow
        adr = dtSev13.NewM_INSTRUMENTRow
        With adr
            .CODE = dr("code").ToString
            .NAME = dr("name").ToString
            .UNIT = dr("unit").ToString
            .COST = f_unitprice
            .QTY = qty
            .RATECOST = rateCost
            ' For mapped code "XXX13", the whole capped pay goes to co-pay. With pay 500, the row
            ' gets TOTCOPAY 500 and TOTPAY1 0; totcopay becomes 500, and since it equals totpay1
            ' the Else branch leaves totpay1 at 0. Reg.SEV13 then gains 0 and SEV13U gains 500.
            If dr("code").ToString = "XXX13" Then
                .TOTCOPAY = totpay1
                .TOTPAY1 = 0
                totcopay = totpay1
                If totcopay > totpay1 Then
                    totpay1 = totcopay - totpay1
                Else
                    totpay1 = totpay1 - totcopay
                End If
            Else
                .TOTCOPAY = totcopay
                .TOTPAY1 = totpay1
            End If
        End With
        dtSev13.AddM_INSTRUMENTRow(adr)
        Reg.SEV13 = clsFunction.CastDec(Reg.SEV13) + totpay1
        Reg.SEV13U = clsFunction.CastDec(Reg.SEV13U) + totcopay
        Return True
    End Function

#End Region

End Class
