' Implements the inpatient form's save action, which turns the on-screen registration, referral,
' accident, cost and diagnosis fields into a RegisterData object and writes it and its child
' records. Control runs through field checks, building the object, a user confirmation, choosing a
' claim number and add/edit mode, and writing the main row. It then rebuilds the child tables and
' re-validates the stored row. State is shared with other code through EclaimModule (current
' record, attachments, leave rows, per-category tables) and ClsVariableShare (claim number, parent
' claim, save mode, database type). Any step that reports failure ends the save early, leaving
' earlier writes in place.
Imports System.Text
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity

Partial Public Class frmRegis_IPD
    Inherits PatientForm

    ''' <summary>
    ''' Each early Exit Sub leaves the form unlocked, so the user can correct the field and save
    ''' again. Errors not handled by an inner step reach the outer Catch and are shown with the full
    ''' exception text.
    ''' </summary>
    Public Overrides Sub Save()
        ' Despite its name, this holds the Boolean result of the most recent write, and its final
        ' value decides between the success and failure messages at the end.
        Dim isDup As Boolean = False
        Dim strClaimNo As String = ""
        Dim Mode As String = ""
        ' Starts from a fresh object, so any field not assigned below keeps the type's default
        ' rather than a value from the previously loaded record.
        Dim objReg As New RegisterData

        Try

            ' Required-field checks run in screen order, so the first empty control stops the
            ' save.
            If Not ChkEmptyControl(txtAN) Then
                Exit Sub
            End If

            ' For this one project entry, matched by its full display text, the first and last
            ' name may be left empty.
            If cboProjects.SelectedItem <> "Z39000 เด็กแรกเกิดเสียชิวิตก่อนขึ้นทะเบียน" Then

                If Not ChkEmptyControl(txtFname) Then
                    Exit Sub
                End If
                If Not ChkEmptyControl(txtLname) Then
                    Exit Sub
                End If
            End If

            If Not ChkEmptyControl(cboDISCHS) Then
                Exit Sub
            End If
            If Not ChkEmptyControl(cboDISCHT) Then
                Exit Sub
            End If

            ' SOURCE and EPAC_ID come from the record already held in EclaimModule.Reg. With no
            ' record loaded they keep their defaults, and the appeal type below is then not set.
            If EclaimModule.Reg IsNot Nothing Then
                objReg.SOURCE = EclaimModule.Reg.SOURCE
                objReg.EPAC_ID = EclaimModule.Reg.EPAC_ID
            End If

            If objReg.SOURCE = "A" Then
                objReg.APPEAL_TYPE = cboAppealType.SelectedValue
            End If

            objReg.HN = txtHN.Text
            objReg.AN = txtAN.Text
            ' DateofStr converts the displayed date to the string form stored in the record. Times
            ' pass through ChkDate and then lose their colons, so a result of 08:30 is stored as
            ' 0830.
            objReg.DATEADM = DateofStr(dateAdmit.Text)
            objReg.TIMEADM = Replace(ChkDate(txtTimeAdmit.Text), ":", "").Trim()
            objReg.DATEDSC = DateofStr(dateDsc.Text)
            objReg.TIMEDSC = Replace(ChkDate(txtTimeDsc.Text), ":", "").Trim()
            objReg.PERSON_TYPE = "2"

            ' ValidateFormIP runs at this point, when the object holds only identifiers,
            ' admit/discharge date and time, person type and the source fields. Validation rules
            ' that need later fields cannot rely on them here.
            If ValidateFormIP(objReg) = False Then
                Exit Sub
            End If
            objReg.TITLES = cboTitle_Name.Text
            objReg.FNAME = txtFname.Text
            objReg.LNAME = txtLname.Text
            objReg.DOB = DateofStr(dateBirth.Text)
            ' Any sex text other than the male value, including an empty box, is stored as "2".
            If txtSex.Text = "ชาย" Then
                objReg.SEX = "1"
            Else
                objReg.SEX = "2"
            End If

            ' CalculaBirth runs before txtYear and txtMonth are read below, so the age stored is
            ' computed from the birth date and the admission date, not typed by hand.
            If dateBirth.IsNullDate = False Then
                CalculaBirth(dateBirth.Value, dateAdmit.Value)
            End If

            objReg.WEIGHT = txtKgm.Text
            objReg.AGE = txtYear.Text
            objReg.AGE_MM = txtMonth.Text

            objReg.MARRY_STATUS = cboStatus.SelectedValue
            objReg.NATIONS = cboNation.SelectedValue
            objReg.OCCUPA = cboOccupa.Text
            ' Only the first three characters of the occupation text are kept, e.g. a longer entry
            ' starting "102" is stored as "102".
            If objReg.OCCUPA.Length > 3 Then
                objReg.OCCUPA = objReg.OCCUPA.Substring(0, 3)
            End If

            ' HMAIN is set only when a hospital name is shown, as code, a space, then the trimmed
            ' name, e.g. "10670 NameText".
            If txtHmainName.Text.Trim <> "" Then
                objReg.HMAIN = txtHmain.Text + " " + txtHmainName.Text.Trim
            End If

            objReg.MAININSCL = cboMainInscl.Right_id
            objReg.PROHMAIN = txtProvinceHmain.Text
            objReg.PROZONE = txtHmainZone.Text
            objReg.CONTRACT_TYPE = cboHtype.SelectedValue


            ' Accident takes priority over emergency. An accident yields "A|" with no sub-option,
            ' while an emergency with the second option selected yields "E|2". With no emergency
            ' option selected the value stays "E|".
            If ChkAccident.Checked = True Then
                objReg.DEMAND_CLAIM_IPD = "A|"
            ElseIf ChkEmergency.Checked = True Then
                objReg.DEMAND_CLAIM_IPD = "E|"
                If rdDEMAND_CLAIM_IPD_1.Checked = True Then
                    objReg.DEMAND_CLAIM_IPD = objReg.DEMAND_CLAIM_IPD + "1"
                ElseIf rdDEMAND_CLAIM_IPD_2.Checked = True Then
                    objReg.DEMAND_CLAIM_IPD = objReg.DEMAND_CLAIM_IPD + "2"
                ElseIf rdDEMAND_CLAIM_IPD_3.Checked = True Then
                    objReg.DEMAND_CLAIM_IPD = objReg.DEMAND_CLAIM_IPD + "3"
                End If
            End If

            ' The two accident-type checkboxes are tested in order, so one box gives "V" or "O"
            ' and both boxes end as "B".
            If ChkAccident.Checked = True Then
                If chkAEtype_V.Checked = True Then
                    objReg.AETYPE = "V"
                End If

                If chkAEtype_O.Checked = True Then
                    objReg.AETYPE = "O"
                End If

                If chkAEtype_V.Checked = True And chkAEtype_O.Checked = True Then
                    objReg.AETYPE = "B"
                End If

                If DateAEdate.IsNullDate = False Then
                    objReg.AEDATE = DateofStr(DateAEdate.Text)
                End If

                objReg.AETIME = Replace(ChkDate(txtAEtime.Text), ":", "")
            End If

            ' Notice status, date and time are only collected while the status combo is enabled;
            ' otherwise they keep their defaults.
            If cboAeStatus.Enabled = True Then
                objReg.AESTATUS = cboAeStatus.SelectedValue

                If dateAeNoticeDate.IsNullDate = False Then
                    objReg.ALERT_DATE = DateofStr(dateAeNoticeDate.Text)
                End If

                objReg.ALERT_TIME = Replace(ChkDate(txtAeNoticeTime.Text), ":", "")
            End If

            objReg.CLAIMCODE = txtClaimCode.Text
            objReg.PROJCODE = cboProjects.Text
            ' A non-blank project entry is cut to its first six characters, the project code in
            ' front of its description.
            If objReg.PROJCODE.Trim <> "" Then
                objReg.PROJCODE = objReg.PROJCODE.Substring(0, 6)
            End If
            objReg.DOCNO = txtDocno.Text.Trim()
            objReg.DEPARTMENT_CODE = GovBox1.Govcode
            objReg.DEPARTMENT_NAME = GovBox1.Govname
            objReg.OWNRIGHTPID = txtPid2.Text
            objReg.OWNNAME = txtOwnName.Text

            If cboInscl.SelectedValue IsNot Nothing Then
                objReg.INSCL = cboInscl.SelectedValue
            End If

            If cboRelateInscl.SelectedValue IsNot Nothing Then
                objReg.RELATE_INSCL = cboRelateInscl.SelectedValue
            End If

            ' REFER_STATUS is "1" when either referral hospital box has non-blank text and "0"
            ' otherwise.
            If txtHmainRece.Text.Trim() <> "" Or txtHmainRef.Text.Trim() <> "" Then
                objReg.REFER_STATUS = "1"
            Else
                objReg.REFER_STATUS = "0"
            End If
            If txtHmainRece.Text <> "" Or txtHmainRef.Text <> "" Then
                'แก้ไขข้อมูลการส่งต่อ
                objReg.HMAIN_REFER_IN = txtHmainRece.Text + " " + txtHmainNameRece.Text.Trim
                ' Each cause list keeps fixed pipe-separated positions for causes 1 to 4. For
                ' example, causes 1 and 3 checked give "1||3|", and no causes checked give "|||".
                If chkRef_1.Checked = True Then
                    objReg.REFER_IN_CAUSE = "1" + "|"
                Else
                    objReg.REFER_IN_CAUSE = "|"
                End If

                If chkRef_2.Checked = True Then
                    objReg.REFER_IN_CAUSE = objReg.REFER_IN_CAUSE + "2" + "|"
                Else
                    objReg.REFER_IN_CAUSE = objReg.REFER_IN_CAUSE + "|"
                End If

                If chkRef_3.Checked = True Then
                    objReg.REFER_IN_CAUSE = objReg.REFER_IN_CAUSE + "3" + "|"
                Else
                    objReg.REFER_IN_CAUSE = objReg.REFER_IN_CAUSE + "|"
                End If

                If chkRef_4.Checked = True Then
                    objReg.REFER_IN_CAUSE = objReg.REFER_IN_CAUSE + "4"
                End If

                ' The refer-out hospital and causes follow the same layout as refer-in and are
                ' filled whenever either referral box has text, even if only one side is used.
                objReg.HMAIN_REFER_OUT = txtHmainRef.Text + " " + txtHmainNameRef.Text.Trim
                If chkRef_5.Checked = True Then
                    objReg.REFER_OUT_CAUSE = "1" + "|"
                Else
                    objReg.REFER_OUT_CAUSE = "|"
                End If

                If chkRef_6.Checked = True Then
                    objReg.REFER_OUT_CAUSE = objReg.REFER_OUT_CAUSE + "2" + "|"
                Else
                    objReg.REFER_OUT_CAUSE = objReg.REFER_OUT_CAUSE + "|"
                End If

                If chkRef_7.Checked = True Then
                    objReg.REFER_OUT_CAUSE = objReg.REFER_OUT_CAUSE + "3" + "|"
                Else
                    objReg.REFER_OUT_CAUSE = objReg.REFER_OUT_CAUSE + "|"
                End If

                If chkRef_8.Checked = True Then
                    objReg.REFER_OUT_CAUSE = objReg.REFER_OUT_CAUSE + "4"
                End If

                objReg.REFERCODE = txtReferCode.Text
            End If
            objReg.DISCHS = cboDISCHS.Text

            ' Only the first character of the discharge-status text is stored, i.e. the leading
            ' code of the combo entry.
            If objReg.DISCHS <> "" Then
                objReg.DISCHS = objReg.DISCHS.Chars(0)

            End If
            ' The empty check is repeated on the combo's text just before its first character is
            ' taken.
            If cboDISCHT.Text = "" Then
                MessageBox.Show("กรุณาเลือกประเภทการจำหน่าย", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboDISCHT.Focus()
                Exit Sub
            End If
            objReg.DISCHT = cboDISCHT.Text.Trim

            If objReg.DISCHT <> "" Then
                objReg.DISCHT = objReg.DISCHT.Chars(0)
            End If


            cmdSave.Enabled = True

            ' An empty length-of-stay box is stored as "0".
            If txtLeaveDay.Text <> "" Then
                objReg.LOS = txtLeaveDay.Text
            Else
                objReg.LOS = "0"
            End If


            objReg.SVCTYPE = cboSVCTYPE.Text
            ' Service type keeps only its first character, the code in front of the description.
            If objReg.SVCTYPE.Length > 1 Then
                objReg.SVCTYPE = objReg.SVCTYPE.Substring(0, 1)
            End If

            ' UUC is left at its default when neither radio button is selected.
            If rdUUC1.Checked = True Then
                objReg.UUC = "1"
            ElseIf rdUUC2.Checked = True Then
                objReg.UUC = "2"
            End If

            ' Starts as ready to export. The validation pass after saving may change it to "2".
            objReg.STATUS = "0" 'สถานะพร้อมส่งออก
            objReg.DATETIMEADJ = DateofStr(Lc_DateSave)
            'ICD10_1 คือการวินิจฉัยโรคหลัก

            If txtNameICD10_1.Text <> "" Then
                ' The principal diagnosis is taken only when its name was resolved. A code without
                ' a name is rejected and focus moves to the code box.
                objReg.PDX = txtICD10_1.Text
                objReg.PDX_NAME = txtNameICD10_1.Text
                objReg.PDX_DRDX = txtDoctorCode_ICD10_1.Text
            ElseIf txtICD10_1.Text <> "" Then
                MsgBox("ข้อมูลรหัสโรคหลัก ไม่ถูกต้อง")
                TabPage2.Focus()
                txtICD10_1.Focus()
                Exit Sub
            End If

            ' Default placeholders. SUMS_HC is overwritten below with the two high-cost boxes.
            objReg.SUMS_HC = "0.00"
            objReg.SUMS_PPCOM = "0.00"

            ' Two sets of category amounts are read as text: these values go to service-item row
            ' "0", and the su values below go to row "1".
            Dim s1 As String = txtCost_SEV01.Text
            Dim s2 As String = txtCost_SEV02.Text
            Dim s3 As String = txtCost_SEV03.Text
            Dim s4 As String = txtCost_SEV04.Text
            Dim s5 As String = txtCost_SEV05.Text
            Dim s6 As String = txtCost_SEV06.Text
            Dim s7 As String = txtCost_SEV07.Text
            Dim s8 As String = txtCost_SEV08.Text
            Dim s9 As String = txtCost_SEV09.Text
            Dim s10 As String = txtCost_SEV10.Text
            Dim s11 As String = txtCost_SEV11.Text
            Dim s12 As String = txtCost_SEV12.Text
            Dim s13 As String = txtCost_SEV13.Text
            Dim s14 As String = txtCost_SEV14.Text
            Dim s15 As String = txtCost_SEV15.Text
            Dim s16 As String = txtCost_SEV16.Text
            Dim s17 As String = txtCost_SEV17.Text
            Dim s18 As String = txtCost_SEV18.Text
            Dim s19 As String = txtCost_SEV19.Text
            Dim s_copay As String = txtCost_PPCom.Text
            Dim s_rule_type_f As String = txtCost_CHARGE_RF.Text
            Dim s_rule_type_o As String = txtCost_CHARGE_OTHER.Text
            Dim s20 As String = txtCost_SUMSALL.Text
            Dim s_reject As String = txtCost_CHARGE_SELF.Text
            Dim s_rule_approve As String = txtCost_CHARGE_RULE.Text
            Dim s20_1 As String = txtCost_SUMSALL_1.Text

            'บัตรทองได้ยม่ต้องกรอก
            Dim su1 As String = txtCost_SEV01U.Text
            Dim su2 As String = txtCost_SEV02U.Text
            Dim su3 As String = txtCost_SEV03U.Text
            Dim su4 As String = txtCost_SEV04U.Text
            Dim su5 As String = txtCost_SEV05U.Text
            Dim su6 As String = txtCost_SEV06U.Text
            Dim su7 As String = txtCost_SEV07U.Text
            Dim su8 As String = txtCost_SEV08U.Text
            Dim su9 As String = txtCost_SEV09U.Text
            Dim su10 As String = txtCost_SEV10U.Text
            Dim su11 As String = txtCost_SEV11U.Text
            Dim su12 As String = txtCost_SEV12U.Text
            Dim su13 As String = txtCost_SEV13U.Text
            Dim su14 As String = txtCost_SEV14U.Text
            Dim su15 As String = txtCost_SEV15U.Text
            Dim su16 As String = txtCost_SEV16U.Text
            Dim su17 As String = txtCost_SEV17U.Text
            Dim su18 As String = txtCost_SEV18U.Text
            Dim su19 As String = txtCost_SEV19U.Text
            Dim su20 As String = txtCost_SUMSALLU.Text

            ' In total-cost mode, the single total becomes SUMS_SERVICEITEM and all per-category
            ' values of both rows are zeroed. In item mode, the category total is used instead,
            ' and the rule-charge values and alternate total are zeroed both in the variables and
            ' on screen.
            If rdTotalCost.Checked = True Then
                objReg.SUMS_SERVICEITEM = txtCost_SUMSALL_1.Text

                s1 = 0
                s2 = 0
                s3 = 0
                s4 = 0
                s5 = 0
                s6 = 0
                s7 = 0
                s8 = 0
                s9 = 0
                s10 = 0
                s11 = 0
                s12 = 0
                s13 = 0
                s14 = 0
                s15 = 0
                s16 = 0
                s17 = 0
                s18 = 0
                s19 = 0
                s20 = 0

                su1 = 0
                su2 = 0
                su3 = 0
                su4 = 0
                su5 = 0
                su6 = 0
                su7 = 0
                su8 = 0
                su9 = 0
                su10 = 0
                su11 = 0
                su12 = 0
                su13 = 0
                su14 = 0
                su15 = 0
                su16 = 0
                su17 = 0
                su18 = 0
                su19 = 0
                su20 = 0
            Else
                objReg.SUMS_SERVICEITEM = txtCost_SUMSALL.Text
                s_rule_type_f = 0
                s_rule_type_o = 0
                s20_1 = 0
                txtCost_CHARGE_OTHER.Text = 0
                txtCost_CHARGE_RF.Text = 0
                txtCost_SUMSALL_1.Text = 0
            End If

            ' Stored as the two high-cost amounts joined by a pipe, e.g. "1500|0".
            objReg.SUMS_HC = txtCost_HC.Text + "|" + txtCost_HCU.Text
            objReg.NOTEDATE = DateofStr(Today.ToShortDateString())

            ' Nothing is written to the database before this confirmation. Answering No ends the
            ' save at the Else branch.
            If MessageBox.Show("คุณต้องการบันทึกข้อมูล ใช่หรือไม่", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                ' checkLength returns the names of fields that are too long. They are listed in
                ' braces, e.g. "{FNAME, OWNNAME}", and the save stops.
                Dim lengthError = objReg.checkLength()
                If lengthError.Length > 0 Then
                    MessageBox.Show("ข้อมูลบางตัวมีความยาวมากเกินไป โปรดแก้ไข {" + String.Join(", ", lengthError) + "}")
                    Exit Sub
                End If

                ' DateDiff counts whole days from admission to discharge. A span of 181 days or
                ' more asks for a second confirmation.
                If DateDiff(DateInterval.Day, dateAdmit.Value, dateDsc.Value) > 180 Then
                    If MessageBox.Show("โปรดตรวจสอบ จำนวนวันนอนรวมมากกว่า 180 วัน คุณยืนยันที่จะบันทึกข้อมูล ใช่หรือไม่", "คำยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If

                Mode = ClsVariableShare.WinApp_ModeSave

                ' ตรวจสอบว่ามาบันทึกข้อมูลรายละเอียดจากหน้าตรวจสอบตกหรือไม่
                objReg.PARENT_ECLAIM_NO = ClsVariableShare.WinApp_ParentClaimNo
                ' A new claim number is requested when none is current or when a parent claim is
                ' set, so a record entered from the parent claim gets its own number. A result
                ' starting with "edit" means a visit with the same admission date and time already
                ' exists, and the save is refused.
                If ClsVariableShare.WinApp_ClaimNo = "" Or objReg.PARENT_ECLAIM_NO <> "" Then 'Add New
                    strClaimNo = ClsBusiness.Lc_Business.AutoClaimNo(objReg.HCODE, objReg.HN, objReg.DATEADM, objReg.TIMEADM, objReg.PERSON_TYPE, objReg.PID, objReg.PARENT_ECLAIM_NO, objReg.SVCTYPE)
                    If Mid(strClaimNo, 1, 4) = "edit" Then
                        MessageBox.Show("ข้อมูล HN:" + objReg.HN + " เลขบัตรประชาชน:" + objReg.PID + " มีข้อมูลการเข้ารับบริการของวันที่ " + dateAdmit.Text + " เวลา " + txtTimeAdmit.Text + " บันทึกไว้แล้ว ไม่สามารถบันทึกได้",
                               "ตรวจสอบข้อมูล", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    Else
                        objReg.ECLAIM_NO = strClaimNo
                    End If
                Else
                    objReg.ECLAIM_NO = ClsVariableShare.WinApp_ClaimNo
                    Mode = ClsVariableShare.WinApp_ModeSave
                End If
                Console.WriteLine(objReg.ECLAIM_NO)
                ' The final mode depends on whether a row with this claim number already exists:
                ' an existing row means "edit"; otherwise the mode is "add", unless the shared
                ' mode was "edit_return", which is kept. These are the only three values the
                ' Select below handles.
                If ClsBusiness.Lc_Business.ExTable("M_REGISTERDATA", objReg.ECLAIM_NO).Tables(0).Rows.Count = 0 Then
                    If Mode <> "edit_return" Then
                        Mode = "add"
                    End If
                Else
                    Mode = "edit"
                End If

                ' ATTACHFILES counts only attachments not marked for deletion, and it is set
                ' before the main row is written so the count is stored with it.
                If EclaimModule.attachment IsNot Nothing Then
                    Dim t = 0
                    For Each a In EclaimModule.attachment
                        If a.delete = False Then
                            t += 1
                        End If
                    Next
                    objReg.ATTACHFILES = t

                End If


                Select Case Mode
                    Case "add", "edit_return"
                        If objReg.Insert() = False Then
                            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ข้อมูลผู้ป่วยใน ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        Else
                            ClsVariableShare.WinApp_ClaimNo = strClaimNo
                        End If
                    Case "edit"
                        If objReg.Update() = False Then
                            MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ข้อมูลผู้ป่วยใน ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                End Select

                ' The saved object becomes the shared current record, replacing the one whose
                ' SOURCE and EPAC_ID were copied at the start.
                EclaimModule.Reg = objReg

                ' Pending files are copied to the attachment folder with the claim number put in
                ' place of the zero run in their new name. Files already stored under their final
                ' name and marked deleted are removed. The list is then cleared so the same
                ' actions are not repeated.
                If EclaimModule.attachment IsNot Nothing Then
                    For Each a In EclaimModule.attachment
                        If a.file.Name <> a.newName And a.delete = False Then
                            a.file.CopyTo(EclaimModule.attachPath + a.newName.Replace("00000000000", objReg.ECLAIM_NO))
                        End If

                        If a.file.Name = a.newName And a.delete = True Then
                            a.file.Delete()
                        End If
                    Next
                    EclaimModule.attachment = Nothing
                End If


                ' Every child table here follows delete-then-insert: existing rows for the claim
                ' are removed first so that entries removed on screen do not remain. The leave
                ' rows use their list position x as the sequence number.
                clsBusinessEntity.Lc_BusinessEntity.DelTables_M_LEAVEDAY(objReg.ECLAIM_NO)
                If EclaimModule.lviLeaveDay IsNot Nothing Then
                    Dim leaveStart As String = ""
                    Dim leaveStartTime As String = ""
                    Dim leaveEnd As String = ""
                    Dim leaveEndTime As String = ""
                    Dim leaveStatus As String = ""
                    Try

                        ' Subitems are read in this order: start date, start time, end date, end
                        ' time, status. An insert returning False exits Save. An exception is
                        ' shown and also exits Save.
                        For x = 0 To EclaimModule.lviLeaveDay.Length - 1
                            Dim rowLeave As ListViewItem = EclaimModule.lviLeaveDay(x)

                            leaveStart = DateofStr(rowLeave.SubItems(0).Text)
                            leaveStartTime = rowLeave.SubItems(1).Text.Replace(":", "")

                            leaveEnd = DateofStr(rowLeave.SubItems(2).Text)
                            leaveEndTime = rowLeave.SubItems(3).Text.Replace(":", "")

                            leaveStatus = rowLeave.SubItems(4).Text

                            isDup = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_LEAVEDAY(objReg.ECLAIM_NO, objReg.HCODE, x, leaveStart, leaveStartTime, leaveEnd, leaveEndTime, leaveStatus)

                            If isDup = False Then
                                MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูลการลา ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                        Next
                    Catch ex As Exception
                        MessageBox.Show(ex.ToString)
                        Exit Sub
                    End Try
                End If


                ' Diagnosis and procedure saving run only after the main row exists and
                ' EclaimModule.Reg holds the saved record.
                If SaveDiag() = False Then
                    Exit Sub
                End If

                If SaveProcedure() = False Then
                    Exit Sub
                End If


                ' The leukemia/lymphoma row is written only when something past the first combo
                ' entry is chosen, with empty values for the last two fields.
                clsBusinessEntity.Lc_BusinessEntity.DelTables_M_HC_LL(objReg.ECLAIM_NO)
                If cboLeukemiaType.SelectedIndex > 0 Then
                    isDup = CBool(clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC_LL(objReg.ECLAIM_NO, objReg.HCODE, cboLeukemiaType.SelectedValue, cboLeukemiaProtocol.SelectedValue, "", ""))
                    If isDup = False Then
                        MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล Lymphoma & Leukemia", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If


                ' Only amounts above zero are stored. The second box is stored under code "HC14",
                ' not "HC03".
                clsBusinessEntity.Lc_BusinessEntity.DelTables_M_HC(objReg.ECLAIM_NO)
                If CastDec(txtCost_HC02.Text) > 0 Then
                    isDup = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC(objReg.ECLAIM_NO, objReg.HCODE, "HC02", "-", txtCost_HC02.Text)
                    If isDup = False Then
                        MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ค่าใช้จ่ายสูง", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                If CastDec(txtCost_HC03.Text) > 0 Then
                    isDup = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC(objReg.ECLAIM_NO, objReg.HCODE, "HC14", "-", txtCost_HC03.Text)
                    If isDup = False Then
                        MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ค่าใช้จ่ายสูง", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

                ' Clears a shared category table when the claim's right or discharge date is
                ' outside the range this form handles, so the matching save step below receives
                ' nothing from it. Dates are compared as strings, which follows date order only
                ' when both sides share the eight-digit layout of the literals.
                If cboMainInscl.Right_main <> "C" Or DateofStr(dateDsc.Text) < "25591001" Then
                    EclaimModule.dtSev13 = Nothing
                End If

                If cboMainInscl.Right_id = "SSS" Or DateofStr(dateDsc.Text) < "25591001" Or (cboMainInscl.Right_id = "UCS" And DateofStr(dateDsc.Text) < "25631001") Then
                    EclaimModule.dtSev15 = Nothing
                End If

                If cboMainInscl.Right_main <> "C" Or DateofStr(dateDsc.Text) < "25611001" Then
                    EclaimModule.dtSev6 = Nothing
                End If

                If cboMainInscl.Right_main <> "C" Or DateofStr(dateDsc.Text) < "25631001" Then
                    EclaimModule.dtSev8 = Nothing
                End If


                ' The category save steps run in a fixed order, and the first one that returns
                ' False stops the rest.
                If SaveIcu() = False Then
                    Exit Sub
                End If

                If SaveInstrument() = False Then
                    Exit Sub
                End If

                If SaveMedicalSupplies() = False Then
                    Exit Sub
                End If

                If SaveSev12() = False Then
                    Exit Sub
                End If

                If SaveSev13() = False Then
                    Exit Sub
                End If

                If SaveSev15() = False Then
                    Exit Sub
                End If

                If SaveSev6() = False Then
                    Exit Sub
                End If

                If SaveSev7() = False Then
                    Exit Sub
                End If

                If SaveSev8() = False Then
                    Exit Sub
                End If

                If SaveSeriveOther() = False Then
                    Exit Sub
                End If


                If Helper.Save_mdrug(objReg) = False Then
                    Exit Sub
                End If

                'Save M_SERVICEITEM 
                Mode = ClsBusiness.Lc_Business.ChkDataTableM_SERVICEITEM(objReg.ECLAIM_NO, "0")
                Select Case Mode
                    Case "add"
                        isDup = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM(objReg.ECLAIM_NO, objReg.HCODE, "0", s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12, s13, s14, s15, s16, s17, s18, s19, s_copay, s_rule_type_f, s_rule_type_o, s20, s_reject, s_rule_approve, s20_1)
                    Case "edit"
                        isDup = clsBusinessEntity.Lc_BusinessEntity.UpdateTables_M_SERVICEITEM(objReg.ECLAIM_NO, objReg.HCODE, "0", s1, s2, s3, s4, s5, s6, s7, s8, s9, s10, s11, s12, s13, s14, s15, s16, s17, s18, s19, s_copay, s_rule_type_f, s_rule_type_o, s20, s_reject, s_rule_approve, s20_1)
                End Select
                If isDup = False Then
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ค่าบริการ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                Mode = ClsBusiness.Lc_Business.ChkDataTableM_SERVICEITEM(objReg.ECLAIM_NO, "1")
                Select Case Mode
                    Case "add"
                        isDup = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM(objReg.ECLAIM_NO, objReg.HCODE, "1", su1, su2, su3, su4, su5, su6, su7, su8, su9, su10, su11, su12, su13, su14, su15, su16, su17, su18, su19, "", "", "", su20, "", "", "")
                    Case "edit"
                        isDup = clsBusinessEntity.Lc_BusinessEntity.UpdateTables_M_SERVICEITEM(objReg.ECLAIM_NO, objReg.HCODE, "1", su1, su2, su3, su4, su5, su6, su7, su8, su9, su10, su11, su12, su13, su14, su15, su16, su17, su18, su19, "", "", "", su20, "", "", "")
                End Select
                If isDup = False Then
                    MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล ค่าบริการ", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If


                ' After a return-edit, the parent claim is set to status "5", and the shared mode
                ' and parent claim are cleared so the next save starts fresh.
                If ClsVariableShare.WinApp_ModeSave = "edit_return" Then
                    clsBusinessEntity.Lc_BusinessEntity.Update_Status(ClsVariableShare.WinApp_ParentClaimNo, "5", "")
                    ClsVariableShare.WinApp_ModeSave = ""
                    ClsVariableShare.WinApp_ParentClaimNo = ""
                End If

                If ClsVariableShare.WinApp_12FID <> "" Then clsBusinessEntity.Lc_BusinessEntity.Update_M_12_STATUS(ClsVariableShare.WinApp_12FID)


                Dim stra As New Text.StringBuilder
                Dim bb As New ArrayList
                Dim res() As String
                ' The row is read back from the database and checked with newValidate. Each
                ' failing code is looked up in the validation table by CODE_ID, and its NAME1 text
                ' is added as one line of the message.
                Dim dt As DataTable = ClsBusiness.Lc_Business.ExTable("M_REGISTERDATA", objReg.ECLAIM_NO).Tables(0)
                Dim ds As DataSet = ClsBusiness.Lc_Business.FnTableValidateData("")
                res = ClsBusiness.Lc_Business.newValidate(dt.Rows(0))
                For Each id As String In res

                    stra.AppendLine(ds.Tables(0).Select("CODE_ID = '" + id + "'")(0)("NAME1"))

                Next
                ' Any failure sets STATUS to "2" and stores the comma-joined codes with the
                ' record's hash. Answering Yes leaves the form editable in edit mode, recording
                ' the access for database type "4". Answering No continues to the success message.
                If stra.ToString.Trim <> "" Then

                    objReg.STATUS = "2"
                    isDup = clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(objReg.ECLAIM_NO, String.Join(",", res), objReg.getEclaimHashCode(Nothing))
                    LoadValidateResult(objReg.ECLAIM_NO, "")
                    If MessageBox.Show("ข้อมูลไม่ผ่านการตรวจสอบขั้นต้น ต้องการแก้ไขข้อมูลหรือไม่" + vbNewLine + stra.ToString, "ผลการตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                        ClsVariableShare.WinApp_ModeSave = "edit"
                        If ClsVariableShare.WinApp_DBType = "4" Then clsBusinessEntity.Lc_BusinessEntity.Inst_L_ACCESSING_DATA(ClsVariableShare.WinApp_UserName, objReg.ECLAIM_NO)
                        Exit Sub
                    End If

                Else

                    ' With no failures, the stored validation result is cleared and the button
                    ' that shows it is hidden.
                    objReg.STATUS = "0" 'สถานะพร้อมส่งออก
                    isDup = clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(objReg.ECLAIM_NO, "", objReg.getEclaimHashCode(Nothing))
                    cmdDisplayValidationResult.Hide()
                End If

            Else
                Exit Sub

            End If

            ' At this point isDup holds the result of the last Update_ValidateResult call.
            If isDup = True Then
                MessageBox.Show(String.Format("บันทึกข้อมูลผู้ป่วย {0} {1} สิทธิ {2} เสร็จเรียบร้อยแล้ว", txtFname.Text, txtLname.Text, cboMainInscl.SelectedItem), "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Lc_isSave = True
                ClsVariableShare.WinApp_ParentClaimNo = ""


                If ClsVariableShare.WinApp_DBType = "4" Then clsBusinessEntity.Lc_BusinessEntity.Del_L_ACCESSING_DATA(ClsVariableShare.WinApp_UserName)
            Else
                MessageBox.Show("มีข้อผิดพลาดในการบันทึกข้อมูล", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' The buttons return to browse state and the controls are locked, then the summary is
            ' refreshed from the saved data.
            cmdAdd.Enabled = True
            cmdEdit.Enabled = True
            cmdSave.Enabled = False
            cmdCancel.Enabled = True
            LockCtrl()
            DisplayDataSummary()

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
