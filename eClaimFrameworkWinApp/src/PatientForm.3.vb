' Loads every charge category of the current claim (keyed by Reg.ECLAIM_NO) from Lc_Business into
' form-level typed tables and ListViewItem arrays, and writes them back through Lc_BusinessEntity.
' LoadServiceItem fills dtIcu, dtDrug, dtMedSup, the dtSev tables and the lviInstrument,
' lviServiceDetail and lviServiceOth arrays; the Save functions read those same fields, or the
' diagnosis and procedure list views, rather than reloading anything. Each Save function first
' deletes the claim's stored rows for its category and then inserts the current ones, so saving
' replaces the category. A failure shows a message box and returns False; success returns True.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity


Partial Public Class PatientForm
    Inherits Form

#Region "Declarations"
#End Region

#Region "Save"

    ''' <summary>
    ''' Refreshes all item fields for the claim in Reg.ECLAIM_NO. Some categories become Nothing
    ''' when empty (instruments, drugs, OP service detail, other services), while the others always
    ''' get a fresh, possibly empty, typed table; code that reads these fields must handle both
    ''' forms.
    ''' </summary>
    Protected Sub LoadServiceItem()

        'ค่าห้อง/ค่าอาหาร
        dtIcu = New EclaimDS.M_INSTRUMENTDataTable
        Dim dt As DataTable
        dt = Lc_Business.GetIcu(Reg.ECLAIM_NO).Tables(0)
        ' With preserveChanges False and MissingSchemaAction.Ignore, the fetched rows are copied
        ' into the typed table, and any source column the typed schema lacks is dropped instead of
        ' added.
        dtIcu.Merge(dt, False, MissingSchemaAction.Ignore)

        'อวัยวะเทียม
        dt = Lc_Business.GetInstrument(Reg.ECLAIM_NO).Tables(0)
        ' Nothing rather than an empty array marks "no instruments"; SaveInstrument checks for
        ' Nothing before looping.
        If dt.Rows.Count = 0 Then
            lviInstrument = Nothing
        Else
            Dim Lvi As ListViewItem
            Dim objInst As InstSurgery
            Dim Code, CodeFull, Unit, Qty, Cost, RateCost, TotPay1, TotCopay, Choice, Instsn, inst_type, announce_type, Side, company_id, model_code, Lot, company_name, model_name As String
            ' These defaults are overwritten for every row, so they only matter before the first
            ' row is read.
            Code = "" : CodeFull = "" : Unit = "" : Qty = "" : Cost = "" : RateCost = "" : TotPay1 = "" : TotCopay = "" : Choice = " " : Instsn = " " : inst_type = " " : announce_type = " " : Side = " " : company_id = " " : model_code = " " : Lot = "" : company_name = "" : model_name = ""
            Dim i As Integer = 0

            ' The array holds exactly one slot per row, and i walks those slots in row order.
            ReDim lviInstrument(dt.Rows.Count - 1)
            For Each dr As DataRow In dt.Rows

                ' Keeps only the text before the first space, e.g. "ABC 123" gives "ABC". An empty
                ' CODE still yields one empty element, so index 0 is always valid.
                Code = dr("CODE").ToString.Split(New Char() {" "})(0)
                CodeFull = dr("CODE").ToString
                Unit = dr("UNIT").ToString
                Qty = dr("QTY").ToString
                Cost = dr("COST").ToString
                RateCost = dr("RATECOST").ToString
                TotPay1 = dr("TOTPAY1").ToString
                TotCopay = dr("TOTCOPAY").ToString
                Choice = dr("CHOICE").ToString
                Instsn = dr("INSTRUMENTSN").ToString
                objInst = New InstSurgery
                ' The item stores getTypeFull's result, built from both INST_TYPE and
                ' ANNOUNCE_TYPE, instead of the raw values. SaveInstrument later feeds this column
                ' back into an InstSurgery.
                inst_type = objInst.getTypeFull(dr("INST_TYPE").ToString, dr("ANNOUNCE_TYPE").ToString)
                announce_type = dr("ANNOUNCE_TYPE").ToString
                Side = dr("SIDE").ToString
                company_id = dr("COMPANY_ID").ToString
                model_code = dr("MODEL_CODE").ToString
                Lot = dr("LOT").ToString
                company_name = dr("COMPANY_NAME").ToString
                model_name = dr("MODEL_NAME").ToString
                ' The subitem order is Code, full code, unit, cost, qty, rate, pay, copay, choice,
                ' serial number, type, side, company, model, lot, company name, model name. Cost
                ' sits at index 3 and qty at index 4, and SaveInstrument reads these positions by
                ' index.
                Lvi = New ListViewItem(New String() {Code, CodeFull, Unit, Cost, Qty, RateCost, TotPay1, TotCopay, Choice, Instsn, inst_type, Side, company_id, model_code, Lot, company_name, model_name})
                lviInstrument(i) = Lvi
                i += 1
            Next
        End If

        'ยา
        dt = Lc_Business.GetDrug(Reg.ECLAIM_NO).Tables(0)
        ' Drugs become Nothing when the claim has none; otherwise the rows are merged into a new
        ' typed drug table.
        If dt.Rows.Count = 0 Then
            dtDrug = Nothing
        Else
            dtDrug = New EclaimDS.M_DRUGDataTable
            dtDrug.Merge(dt, False, MissingSchemaAction.Ignore)
        End If

        'เวชภัณฑ์ที่มิใว่ยา
        dtMedSup = New EclaimDS.M_INSTRUMENTDataTable
        dt = Lc_Business.GetMedSup(Reg.ECLAIM_NO).Tables(0)
        dtMedSup.Merge(dt, False, MissingSchemaAction.Ignore)

        'ค่าบริการทางการแพทย์ OP
        If FormType = patient_type.OP Then
            ' Runs only for OP forms. For any other form type, lviServiceDetail keeps whatever it
            ' held before this call.
            dt = Lc_Business.GetSpecialdiag(Reg.ECLAIM_NO).Tables(0)

            If dt.Rows.Count = 0 Then
                lviServiceDetail = Nothing
            Else
                Dim Lvi As ListViewItem
                Dim diaggroup, code, name, unit, cost, qty, totpay1, RateCost, TotCopay As String

                diaggroup = "" : code = "" : name = "" : unit = "" : cost = "" : qty = "" : totpay1 = "" : RateCost = "" : TotCopay = ""
                Dim i As Integer = 0
                ReDim lviServiceDetail(dt.Rows.Count - 1)
                For Each dr As DataRow In dt.Rows
                    code = dr("CODE").ToString
                    name = dr("DIAGNAME").ToString
                    unit = dr("UNIT").ToString
                    qty = dr("QTY").ToString
                    cost = dr("COST").ToString
                    totpay1 = dr("TOTPAY1").ToString
                    RateCost = dr("RATECOST").ToString
                    TotCopay = dr("TOTCOPAY").ToString
                    diaggroup = dr("diaggroup").ToString
                    ' The column order here is code, name, unit, cost, qty, pay, group, copay,
                    ' rate, which is not the instrument order. Anything reading these items by
                    ' index must follow it.
                    Lvi = New ListViewItem(New String() {code, name, unit, cost, qty, totpay1, diaggroup, TotCopay, RateCost})
                    lviServiceDetail(i) = Lvi
                    i += 1
                Next

            End If

        End If

        'ค่าบริการทางทันตกรรม
        dtSev13 = New EclaimDS.M_INSTRUMENTDataTable
        ' GetSev13, like the other GetSev calls below, is assigned straight to dt without
        ' .Tables(0), so it yields a DataTable rather than a DataSet.
        dt = Lc_Business.GetSev13(Reg.ECLAIM_NO)
        dtSev13.Merge(dt, False, MissingSchemaAction.Ignore)

        'ค่าบริการฝังเข็มฯ และอื่นๆ
        dtSev15 = New EclaimDS.M_INSTRUMENTDataTable
        dt = Lc_Business.GetSev15(Reg.ECLAIM_NO)
        dtSev15.Merge(dt, False, MissingSchemaAction.Ignore)

        'บริการโลหิตและส่วนประกอบของโลหิต
        dtSev6 = New EclaimDS.M_SEV6DataTable
        dt = Lc_Business.GetSev6(Reg.ECLAIM_NO)
        dtSev6.Merge(dt, False, MissingSchemaAction.Ignore)

        'ตรวจวิเคราะห์ทางคลินิก
        dtSev7 = New EclaimDS.M_SEV7DataTable
        dt = Lc_Business.GetSev7(Reg.ECLAIM_NO)
        dtSev7.Merge(dt, False, MissingSchemaAction.Ignore)

        'ค่ารังสี
        dtSev8 = New EclaimDS.M_SEV8DataTable
        dt = Lc_Business.GetSev8(Reg.ECLAIM_NO)
        dtSev8.Merge(dt, False, MissingSchemaAction.Ignore)

        'ค่าบริการทางการพยาบาล
        dtSev12 = New EclaimDS.M_SEV12DataTable
        dt = Lc_Business.GetSev12(Reg.ECLAIM_NO)
        dtSev12.Merge(dt, False, MissingSchemaAction.Ignore)

        'บริการอื่นๆ
        dt = Lc_Business.GetServiceOther(Reg.ECLAIM_NO).Tables(0)

        ' Other services follow the same rule: Nothing when empty, otherwise one item per row.
        If dt.Rows.Count = 0 Then

            lviServiceOth = Nothing
        Else

            ReDim lviServiceOth(dt.Rows.Count - 1)
            For i As Integer = 0 To lviServiceOth.Length - 1
                ' Built from dt.Rows(i) by index. The columns are first token of CODE, full CODE,
                ' unit, cost, qty, rate, pay, copay and DAY_MORPHINE.
                lviServiceOth(i) = New ListViewItem(New String() {dt.Rows(i)("CODE").ToString.Split(New Char() {" "})(0), dt.Rows(i)("CODE").ToString, dt.Rows(i)("UNIT").ToString, dt.Rows(i)("COST").ToString, dt.Rows(i)("QTY").ToString, dt.Rows(i)("RATECOST").ToString, dt.Rows(i)("TOTPAY1").ToString, dt.Rows(i)("TOTCOPAY").ToString, dt.Rows(i)("DAY_MORPHINE").ToString})
            Next
        End If


    End Sub

    ''' <summary>
    ''' Rewrites the claim's diagnoses from the rows of lsvICD101List, using list position as the
    ''' sequence. Stops at the first rejected insert.
    ''' </summary>
    Protected Function SaveDiag() As Boolean
        ' Deletes all stored diagnoses first, so rows removed from the list disappear and
        ' re-saving never duplicates.
        Lc_BusinessEntity.DelTables_M_DIAGNOSIS(Reg.ECLAIM_NO)
        Dim lvi As ListViewItem
        For k As Integer = 0 To lsvICD101List.Items.Count - 1
            lvi = lsvICD101List.Items(k)
            Dim diagtype As String = "D"

            Dim dr_code As String = lvi.SubItems(0).Text
            Dim dr_name As String = lvi.SubItems(1).Text
            ' Only the first character of column 2 is kept as the order code.
            Dim kp_order As String = Mid(lvi.SubItems(2).Text, 1, 1)
            Dim kp_name As String = lvi.SubItems(3).Text
            Dim apo_dt As String = ""
            Dim apo_tm As String = ""
            ' Column 4 holds date and time as one string: the first 10 characters go through
            ' clsFunction.DateofStr, and characters 11 to 16 lose their colons. For example, a
            ' tail of " 13:45" becomes "1345". A blank column leaves both values empty.
            If lvi.SubItems(4).Text.Trim <> "" Then
                apo_dt = clsFunction.DateofStr(Mid(lvi.SubItems(4).Text, 1, 10))
                apo_tm = Replace(Mid(lvi.SubItems(4).Text, 11, 6), ":", "").Trim
            End If

            ' k + 1 makes the stored sequence 1-based and equal to the row's position in the list.
            Dim pass As Boolean = Lc_BusinessEntity.InstTables_M_DIAGNOSIS(Reg.ECLAIM_NO, Reg.HCODE, diagtype, kp_order, k + 1, dr_code, dr_name, kp_name, apo_dt, apo_tm)
            If pass = False Then
                MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล การวินิจฉัยโรค", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Rewrites the claim's procedures from lsvICDCMList in list order. Each row is saved with type
    ''' "P" and order "1", and its position k + 1 is the sequence.
    ''' </summary>
    Protected Function SaveProcedure() As Boolean
        Lc_BusinessEntity.DelTables_M_PROCEDURES(Reg.ECLAIM_NO)
        Dim lvi As ListViewItem
        Dim pass As Boolean
        For k As Integer = 0 To lsvICDCMList.Items.Count - 1
            ' An exception on one row is caught and reported, and the function returns False.
            Try
                lvi = lsvICDCMList.Items(k)
                Dim code As String = lvi.SubItems(0).Text
                Dim name As String = lvi.SubItems(1).Text
                Dim pconsent As String = lvi.SubItems(2).Text
                Dim apo_dt As String = ""
                Dim apo_tm As String = ""
                ' The date is taken whenever column 3 is not blank, but the time only when the
                ' text is longer than 12 characters. A date-only value of 10 characters saves a
                ' date with an empty time.
                If lvi.SubItems(3).Text.Trim <> "" Then
                    apo_dt = clsFunction.DateofStr(Mid(lvi.SubItems(3).Text, 1, 10))
                End If
                If lvi.SubItems(3).Text.Length > 12 Then
                    apo_tm = Replace(Mid(lvi.SubItems(3).Text, 11, 6), ":", "").Trim
                End If


                pass = Lc_BusinessEntity.InstTables_M_PROCEDURES(Reg.ECLAIM_NO, Reg.HCODE, "P", "1", k + 1, code, name, pconsent, apo_dt, apo_tm)
                If pass = False Then
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล หัตถการผ่าตัด", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            Catch ex As Exception
                MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล หัตถการผ่าตัด " & ex.ToString)
                Return False
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' Re-inserts every dtIcu row after stamping it with the claim number and hospital code. Unlike
    ''' the other table-based saves, it does not renumber SEQ, so rows keep the SEQ they were loaded
    ''' with.
    ''' </summary>
    Protected Function SaveIcu() As Boolean
        Try
            Lc_BusinessEntity.DelTable_M_Icu(Reg.ECLAIM_NO)
            ' The Nothing test matters only if dtIcu was never loaded; LoadServiceItem always
            ' assigns a table.
            If Not dtIcu Is Nothing AndAlso dtIcu.Rows.Count > 0 Then
                For Each dr As EclaimDS.M_INSTRUMENTRow In dtIcu.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE

                    Lc_BusinessEntity.InstTables_M_Icu(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลรายการค่าห้อง/ค่าอาหาร " & ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Rewrites instruments from the lviInstrument array, reading each subitem by the position
    ''' LoadServiceItem gave it.
    ''' </summary>
    Protected Function SaveInstrument()

        Lc_BusinessEntity.DelTables_M_Instrument(Reg.ECLAIM_NO)

        If Not lviInstrument Is Nothing Then

            For Each lvi As ListViewItem In lviInstrument

                Dim inst As New InstSurgery
                ' Column 10 holds the combined type text. After it is assigned, the values passed
                ' as type2 and announce_type are read back from this InstSurgery object.
                inst.type = lvi.SubItems(10).Text
                ' Qty (index 4) is passed before cost (index 3), and an empty choice is sent as
                ' "-".
                Dim pass As Boolean = Lc_BusinessEntity.InstTables_M_Instrument(Reg.ECLAIM_NO, Reg.HCODE, lvi.SubItems(1).Text, lvi.SubItems(2).Text, lvi.SubItems(4).Text, lvi.SubItems(3).Text, lvi.SubItems(5).Text, lvi.SubItems(6).Text, lvi.SubItems(7).Text, If(lvi.SubItems(8).Text = "", "-", lvi.SubItems(8).Text), lvi.SubItems(9).Text, inst.type2, inst.announce_type, lvi.SubItems(11).Text, lvi.SubItems(12).Text, lvi.SubItems(13).Text, lvi.SubItems(14).Text, lvi.SubItems(15).Text, lvi.SubItems(16).Text)
                If pass = False Then
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลเกี่ยวกับอุปกรณ์อวัยวะเทียม", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Stamps each dtMedSup row with claim and hospital code and renumbers SEQ from 1 in table
    ''' order, overwriting any loaded SEQ. Each row is inserted as the loop goes.
    ''' </summary>
    Protected Function SaveMedicalSupplies() As Boolean
        Try
            Lc_BusinessEntity.DelTable_M_MedSupply(Reg.ECLAIM_NO)
            If Not dtMedSup Is Nothing AndAlso dtMedSup.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each dr As EclaimDS.M_INSTRUMENTRow In dtMedSup.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE
                    dr.SEQ = i
                    i += 1
                    ' The insert's result is not checked, so only an exception produces the False
                    ' return.
                    Lc_BusinessEntity.InstTables_M_MedSupply(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลรายการเวชภัณฑ์ที่ไม่ใช่ยา " & ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Blood-service rows are saved by the same pattern: delete the claim's rows, stamp claim and
    ''' hospital, renumber SEQ from 1, insert each one. Any exception ends the save with False.
    ''' </summary>
    Protected Function SaveSev6() As Boolean
        Try
            Lc_BusinessEntity.DelSev6(Reg.ECLAIM_NO)
            If Not dtSev6 Is Nothing AndAlso dtSev6.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each dr As EclaimDS.M_SEV6Row In dtSev6.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE
                    dr.SEQ = i
                    i += 1
                    Lc_BusinessEntity.InsSev6(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลบริการโลหิตและส่วนประกอบของโลหิต " & ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Clinical lab rows follow the delete, stamp, renumber and insert pattern. SEQ restarts at 1
    ''' on every save, so row order in dtSev7 decides the stored numbering.
    ''' </summary>
    Protected Function SaveSev7() As Boolean
        Try
            Lc_BusinessEntity.DelSev7(Reg.ECLAIM_NO)
            If Not dtSev7 Is Nothing AndAlso dtSev7.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each dr As EclaimDS.M_SEV7Row In dtSev7.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE
                    dr.SEQ = i
                    i += 1
                    Lc_BusinessEntity.InsSev7(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลรายการตรวจวินิจฉัยทางเทคนิคการแพทย์และพยาธิวิทยา " & ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Radiology rows are rewritten the same way. Only an exception from delete or insert yields
    ''' False.
    ''' </summary>
    Protected Function SaveSev8() As Boolean
        Try
            Lc_BusinessEntity.DelSev8(Reg.ECLAIM_NO)
            If Not dtSev8 Is Nothing AndAlso dtSev8.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each dr As EclaimDS.M_SEV8Row In dtSev8.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE
                    dr.SEQ = i
                    i += 1
                    Lc_BusinessEntity.InsSev8(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลตรวจวินิจฉัยและรักษาทางรังสีวิทยา " & ex.ToString)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Dental rows use the M_INSTRUMENT row type, like ICU and medical supplies, and are renumbered
    ''' from 1 before each insert.
    ''' </summary>
    Protected Function SaveSev13() As Boolean
        Try
            Lc_BusinessEntity.DelSev13(Reg.ECLAIM_NO)
            If Not dtSev13 Is Nothing AndAlso dtSev13.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each dr As EclaimDS.M_INSTRUMENTRow In dtSev13.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE
                    dr.SEQ = i
                    i += 1

                    Lc_BusinessEntity.InsSev13(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลรายการบริการทางทันตกรรม " & ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Acupuncture and other rows are stored in an M_INSTRUMENT-shaped table, deleted and
    ''' re-inserted with SEQ renumbered from 1.
    ''' </summary>
    Protected Function SaveSev15() As Boolean
        Try
            Lc_BusinessEntity.DelSev15(Reg.ECLAIM_NO)
            If Not dtSev15 Is Nothing AndAlso dtSev15.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each dr As EclaimDS.M_INSTRUMENTRow In dtSev15.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE
                    dr.SEQ = i
                    i += 1
                    Lc_BusinessEntity.InsSev15(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลรายการค่าบริการฝังเข็มฯ และอื่นๆ " & ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Nursing-service rows are rewritten with the same delete-then-insert sequence and fresh
    ''' 1-based SEQ values.
    ''' </summary>
    Protected Function SaveSev12() As Boolean
        Try
            Lc_BusinessEntity.DelSev12(Reg.ECLAIM_NO)
            If Not dtSev12 Is Nothing AndAlso dtSev12.Rows.Count > 0 Then
                Dim i As Integer = 1
                For Each dr As EclaimDS.M_SEV12Row In dtSev12.Rows
                    dr.ECLAIM_NO = Reg.ECLAIM_NO
                    dr.HCODE = Reg.HCODE
                    dr.SEQ = i
                    i += 1

                    Lc_BusinessEntity.InsSev12(dr)

                Next
            End If

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลรายการค่าบริการทางการพยาบาล " & ex.ToString)
            Return False
        End Try

        Return True
    End Function

#End Region

End Class
