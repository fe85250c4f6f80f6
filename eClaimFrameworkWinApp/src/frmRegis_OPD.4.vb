' Saves one outpatient claim from the registration form. It copies the form's controls into a new
' RegisterData and checks them. After the user confirms, it picks or reuses a claim number,
' inserts or updates the register row, then rewrites each child table by deleting the claim's rows
' and inserting fresh ones. Last, it runs validation on the stored row and records the result.
' State is shared through EclaimModule.Reg, the ClsVariableShare WinApp_* values, opdseq,
' attachment, dtPPCom and the dtSev* tables. The register row must be written first because every
' child write is keyed on Reg.ECLAIM_NO, and each failing step exits without undoing earlier
' writes.
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess.clsDataAccess
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.Components.clsComponents
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.WinApp.Helper
Imports System.IO

Partial Public Class frmRegis_OPD
    Inherits PatientForm

    ''' <summary>
    ''' Any failed step leaves through Exit Sub or Return. Nothing is written to the database until
    ''' the user answers Yes, but once the register row is inserted or updated, a later failure
    ''' leaves that row and all earlier child tables saved.
    ''' </summary>
    Public Overrides Sub Save()
        Dim isError As Boolean = False
        Dim ls_NewClaimNo As String = ""
        Dim LcModeSave As String = ""
        ' Starts from an empty record each time; only SOURCE and EPAC_ID are carried over from the
        ' record kept in EclaimModule.Reg by the previous save.
        Dim Reg As New RegisterData
        Try
            If Not EclaimModule.Reg Is Nothing Then
                Reg.SOURCE = EclaimModule.Reg.SOURCE
                Reg.EPAC_ID = EclaimModule.Reg.EPAC_ID
            End If
            ' APPEAL_TYPE is set only for source "A"; the same source also skips the attachment
            ' cleanup near the end of Save.
            If Reg.SOURCE = "A" Then Reg.APPEAL_TYPE = cboAppealType.SelectedValue
            Reg.PERSON_TYPE = "1"
            ' When ValidateFormOP returns False the save stops before any prompt or database
            ' write.
            If ValidateFormOP(Reg) = False Then Exit Sub
            Reg.OPDSEQ = opdseq

            Reg.TITLES = cboTitle_Name.Text
            Reg.FNAME = txtFname.Text
            Reg.LNAME = txtLname.Text
            Reg.DOB = clsFunction.DateofStr(dateBirth.Text)
            ' Only an exact match with the compared Thai text gives "1"; any other text, including
            ' an empty box, gives "2".
            If txtSex.Text = "ชาย" Then Reg.SEX = "1" Else Reg.SEX = "2"
            Reg.WEIGHT = txtKgm.Text
            Reg.AGE = txtYear.Text
            Reg.AGE_MM = txtMonth.Text
            Reg.MARRY_STATUS = cboStatus.SelectedValue
            Reg.NATIONS = cboNation.SelectedValue
            Reg.OCCUPA = cboOccupa.Text
            ' Keeps the first three characters of the occupation text. A non-empty text shorter
            ' than three characters makes Substring throw, which the outer Catch reports.
            If Not Reg.OCCUPA = "" Then Reg.OCCUPA = Reg.OCCUPA.Substring(0, 3)

            If Not Me.txtHmainName.Text.Trim = "" Then
                ' HMAIN is the code and the trimmed name joined by one space, and it stays unset
                ' when the name box is blank.
                Reg.HMAIN = Me.txtHmain.Text & " " & Me.txtHmainName.Text.Trim
            End If

            Reg.MAININSCL = cboMainInscl.Right_id

            ' If neither radio button is checked, UUC is left unset.
            If rdUUC1.Checked = True Then
                Reg.UUC = "1"
            ElseIf rdUUC2.Checked = True Then
                Reg.UUC = "2"
            End If
            Reg.PROHMAIN = txtProvinceHmain.Text
            Reg.PROZONE = txtHmainZone.Text

            ' LcDateAdmit feeds only the DEMAND lookup below; later date checks call DateofStr on
            ' dateAdmit again.
            Dim LcDateAdmit As String = DateofStr(dateAdmit.Text)
            '================================แก้ส่งต่อนอกจังหวัดให้สามารถเก็บเมตาเบิกราคาแพงได้======================================

            Dim dStr As String() = cboProjects.Text.Split(" "c)
            ' Split always returns at least one element, so dStr(0) exists even for empty project
            ' text. A non-empty result marks a referral project, which then steers SVCTYPE,
            ' SUMS_HC, SUMS_SERVICEITEM and Save_SpecialDiag.
            Dim dt_chkopreferproject As DataTable = Lc_Business.chkProjectcode_oprefer(dStr(0))

            ' Only row 0 is read. An empty result throws on Rows(0), and the outer Catch handles
            ' it before the confirmation prompt.
            Dim dt_CheckTableDEMAND As DataTable = Lc_Business.CheckTableDEMAND(cboAE.SelectedIndex, LcDateAdmit, Reg.MAININSCL)
            Dim LS_DEMAND_CLAIM As Object = dt_CheckTableDEMAND.Rows(0).Item("DEMAND_CLAIM").ToString
            Dim LS_SVCTYPE As Object = dt_CheckTableDEMAND.Rows(0).Item("SVCTYPE").ToString
            Dim LS_PAGE8 As Object = dt_CheckTableDEMAND.Rows(0).Item("PAGE8").ToString
            Dim LS_OPREFER_MODE As Object = dt_CheckTableDEMAND.Rows(0).Item("OPREFER_MODE").ToString
            ' DEMAND_CLAIM_OPD gets three pipe-separated slots: the demand code, then "H" when the
            ' SUMS_HC total is above zero, then "I" when the SEV02 cost is above zero. For
            ' example, demand "X" with HC 500 and SEV02 0 gives "X|H|".
            Reg.DEMAND_CLAIM_OPD = LS_DEMAND_CLAIM + "|"

            If LS_PAGE8 = "Y" And dt_chkopreferproject.Rows.Count <> 0 Then
                Reg.SVCTYPE = ""
            Else
                Reg.SVCTYPE = LS_SVCTYPE
            End If

            Reg.CONTRACT_TYPE = cboHtype.SelectedValue

            If clsFunction.CastDbl(Me.txtSUMS_HC.Text) > 0 Then
                Reg.DEMAND_CLAIM_OPD = Reg.DEMAND_CLAIM_OPD & "H|"
            Else
                Reg.DEMAND_CLAIM_OPD = Reg.DEMAND_CLAIM_OPD & "|"
            End If
            If clsFunction.CastDbl(Me.txtCost_SEV02.Text) > 0 Then
                Reg.DEMAND_CLAIM_OPD = Reg.DEMAND_CLAIM_OPD & "I"
            Else
                ' Appending "" changes nothing, so without "I" the third slot stays empty.
                Reg.DEMAND_CLAIM_OPD = Reg.DEMAND_CLAIM_OPD + ""
            End If

            Reg.CLAIMCODE = txtClaimCode.Text
            Reg.PROJCODE = cboProjects.Text
            If Not Reg.PROJCODE.Trim = "" Then
                ' Keeps the first six characters of the project text; non-blank text shorter than
                ' that throws.
                Reg.PROJCODE = Reg.PROJCODE.Substring(0, 6)
            End If

            If chkRefer.Checked = True Then
                Reg.REFER_STATUS = "1"
            Else
                Reg.REFER_STATUS = "0"
            End If


            If chkRefer.Checked = True Then
                ' At least one of the receiving and referring unit names is required. With both
                ' blank, the save stops and focus moves to the receiving code.
                If txtHmainNameRece.Text.Trim = "" And txtHmainNameRef.Text.Trim = "" Then
                    MessageBox.Show("กรุณากรอกรหัสหน่วยบริการในการส่งต่อ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtHmainRece.Focus()
                    Exit Sub
                End If
                Reg.HMAIN_REFER_IN = txtHmainRece.Text & " " & txtHmainNameRece.Text.Trim

                ' REFER_IN_CAUSE is four positional slots separated by pipes, with each checked
                ' box writing its number in its own slot. Boxes 1 and 3 checked give "1|", then
                ' "1||", then "1||3|", and the unchecked fourth box adds nothing.
                If chkRef_1.Checked = True Then
                    Reg.REFER_IN_CAUSE = "1|"
                Else
                    Reg.REFER_IN_CAUSE = "|"
                End If
                If chkRef_2.Checked = True Then
                    Reg.REFER_IN_CAUSE = Reg.REFER_IN_CAUSE & "2|"
                Else
                    Reg.REFER_IN_CAUSE = Reg.REFER_IN_CAUSE & "|"
                End If
                If chkRef_3.Checked = True Then
                    Reg.REFER_IN_CAUSE = Reg.REFER_IN_CAUSE & "3|"
                Else
                    Reg.REFER_IN_CAUSE = Reg.REFER_IN_CAUSE & "|"
                End If
                If chkRef_4.Checked = True Then
                    Reg.REFER_IN_CAUSE = Reg.REFER_IN_CAUSE & "4"
                Else
                    Reg.REFER_IN_CAUSE = Reg.REFER_IN_CAUSE + ""
                End If


                Reg.HMAIN_REFER_OUT = txtHmainRef.Text & " " & txtHmainNameRef.Text.Trim
                ' REFER_OUT_CAUSE follows the same four-slot layout; chkRef_5 to chkRef_8 write 1
                ' to 4.
                If chkRef_5.Checked = True Then
                    Reg.REFER_OUT_CAUSE = "1|"
                Else
                    Reg.REFER_OUT_CAUSE = "|"
                End If
                If chkRef_6.Checked = True Then
                    Reg.REFER_OUT_CAUSE = Reg.REFER_OUT_CAUSE & "2|"
                Else
                    Reg.REFER_OUT_CAUSE = Reg.REFER_OUT_CAUSE & "|"
                End If
                If chkRef_7.Checked = True Then
                    Reg.REFER_OUT_CAUSE = Reg.REFER_OUT_CAUSE & "3|"
                Else
                    Reg.REFER_OUT_CAUSE = Reg.REFER_OUT_CAUSE & "|"
                End If
                If chkRef_8.Checked = True Then
                    Reg.REFER_OUT_CAUSE = Reg.REFER_OUT_CAUSE & "4"
                Else
                    Reg.REFER_OUT_CAUSE = Reg.REFER_OUT_CAUSE + ""
                End If
                Reg.REFERCODE = txtReferCode.Text

            End If

            Reg.STATUS = "0"
            Reg.DATETIMEADJ = clsFunction.DateofStr(Lc_DateSave)

            ' PDX is stored only when the name lookup has filled the name box. A code without a
            ' name stops the save on the diagnosis tab. With both boxes empty, PDX stays unset and
            ' the save continues.
            If Not Me.txtNameICD10_1.Text = "" Then
                Reg.PDX = Me.txtICD10_1.Text
                Reg.PDX_NAME = Me.txtNameICD10_1.Text
                Reg.PDX_DRDX = Me.txtDoctorCode_ICD10_1.Text
            ElseIf Not Me.txtICD10_1.Text = "" Then
                MsgBox("ข้อมูลรหัสโรคหลัก ไม่ถูกต้อง")
                Me.TabPage2.Focus()
                Me.txtICD10_1.Focus()
                Exit Sub
            End If

            ' PAGE8 "Y" or a referral project selects the "orf" cost boxes. Both branches join the
            ' two values with a pipe.
            If LS_PAGE8 = "Y" Or dt_chkopreferproject.Rows.Count <> 0 Then
                Reg.SUMS_HC = Me.txtCost_HCorf.Text & "|" & Me.txtCost_HCUorf.Text
            Else
                Reg.SUMS_HC = Me.txtCost_HC.Text & "|" & Me.txtCost_HCU.Text 'ส่งเสริมกับสูง
            End If
            Reg.SUMS_PPCOM = Me.txtTotal_PPCom.Text

            If LS_PAGE8 = "Y" Or dt_chkopreferproject.Rows.Count <> 0 Then
                Reg.SUMS_SERVICEITEM = Me.txtCost_SUMSALLorf.Text
            Else
                Reg.SUMS_SERVICEITEM = Me.txtCost_SUMSALL.Text
            End If
            Reg.DOCNO = txtDocno.Text.Trim

            Reg.DEPARTMENT_CODE = GovBox1.Govcode
            Reg.DEPARTMENT_NAME = GovBox1.Govname
            Reg.OWNRIGHTPID = txtPid2.Text
            Reg.OWNNAME = txtOwnName.Text

            If cboInscl.SelectedValue IsNot Nothing Then
                Reg.INSCL = cboInscl.SelectedValue
            End If

            If cboRelateInscl.SelectedValue IsNot Nothing Then
                Reg.RELATE_INSCL = cboRelateInscl.SelectedValue
            End If
            ' NOTEDATE comes from today's short date string, not from the admit date.
            Reg.NOTEDATE = clsFunction.DateofStr(Today.ToShortDateString)

            If MessageBox.Show("คุณต้องการบันทึกข้อมูล ใช่หรือไม่", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' checkLength returns the names of fields that are too long. Any entry stops the
                ' save before a claim number is requested.
                Dim errList As String() = Reg.checkLength
                If errList.Length > 0 Then
                    MessageBox.Show("ข้อมูลบางตัวมีความยาวมากเกินไป โปรดแก้ไข {" & String.Join(", ", errList) & "}")
                    Exit Sub
                End If
                LcModeSave = ClsVariableShare.WinApp_ModeSave
                Reg.PARENT_ECLAIM_NO = ClsVariableShare.WinApp_ParentClaimNo
                ' A new number is requested when the form has no claim yet or a parent claim
                ' number is set. AutoClaimNo returning text that starts with "edit" means a visit
                ' with the same HN, PID, date and time is already recorded.
                If ClsVariableShare.WinApp_ClaimNo = "" Or Reg.PARENT_ECLAIM_NO <> "" Then
                    ls_NewClaimNo = Lc_Business.AutoClaimNo(Reg.HCODE, Reg.HN, Reg.DATEADM, Reg.TIMEADM, Reg.PERSON_TYPE, Reg.PID, Reg.PARENT_ECLAIM_NO, Reg.SVCTYPE)
                    If Mid(ls_NewClaimNo, 1, 4) = "edit" Then
                        MessageBox.Show("ข้อมูล HN:" & Reg.HN & " เลขบัตรประชาชน:" & Reg.PID & " มีข้อมูลการเข้ารับบริการของวันที่ " & Me.dateAdmit.Text & " เวลา " & Me.txtTimeAdmit.Text & " บันทึกไว้แล้ว ไม่สามารถบันทึกได้", "ตรวจสอบข้อมูล", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        Reg.ECLAIM_NO = ls_NewClaimNo
                    End If
                Else
                    Reg.ECLAIM_NO = ClsVariableShare.WinApp_ClaimNo
                End If
                ' The mode comes from whether the register row exists. No row gives "add" unless
                ' the shared mode was "edit_return"; an existing row gives "edit", even when the
                ' shared mode was "edit_return".
                If Lc_Business.ExTable("M_REGISTERDATA", Reg.ECLAIM_NO).Tables(0).Rows.Count = 0 Then
                    If Not LcModeSave = "edit_return" Then
                        LcModeSave = "add"
                    End If
                Else
                    LcModeSave = "edit"
                End If
                ' ATTACHFILES counts the attachments not marked deleted, and it stays unset when
                ' the list is Nothing.
                If Not attachment Is Nothing Then
                    Dim Fcount As Integer = 0
                    For Each att As EclaimAttachment In attachment
                        If att.delete = False Then Fcount = Fcount + 1
                    Next
                    Reg.ATTACHFILES = Fcount
                End If

                If LcModeSave = "add" OrElse LcModeSave = "edit_return" Then
                    If Not Reg.Insert() Then
                        MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ข้อมูลผู้ป่วยนอก ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ClsVariableShare.WinApp_ClaimNo = Reg.ECLAIM_NO
                ElseIf LcModeSave = "edit" Then
                    If Not Reg.Update Then
                        MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ข้อมูลผู้ป่วยนอก ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
                ' The saved record is shared, and the next Save copies SOURCE and EPAC_ID from it.
                ' Clearing opdseq gives the next save an empty OPDSEQ.
                EclaimModule.Reg = Reg
                opdseq = ""
                ' Files whose name differs from newName are copied into attachPath, with each run
                ' of zeros in newName replaced by the claim number. Files whose name equals
                ' newName and are marked deleted are removed from disk. The list is then cleared.
                If Not attachment Is Nothing Then
                    For Each att As EclaimAttachment In attachment
                        If att.file.Name <> att.newName And att.delete = False Then
                            att.file.CopyTo(attachPath & att.newName.Replace("00000000000", Reg.ECLAIM_NO))
                        End If
                        If att.file.Name = att.newName And att.delete = True Then
                            att.file.Delete()
                        End If
                    Next
                    attachment = Nothing
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table Diag
                If Not SaveDiag() Then
                    Exit Sub
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table Procedure
                If Not SaveProcedure() Then
                    Exit Sub
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table HC
                Lc_BusinessEntity.DelTables_M_HC(Reg.ECLAIM_NO)
                ' There are eight fixed slots. The cost boxes do not follow the code numbers: HC04
                ' reads txtCost_HC03, HC05 reads txtCost_HC06 and HC06 reads txtCost_HC05, so
                ' editing these lines changes which cost is stored under which code.
                For LI As Integer = 1 To 8
                    Dim Lc_HC_NAME As String = ""
                    Dim Lc_F_HC As String = ""
                    Dim Lc_Cost_HC As String = ""
                    Select Case LI
                        Case 1
                            Lc_HC_NAME = "HC01"
                            ' HC01 detail is two pairs of boxes as "a#b|c#d".
                            Lc_F_HC = txtHC01_1.Text & "#" & txtHC01_2.Text & "|" & txtHC01_3.Text & "#" & txtHC01_4.Text
                            Lc_Cost_HC = txtCost_HC01.Text
                        Case 2
                            Lc_HC_NAME = "HC02"
                            Lc_F_HC = "-"
                            Lc_Cost_HC = txtCost_HC02.Text
                        Case 3
                            For i As Integer = 0 To dgvCAlist.Rows.Count - 1
                                If dgvCAlist.Rows(i).Cells(4).Value = "NonPr" Then
                                    Lc_HC_NAME = "HC14"
                                Else
                                    Lc_HC_NAME = "HC03"
                                End If
                            Next
                            If Not Reg.MAININSCL = "SSS" Then
                                Lc_HC_NAME = "HC03"
                            End If
                            Lc_F_HC = "-"
                            ' The cost is the Double sum of the CA and radio totals, stored as
                            ' text.
                            Lc_Cost_HC = clsFunction.CastDbl(txtSumCa.Text) + clsFunction.CastDbl(txtSumRadio.Text)
                        Case 4
                            Lc_HC_NAME = "HC04"
                            Lc_F_HC = "-"
                            Lc_Cost_HC = txtCost_HC03.Text
                        Case 5
                            Lc_HC_NAME = "HC05"
                            ' Only the exact text compared gives "1"; any other choice, including
                            ' none, gives "2".
                            If cboCMV.Text = "1 สัปดาห์" Then
                                Lc_F_HC = "1"
                            Else
                                Lc_F_HC = "2"
                            End If
                            Lc_Cost_HC = txtCost_HC06.Text
                        Case 6
                            Lc_HC_NAME = "HC06"
                            Lc_F_HC = "-"
                            Lc_Cost_HC = txtCost_HC05.Text
                        Case 7
                            Lc_HC_NAME = "HC07"
                            Lc_F_HC = txtHC07_1.Text & "#" & txtHC07_2.Text
                            Lc_Cost_HC = txtCost_HC07.Text
                        Case 8
                            Lc_HC_NAME = "HC08"
                            Lc_F_HC = txtHC08_1.Text & "#" & txtHC08_2.Text
                            Lc_Cost_HC = txtCost_HC08.Text
                    End Select
                    ' All HC rows were deleted above, so a slot whose cost is now zero simply
                    ' loses its row.
                    If CastDbl(Lc_Cost_HC) = 0 Then Continue For

                    ' False aborts the save. The register, diagnosis, procedure and any earlier HC
                    ' rows stay written.
                    isError = Lc_BusinessEntity.InstTables_M_HC(Reg.ECLAIM_NO, Reg.HCODE, Lc_HC_NAME, Lc_F_HC, Lc_Cost_HC)
                    If Not isError Then
                        MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ค่าใช้จ่ายสูง", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If

                Next


                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table HC_CABREAST

                Lc_BusinessEntity.DelTables_M_HC_CABREAST(Reg.ECLAIM_NO)

                ' CABREAST rows are rebuilt from dtHC_CA. The insert results are not checked, so a
                ' failed row does not stop the save.
                If Not dtHC_CA Is Nothing Then
                    For Each rs As EclaimDS.M_HC_CABREASTRow In dtHC_CA
                        Lc_BusinessEntity.InstTables_M_HC_CABREAST(Reg.ECLAIM_NO, Reg.HCODE, rs.CA_BREAST_NAME, rs.UNIT_CABREAST, rs.RATE_CABREAST, rs.COST, rs.CAPCODE, rs.CAGCODE, rs.CAPNAME, rs.CAGNAME, rs.CAFNAME, rs.UNITNAME, rs.PAYRATE, rs.Dose, rs.CA_TYPE, rs.STRENGTH, rs.STRENGTH_UNIT, rs.TOTDOSE, rs.TOTDOSE_UNIT)
                    Next
                End If

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table HC_OPHEART

                Lc_BusinessEntity.DelTables_M_HC_OPHEART(Reg.ECLAIM_NO)

                ' Sub-item 0 is the group and sub-item 1 the detail. The first failed insert stops
                ' the save.
                For item As Integer = 0 To lsvOPHeart.Items.Count - 1
                    Dim itemValue As ListViewItem = lsvOPHeart.Items(item)
                    Dim _Lc_Group As String = itemValue.SubItems(0).Text
                    Dim _Lc_Deil As String = itemValue.SubItems(1).Text

                    isError = Lc_BusinessEntity.InstTables_M_HC_OPHEART(Reg.ECLAIM_NO, Reg.HCODE, _Lc_Group, _Lc_Deil)

                    If Not isError Then
                        MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล การตรวจวินิจฉัยราคาแพง และ หัตถการโรคหัวใจ ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Next


                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table M_HC_LL
                Lc_BusinessEntity.DelTables_M_HC_LL(Reg.ECLAIM_NO)

                ' Index 0 counts as no selection. When a type is selected, one row is written with
                ' the fixed count "1".
                If Me.cboLeukemiaType.SelectedIndex > 0 Then
                    Lc_BusinessEntity.InstTables_M_HC_LL(Reg.ECLAIM_NO, Reg.HCODE, Me.cboLeukemiaType.SelectedValue, Me.cboLeukemiaProtocol.SelectedValue, "1", Me.txtLLPrice.Text)
                End If


                ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' ''''ตรวจสอบ  CCS ของ Table Ppcom
                Try
                    ' A DBNull in CHILD_DOB or ITEMNAME throws when converted to String. This Try
                    ' logs it, shows the message and stops before PPCom is rewritten.
                    For ippcom As Integer = 0 To dtPPCom.Rows.Count - 1
                        ' This check runs after the register row, diagnoses, procedures and
                        ' high-cost rows are already written, so a rejection here leaves those
                        ' saved. Mid takes the name after the "code " prefix of ITEMNAME and
                        ' gives a shorter text, not an error, for a short name.
                        Dim Child_DOB As String = dtPPCom.Rows(ippcom)("CHILD_DOB")

                        Dim Item_ppcom As String = dtPPCom.Rows(ippcom)("ITEMNAME")
                        If Mid(Item_ppcom, 7, 8) = "ฝากครรภ์" Or Mid(Item_ppcom, 7, 11) = "End Of Life" Then
                            ' For these item names, a CHILD_DOB whose text is exactly "0:00:00" is
                            ' rejected.
                            If Child_DOB = "0:00:00" Then
                                MessageBox.Show("ข้อมูลวันที่ หน้า F6ไม่ถูกต้อง ส่งเสริมป้องกันโรค ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End If
                        End If
                    Next
                    ' More than one row whose GR_ITEMNAME starts with "6 CCS" stops the save; one
                    ' or none passes.
                    Dim q = From row In dtPPCom Where row.GR_ITEMNAME.StartsWith("6 CCS") Select row
                    Dim cont = q.Count
                    If cont > 1 Then
                        MessageBox.Show("คุณเลือกกลุ่มรายการ CCS ซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Log(ex)
                    MessageBox.Show(ex.Message, "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table Ppcom

                Lc_BusinessEntity.DelTables_M_PPCOM(Reg.ECLAIM_NO)

                Try
                    ' Each row of dtPPCom is changed in place with the claim number and HCODE
                    ' before it is inserted.
                    For Each rs As EclaimDS.M_PPCOMRow In dtPPCom
                        rs.ECLAIM_NO = Reg.ECLAIM_NO
                        rs.HCODE = Reg.HCODE
                        Lc_BusinessEntity.InsPPCom(rs)
                    Next
                Catch ex As Exception
                    Log(ex)
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ส่งเสริมป้องกันโรค ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                If Not cboMainInscl.Right_main = "C" Or Not DateofStr(dateAdmit.Text) >= "25591001" Then
                    dtSev13 = Nothing
                End If

                ' And binds tighter than Or, so this reads: SSS, or admit before the first cutoff,
                ' or (UCS and admit before the second cutoff). For example, UCS with "25620101"
                ' makes only the last part true, so dtSev15 is cleared.
                If cboMainInscl.Right_id = "SSS" Or Not DateofStr(dateAdmit.Text) >= "25591001" Or cboMainInscl.Right_id = "UCS" And Not DateofStr(dateAdmit.Text) >= "25631001" Then
                    dtSev15 = Nothing
                End If

                ' dtSev6 needs Right_main "C" and an admit date not before its own cutoff.
                If Not cboMainInscl.Right_main = "C" Or Not DateofStr(dateAdmit.Text) >= "25611001" Then
                    dtSev6 = Nothing
                End If

                ' dtSev8 is kept only for Right_main "C" with a date not before its cutoff.
                If cboMainInscl.Right_main <> "C" Or DateofStr(dateAdmit.Text) < "25631001" Then
                    dtSev8 = Nothing
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                If Not SaveIcu() Then Return

                If SaveInstrument() = False Then Exit Sub

                If Not SaveMedicalSupplies() Then
                    Exit Sub
                End If

                'Save Table M_SEV6
                If Not SaveSev6() Then
                    Exit Sub
                End If

                'Save Table M_SEV7
                If Not SaveSev7() Then
                    Exit Sub
                End If

                'Save Table M_SEV8
                If Not SaveSev8() Then
                    Exit Sub
                End If

                'Save Table M_SEV12
                If Not SaveSev12() Then
                    Exit Sub
                End If

                'Save Table M_SEV13
                If Not SaveSev13() Then
                    Exit Sub
                End If

                'Save Table M_SEV15
                If Not SaveSev15() Then
                    Exit Sub

                End If

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table M_SEVERITEM
                If Not SaveSeriveOther() Then
                    Exit Sub
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                'Save Table M_DRUG
                If Save_mdrug(Reg) = False Then
                    Exit Sub
                End If

                If LS_PAGE8 = "Y" Or dt_chkopreferproject.Rows.Count <> 0 Then
                    If Save_SpecialDiag(Reg) = False Then
                        Exit Sub
                    End If
                End If
                If Save_serviceitem(Reg) = False Then
                    Exit Sub
                End If
                '==================== Update Status Claim No =============================
                If ClsVariableShare.WinApp_ModeSave = "edit_return" Then
                    ' When resubmitting, the parent claim gets status "5", and the shared mode and
                    ' parent number are cleared so later saves are treated normally.
                    Lc_BusinessEntity.Update_Status(ClsVariableShare.WinApp_ParentClaimNo, "5", "")


                    ClsVariableShare.WinApp_ModeSave = ""
                    ClsVariableShare.WinApp_ParentClaimNo = ""
                End If
                ' A non-blank 12FID triggers its status update on every save, because this code
                ' does not clear it.
                If Not ClsVariableShare.WinApp_12FID = "" Then
                    Lc_BusinessEntity.Update_M_12_STATUS(ClsVariableShare.WinApp_12FID)
                End If
                Dim sb As New System.Text.StringBuilder
                ' The stored row is read back, so validation sees what was actually written. Each
                ' returned code is looked up by CODE_ID to show its name1, and the code itself is
                ' used when no match exists.
                Dim dt_regis As DataTable = Lc_Business.ExTable("M_REGISTERDATA", Reg.ECLAIM_NO).Tables(0)

                Dim dc As DataSet = Lc_Business.FnTableValidateData("")
                Dim validateResult As String()
                validateResult = Lc_Business.newValidate(dt_regis.Rows(0))
                For Each item As String In validateResult
                    Dim text As String = item
                    Dim rs() As DataRow = dc.Tables(0).Select("CODE_ID = '" & item & "'")
                    If rs.Length > 0 Then
                        text = rs(0)("name1")
                    End If
                    sb.AppendLine(text)
                Next

                ' Failed codes are stored comma-joined together with the record hash. Answering
                ' Yes keeps the form in edit mode and exits before the success message and
                ' LockCtrl; for DB type "4" it also records the user's access to the claim.
                ' Answering No falls through to the success path.
                If validateResult.Length > 0 Then
                    Reg.STATUS = "2"
                    isError = Lc_BusinessEntity.Update_ValidateResult(Reg.ECLAIM_NO, String.Join(",", validateResult), Reg.getEclaimHashCode(Nothing))
                    LoadValidateResult(Reg.ECLAIM_NO, "")
                    If MessageBox.Show("ข้อมูลไม่ผ่านการตรวจสอบขั้นต้น ต้องการแก้ไขข้อมูลหรือไม่" & vbCrLf & sb.ToString, "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ClsVariableShare.WinApp_ModeSave = "edit"
                        If ClsVariableShare.WinApp_DBType = "4" Then
                            Lc_BusinessEntity.Inst_L_ACCESSING_DATA(ClsVariableShare.WinApp_UserName, Reg.ECLAIM_NO)
                        End If
                        Exit Sub
                    End If
                Else
                    ' On a clean result an empty list is stored and the validation button is
                    ' hidden.
                    Reg.STATUS = "0"
                    isError = Lc_BusinessEntity.Update_ValidateResult(Reg.ECLAIM_NO, "", Reg.getEclaimHashCode(Nothing))
                    cmdDisplayValidationResult.Hide()
                End If

            Else
                Exit Sub
            End If

            ' Both validation branches assign isError, so the message here reflects the
            ' Update_ValidateResult call.
            If isError Then
                MessageBox.Show(String.Format("บันทึกข้อมูลผู้ป่วย {0} {1} สิทธิ {2} เสร็จเรียบร้อยแล้ว", txtFname.Text, txtLname.Text, cboMainInscl.SelectedItem), "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Lc_isSave marks the form as saved. For DB type "4" the user's access record is
                ' removed.
                Lc_isSave = True
                ClsVariableShare.WinApp_ParentClaimNo = ""
                If ClsVariableShare.WinApp_DBType = "4" Then
                    Lc_BusinessEntity.Del_L_ACCESSING_DATA(ClsVariableShare.WinApp_UserName)
                End If
            Else
                MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The buttons are reset and the form is locked even after the error message.
            cmdAdd.Enabled = True
            cmdEdit.Enabled = True
            cmdSave.Enabled = False
            cmdCancel.Enabled = True
            ' When btnAttachOprefer is disabled and the source is not "A", the attachments stored
            ' under the first five HCODE characters and this claim are deleted.
            If Not btnAttachOprefer.Enabled And Reg.SOURCE <> "A" Then
                DeleteAllAttach(Reg.HCODE.Substring(0, 5), Reg.ECLAIM_NO)
            End If
            LockCtrl()
            DisplayDataSummary()

        Catch ex As Exception
            ' Exceptions from anywhere in Save end up here, and the full exception text is shown.
            ' Rows written before the exception stay saved.
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
