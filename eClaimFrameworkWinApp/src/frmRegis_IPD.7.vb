' Loads one saved inpatient claim into the registration form by claim number. SearchReg locks and
' clears the form, fetches the register row through the business layer, copies it into the Reg
' entity and then into each control, and rebuilds the attachment list from files in attachPath.
' Several controls must be filled in a fixed order because later lookups read earlier ones: the
' main right and discharge date drive the service type, project and relate-right lists. Further
' business calls then load HC costs, leave days into the shared lviLeaveDay array, diagnoses,
' procedures, leukemia data and service-item costs, and any exception is shown in a message box.
Imports DataAccess = _eClaim.Framework.DataAccess
Imports Common = _eClaim.Framework.Common
Imports ExplorerBar
Imports Janus.Windows.GridEX
Imports ClosedXML.Excel
Imports Janus.Windows.EditControls

Partial Public Class frmRegis_IPD
    Inherits PatientForm

    ''' <summary>
    ''' Fills the form from the claim numbered strClaimNo. Controls start locked with Edit enabled;
    ''' when a record is found, Add is enabled and Edit, Save and Cancel are disabled until the
    ''' status check below may re-enable Edit. When no record exists the form stays cleared, and
    ''' only the right-specific button visibility at the end still runs.
    ''' </summary>
    Public Overrides Function SearchReg(ByVal strClaimNo As String) As Boolean
        Dim dst As DataSet = Nothing
        Dim rowRegis As DataRow
        Dim i As Integer = 0
        cmdEdit.Enabled = True
        LockCtrl()
        '' Clear ข้อมูลในฟอร์มทิ้ง
        CleardataControl()
        Try
            dst = New DataSet
            ' The second argument is passed as an empty string, and only the first row of the
            ' first table is used.
            dst = Business.ClsBusiness.Lc_Business.FnTableRegisterData(strClaimNo, "")

            ' A non-zero row count converts to True, so any found row enters this branch; zero
            ' rows skip all loading.
            If dst.Tables(0).Rows.Count Then
                cmdAdd.Enabled = True
                cmdEdit.Enabled = False
                cmdSave.Enabled = False
                cmdCancel.Enabled = False


                ' Resets the save mode and parent claim so a previous claim's return-edit state
                ' does not carry over; the STATUS check below sets them again when needed.
                WinApp_ModeSave = ""
                WinApp_ParentClaimNo = ""

                rowRegis = dst.Tables(0).Rows(0)


                ' Reg is a form field, so other methods working on the loaded claim read this
                ' fresh entity instead of the previous one.
                Reg = New BusinessEntity.RegisterData
                Reg.ReadDatarow(rowRegis)
                '' Check status เพื่อให้สามารถ attach file ได้ใหม่
                If rowRegis("STATUS").ToString() = "3" Then
                    ' Status 3 puts the form in return-edit mode and remembers this claim as the
                    ' parent, so a later save can refer back to it.
                    WinApp_ModeSave = "edit_return"
                    WinApp_ParentClaimNo = strClaimNo
                    attachment = New List(Of EclaimAttachment)
                    ' Attachment files are found by name: the first five characters of Win_HCODE,
                    ' an underscore, the claim number, then anything. For example, a code starting
                    ' 12345 and claim number ABC match files named 12345_ABC followed by any text.
                    ' Win_HCODE must be at least five characters long or Substring throws.
                    For Each fileName As String In IO.Directory.GetFiles(attachPath, Win_HCODE.Substring(0, 5) & "_" & Reg.ECLAIM_NO & "*")
                        Dim ectAttachment As New EclaimAttachment(fileName)
                        ' The claim number inside each new name is replaced with a fixed zero
                        ' string, so the re-attached files no longer carry this claim's number.
                        ectAttachment.newName = ectAttachment.newName.Replace(Reg.ECLAIM_NO, "00000000000")
                        attachment.Add(ectAttachment)
                    Next
                Else
                    attachment = New List(Of EclaimAttachment)
                    For Each fileName As String In IO.Directory.GetFiles(attachPath, Win_HCODE.Substring(0, 5) & "_" & Reg.ECLAIM_NO & "*")

                        Dim ectAttachment As New EclaimAttachment(fileName)
                        attachment.Add(ectAttachment)
                    Next
                    ' The attach label is refreshed only in this branch; the return-edit branch
                    ' leaves it as it was.
                    displayAttachLabel(Nothing)
                End If

                ' Edit is re-enabled when any single character of STATUS appears in
                ' editableStatus, not only when the whole status matches.
                If rowRegis("STATUS").ToString().IndexOfAny(editableStatus) > -1 Then
                    cmdEdit.Enabled = True
                End If

                ' An empty right clears the selection; otherwise FindString picks the first item
                ' starting with the stored code, or -1 when none does.
                If rowRegis("MAININSCL").ToString() = "" Then
                    cboMainInscl.SelectedIndex = -1
                Else
                    cboMainInscl.SelectedIndex = cboMainInscl.FindString(rowRegis("MAININSCL").ToString())
                End If

                ' The appeal panel and the appeal type apply only to records whose SOURCE is A.
                pnlAppeal.Visible = (rowRegis("SOURCE").ToString() = "A")

                If rowRegis("SOURCE").ToString() = "A" Then
                    cboAppealType.SelectedValue = rowRegis("APPEAL_TYPE")
                End If

                txtHN.Text = rowRegis("HN").ToString()
                txtAN.Text = rowRegis("AN").ToString()

                Dim idType As String = rowRegis("IDTYPE").ToString()

                cboIdType.SelectedIndex = cboIdType.FindString(idType)

                ' ID type 1, or no type at all, puts Pid in the national ID box; other types use
                ' the other-card box, where an all-zero Pid is shown as empty.
                If idType = "1" Or idType = "" Then
                    txtID_Card.Text = rowRegis("Pid").ToString()
                Else
                    Dim tmpPid As String = rowRegis("Pid").ToString()
                    If tmpPid.Trim = "0000000000000" Then
                        tmpPid = ""
                    End If
                    txtOtherCard.Text = tmpPid
                End If

                ' WinApp_Pid always copies the national ID box, so for other ID types it holds
                ' whatever that box contains after the clear step.
                WinApp_Pid = txtID_Card.Text

                ' StrofDate converts the stored date string for the date control; clearing
                ' IsNullDate afterwards makes the control show the value instead of its empty
                ' state. The same pattern is used for every date below.
                If rowRegis("DOB").ToString() <> String.Empty Then
                    dateBirth.Value = Common.clsFunction.StrofDate(rowRegis("DOB").ToString())
                    If dateBirth.IsNullDate Then
                        dateBirth.IsNullDate = False
                    End If

                End If

                ' Only SEX 1 gets the first label; any other value, including an empty one, gets
                ' the second.
                If rowRegis("SEX").ToString() = "1" Then
                    txtSex.Text = "ชาย"
                Else
                    txtSex.Text = "หญิง"
                End If

                dateAdmit.Value = Common.clsFunction.StrofDate(rowRegis("DATEADM").ToString())

                If dateAdmit.IsNullDate Then
                    dateAdmit.IsNullDate = False
                End If
                txtTimeAdmit.Text = rowRegis("TIMEADM").ToString()
                txtYear.Text = rowRegis("AGE").ToString()
                txtMonth.Text = rowRegis("AGE_MM").ToString()
                ' When no stored age exists, age is recomputed from the birth date and admit date,
                ' which is why the admit date is set before this step.
                If txtYear.Text = "" Then
                    If Not dateBirth.IsNullDate Then
                        CalculaBirth(dateBirth.Text, dateAdmit.Text)
                    End If
                End If

                If rowRegis("DATEDSC").ToString() <> String.Empty Then
                    dateDsc.Value = Common.clsFunction.StrofDate(rowRegis("DATEDSC").ToString())
                    If dateDsc.IsNullDate Then
                        dateDsc.IsNullDate = False
                    End If
                End If
                txtTimeDsc.Text = rowRegis("TIMEDSC").ToString()

                txtLeaveDay.Text = rowRegis("LOS").ToString()

                ' Cal_LOS runs only after both dates, both times and the stored LOS are in place.
                Cal_LOS()

                cboTitle_Name.SelectedIndex = cboTitle_Name.FindString(rowRegis("TITLES").ToString())

                txtFname.Text = rowRegis("Fname").ToString()

                txtLname.Text = rowRegis("Lname").ToString()

                txtKgm.Text = rowRegis("WEIGHT").ToString()

                ' Marital status and nation are matched by value, while title and occupation are
                ' matched by the start of their display text.
                cboStatus.SelectedValue = rowRegis("MARRY_STATUS").ToString()

                cboNation.SelectedValue = rowRegis("NATIONS").ToString()

                cboOccupa.SelectedIndex = cboOccupa.FindString(rowRegis("OCCUPA").ToString())

                ' UUC values other than 1 or 2 leave both radio buttons as the clear step left
                ' them.
                If rowRegis("UUC").ToString() = "1" Then
                    rdUUC1.Checked = True
                ElseIf rowRegis("UUC").ToString() = "2" Then
                    rdUUC2.Checked = True
                End If

                ' getCode and getName split the stored HCODE into its code part and its name part
                ' for the two boxes.
                txtHcode.Text = Common.clsFunction.getCode(rowRegis("HCODE").ToString())
                dvgDisplayHcode.Hide()
                txtHcodeName.Text = Common.clsFunction.getName(rowRegis("HCODE").ToString())

                cboHtype.SelectedValue = rowRegis("CONTRACT_TYPE").ToString()

                Dim tmphmaincode As String = rowRegis("Hmain").ToString().Trim()
                If tmphmaincode <> "" Then
                    If tmphmaincode.Length = 5 Then
                        txtHmain.Text = tmphmaincode
                    Else
                        ' This keeps everything before the first space. For example,
                        ' "12345 Name" becomes "12345". A value with no space is kept
                        ' whole.
                        txtHmain.Text = tmphmaincode.Split(" "c)(0)
                    End If

                    ' When the Hmain lookup grid holds exactly one row, its first four cells
                    ' supply code, name, province and zone; otherwise the name comes from getName
                    ' and the province and zone from the row's PROHMAIN and PROZONE columns. The
                    ' grid is hidden in both cases.
                    If dvgDisplayHmain.RowCount = 1 Then
                        dvgDisplayHmain.Focus()
                        Dim mm As Object = dvgDisplayHmain.CurrentRow.Index
                        txtHmain.Text = dvgDisplayHmain.Rows(CInt(mm)).Cells(0).Value.ToString()
                        txtHmainName.Text = dvgDisplayHmain.Rows(CInt(mm)).Cells(1).Value.ToString()
                        txtProvinceHmain.Text = dvgDisplayHmain.Rows(CInt(mm)).Cells(2).Value.ToString()
                        txtHmainZone.Text = dvgDisplayHmain.Rows(CInt(mm)).Cells(3).Value.ToString()
                        dvgDisplayHmain.Visible = False
                    Else
                        dvgDisplayHmain.Visible = False
                        txtHmainName.Text = Common.clsFunction.getName(tmphmaincode)
                        txtProvinceHmain.Text = rowRegis("PROHMAIN").ToString()
                        txtHmainZone.Text = rowRegis("PROZONE").ToString()
                    End If
                End If

                '' Is_Accident
                Dim tmpIsAccident As String = ""
                Dim arrIsAccident() As String = Nothing
                ' DEMAND_CLAIM_IPD is pipe-separated: the first part flags accident (A) or
                ' emergency (E), and the optional second part picks one of three radio buttons.
                ' For example, A|2 checks ChkAccident and rdDEMAND_CLAIM_IPD_2, while a value
                ' without a pipe sets only the flag.
                tmpIsAccident = rowRegis("DEMAND_CLAIM_IPD").ToString()
                If tmpIsAccident <> "" Then
                    arrIsAccident = Split(tmpIsAccident, "|")
                    If arrIsAccident(0) = "A" Then
                        ChkAccident.Checked = True
                    End If
                    If arrIsAccident(0) = "E" Then
                        ChkEmergency.Checked = True
                    End If
                    If arrIsAccident.Length > 1 Then
                        If arrIsAccident(1) = "1" Then
                            rdDEMAND_CLAIM_IPD_1.Checked = True
                        ElseIf arrIsAccident(1) = "2" Then
                            rdDEMAND_CLAIM_IPD_2.Checked = True
                        ElseIf arrIsAccident(1) = "3" Then
                            rdDEMAND_CLAIM_IPD_3.Checked = True
                        End If
                    End If
                End If

                txtClaimCode.Text = rowRegis("CLAIMCODE").ToString()
                cboAeStatus.SelectedValue = rowRegis("AESTATUS").ToString()

                ' The service-type lookup reads the discharge date and main right set above, so
                ' those controls must be filled before this step.
                Dim strfromdate As String = Common.clsFunction.DateofStr(dateDsc.Text)
                Dim strMain As String = cboMainInscl.Right_id
                Dim strSVCTYPE As String = rowRegis("SVCTYPE").ToString()
                Dim tb As DataTable = Business.ClsBusiness.Lc_Business.CheckTableDEMAND_IPD(strSVCTYPE, strfromdate, strMain)
                If tb.Rows.Count <> 0 Then
                    ' SEQ from the first matching row is used directly as the combo index, so it
                    ' has to line up with the item order in cboSVCTYPE; no match falls back to
                    ' index 0.
                    cboSVCTYPE.SelectedIndex = CInt(tb.Rows(0)("SEQ").ToString())
                End If

                If tb.Rows.Count = 0 Then
                    cboSVCTYPE.SelectedIndex = 0
                End If

                Dim strworknow As String = Common.clsFunction.DateofStr(dateDsc.Text)
                ' The project list is filtered by main right and discharge date before PROJCODE is
                ' selected, so the stored code must be in the filtered list or the selection
                ' becomes -1.
                Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, strworknow)

                cboProjects.SelectedIndex = cboProjects.FindString(dst.Tables(0).Rows(0)("PROJCODE").ToString())
                txtDocno.Text = rowRegis("DOCNO").ToString()

                ' The relate-right list is rebuilt before INSCL and RELATE_INSCL are selected, so
                ' the stored values can be found in it.
                filterRelateInscl()

                GovBox1.Govcode = rowRegis("DEPARTMENT_CODE").ToString()
                GovBox1.Govname = rowRegis("DEPARTMENT_NAME").ToString()
                txtPid2.Text = rowRegis("OWNRIGHTPID").ToString()
                txtOwnName.Text = rowRegis("OWNNAME").ToString()

                cboInscl.SelectedValue = rowRegis("INSCL").ToString()
                cboRelateInscl.SelectedValue = rowRegis("RELATE_INSCL").ToString()

                ' The discharge status and type combos are prepared before their stored values are
                ' matched with FindString; a blank stored value clears the selection.
                ManageDischsCbo()
                Me.cboDISCHS.Focus()

                If rowRegis("DISCHS").ToString().Trim() = "" Then
                    cboDISCHS.SelectedIndex = -1
                Else
                    cboDISCHS.SelectedIndex = cboDISCHS.FindString(rowRegis("DISCHS").ToString())
                End If

                ManageDischtCbo()
                If rowRegis("DISCHT").ToString().Trim() = "" Then
                    cboDISCHT.SelectedIndex = -1
                Else
                    cboDISCHT.SelectedIndex = cboDISCHT.FindString(rowRegis("DISCHT").ToString())
                End If


                txtReferCode.Text = rowRegis("REFERCODE").ToString()

                ' Referral data is read only when REFER_STATUS is not 0. The receiving and
                ' referring hospital boxes get the first five characters of their stored values,
                ' and each lookup grid selects its first row only when it already has a data
                ' source.
                If rowRegis("REFER_STATUS").ToString() <> "0" Then
                    If (rowRegis("HMAIN_REFER_IN").ToString().Trim() <> "") Then
                        txtHmainRece.Text = Mid(rowRegis("HMAIN_REFER_IN").ToString(), 1, 5)
                        i = Len(rowRegis("HMAIN_REFER_IN").ToString())

                        If dvgDisplayHmainRece.DataSource IsNot Nothing Then
                            selectHmainRece(0)
                        End If

                        Dim tmpReferIn As String = ""
                        Dim arrIsReferIn() As String = Nothing
                        tmpReferIn = rowRegis("REFER_IN_CAUSE").ToString()
                        If tmpReferIn <> "" Then
                            ' REFER_IN_CAUSE holds four positional parts, each compared with its
                            ' own digit. For example, 1|0|3|0 checks chkRef_1 and chkRef_3 only.
                            arrIsReferIn = Split(tmpReferIn, "|")

                            If arrIsReferIn(0) = "1" Then
                                chkRef_1.Checked = True
                            End If
                            If arrIsReferIn(1) = "2" Then
                                chkRef_2.Checked = True
                            End If
                            If arrIsReferIn(2) = "3" Then
                                chkRef_3.Checked = True
                            End If
                            If arrIsReferIn(3) = "4" Then
                                chkRef_4.Checked = True
                            End If

                        End If
                    End If

                    If (rowRegis("HMAIN_REFER_OUT").ToString().Trim() <> "") Then
                        txtHmainRef.Text = Mid(rowRegis("HMAIN_REFER_OUT").ToString(), 1, 5)
                        i = Len(rowRegis("HMAIN_REFER_OUT").ToString())

                        If dvgDisplayHmainRef.DataSource IsNot Nothing Then
                            selectHmainRef(0)
                        End If

                        Dim tmpReferOut As String = ""
                        Dim arrIsReferOut() As String = Nothing
                        tmpReferOut = rowRegis("REFER_OUT_CAUSE").ToString()
                        If tmpReferOut <> "" Then
                            ' REFER_OUT_CAUSE follows the same four-part layout and maps onto
                            ' chkRef_5 through chkRef_8.
                            arrIsReferOut = Split(tmpReferOut, "|")
                            If arrIsReferOut(0) = "1" Then
                                chkRef_5.Checked = True
                            End If
                            If arrIsReferOut(1) = "2" Then
                                chkRef_6.Checked = True
                            End If
                            If arrIsReferOut(2) = "3" Then
                                chkRef_7.Checked = True
                            End If
                            If arrIsReferOut(3) = "4" Then
                                chkRef_8.Checked = True
                            End If
                        End If
                    End If

                End If

                ' The diagnosis and doctor lookup grids are hidden because the codes and the
                ' diagnosis name come straight from the row.
                txtICD10_1.Text = rowRegis("PDX").ToString()
                dvgDisplayICD10_1.Visible = False
                txtNameICD10_1.Text = rowRegis("PDX_NAME").ToString()
                txtDoctorCode_ICD10_1.Text = rowRegis("PDX_DRDX").ToString()
                dvgDisplayDocterICD10_1.Visible = False

                ' AETYPE B checks both boxes, while V and O check one each; any other value leaves
                ' both boxes untouched.
                If rowRegis("AETYPE").ToString() = "B" Then
                    chkAEtype_V.Checked = True
                    chkAEtype_O.Checked = True
                ElseIf rowRegis("AETYPE").ToString() = "V" Then
                    chkAEtype_V.Checked = True
                    chkAEtype_O.Checked = False
                ElseIf rowRegis("AETYPE").ToString() = "O" Then
                    chkAEtype_V.Checked = False
                    chkAEtype_O.Checked = True
                End If

                If rowRegis("AEDATE").ToString().Trim() <> "" Then
                    DateAEdate.Value = Common.clsFunction.StrofDate(rowRegis("AEDATE").ToString())
                    If DateAEdate.IsNullDate Then
                        DateAEdate.IsNullDate = False
                    End If
                End If

                txtAEtime.Text = rowRegis("AETIME").ToString()

                If rowRegis("ALERT_DATE").ToString().Trim() <> "" Then
                    dateAeNoticeDate.Value = Common.clsFunction.StrofDate(rowRegis("ALERT_DATE").ToString())
                    If dateAeNoticeDate.IsNullDate Then
                        dateAeNoticeDate.IsNullDate = False
                    End If
                End If

                txtAeNoticeTime.Text = rowRegis("ALERT_TIME").ToString()
                ' Only the part after the first pipe of SUMS_HC is shown. For example, 100|250
                ' puts 250 in the HCU cost box, and a value without a pipe leaves the box
                ' unchanged.
                If rowRegis("SUMS_HC").ToString().IndexOf("|") <> -1 Then
                    txtCost_HCU.Text = rowRegis("SUMS_HC").ToString().Split("|"c)(1)
                End If


                ' dst is reused for each lookup from here on. HC rows are matched on the first
                ' four characters of HC_ID: HC02 fills the HC02 box and HC14 fills the HC03 box.
                ' Other IDs are ignored, and a later row with the same prefix overwrites an
                ' earlier one.
                dst = Business.ClsBusiness.Lc_Business.GetHC(strClaimNo, "")

                For Each c As DataRow In dst.Tables(0).Rows
                    Select Case c("HC_ID").ToString().Substring(0, 4)
                        Case "HC02"
                            txtCost_HC02.Text = c("COST").ToString()
                        Case "HC14"
                            txtCost_HC03.Text = c("COST").ToString()
                    End Select
                Next c

                ' Validation results are looked up by the claim's ECLAIM_NO and TRAN_ID, not by
                ' the claim number passed in.
                LoadValidateResult(rowRegis("ECLAIM_NO").ToString(), rowRegis("TRAN_ID").ToString())

                Dim dt As DataTable = Business.ClsBusiness.Lc_Business.GetLeaveday(strClaimNo).Tables(0)
                Dim Dateout, Timeout, Datein, Timein, Lday As String
                Dim lvi As ListViewItem

                If dt.Rows.Count Then

                    ' lviLeaveDay is a shared array in the WinApp module, resized to one entry per
                    ' leave row so other code can read the leave list; with no rows it is set to
                    ' Nothing.
                    ReDim _eClaim.Framework.WinApp.lviLeaveDay(dt.Rows.Count - 1)

                    Dateout = "" : Timeout = "" : Datein = "" : Timein = "" : Lday = ""

                    i = 0
                    For Each d As DataRow In dt.Rows
                        Dateout = Common.clsFunction.StrofDate(d("DATEOUT").ToString())
                        ' Times get a colon after the second character, so 0930 becomes 09:30.
                        Timeout = d("TIMEOUT").ToString().Insert(2, ":")
                        Datein = Common.clsFunction.StrofDate(d("DATEIN").ToString())
                        Timein = d("TIMEIN").ToString().Insert(2, ":")
                        Lday = d("LEAVEDAY").ToString()

                        lvi = New ListViewItem(New String() {Dateout, Timeout, Datein, Timein, Lday})
                        _eClaim.Framework.WinApp.lviLeaveDay(i) = lvi
                        i += 1
                    Next d
                Else
                    _eClaim.Framework.WinApp.lviLeaveDay = Nothing
                End If

                loadDiag(strClaimNo)
                loadProcedure(strClaimNo)

                dst = Business.ClsBusiness.Lc_Business.GetHC_LL(strClaimNo)

                ' Only the first leukemia row is used, and it sets the type and protocol combos by
                ' value.
                If dst.Tables(0).Rows.Count Then
                    cboLeukemiaType.SelectedValue = dst.Tables(0).Rows(0)("LL_TYPE")
                    cboLeukemiaProtocol.SelectedValue = dst.Tables(0).Rows(0)("Protocolcode")
                End If

                ' LoadServiceItem runs before the cost boxes are filled from the GetServiceItem
                ' rows below.
                LoadServiceItem()

                dst.Dispose()
                dst = Nothing

                dst = New DataSet
                dst = Business.ClsBusiness.Lc_Business.GetServiceItem(strClaimNo, "")

                ' Rows with SERVICETYPE 0 fill the normal cost boxes and the charge totals, rows
                ' with 1 fill the U boxes, and any other type is skipped. When several rows share
                ' a type, the last one wins.
                If dst.Tables(0).Rows.Count Then

                    For i = 0 To dst.Tables(0).Rows.Count - 1
                        If dst.Tables(0).Rows(i)("SERVICETYPE").ToString() = "0" Then
                            txtCost_SEV01.Text = dst.Tables(0).Rows(i)("SEV01").ToString()
                            txtCost_SEV02.Text = dst.Tables(0).Rows(i)("SEV02").ToString()
                            txtCost_SEV03.Text = dst.Tables(0).Rows(i)("SEV03").ToString()
                            txtCost_SEV04.Text = dst.Tables(0).Rows(i)("SEV04").ToString()
                            txtCost_SEV05.Text = dst.Tables(0).Rows(i)("SEV05").ToString()
                            txtCost_SEV06.Text = dst.Tables(0).Rows(i)("SEV06").ToString()
                            txtCost_SEV07.Text = dst.Tables(0).Rows(i)("SEV07").ToString()
                            txtCost_SEV08.Text = dst.Tables(0).Rows(i)("SEV08").ToString()
                            txtCost_SEV09.Text = dst.Tables(0).Rows(i)("SEV09").ToString()

                            txtCost_SEV10.Text = dst.Tables(0).Rows(i)("SEV10").ToString()
                            txtCost_SEV11.Text = dst.Tables(0).Rows(i)("SEV11").ToString()
                            txtCost_SEV12.Text = dst.Tables(0).Rows(i)("SEV12").ToString()
                            txtCost_SEV13.Text = dst.Tables(0).Rows(i)("SEV13").ToString()
                            txtCost_SEV14.Text = dst.Tables(0).Rows(i)("SEV14").ToString()
                            txtCost_SEV15.Text = dst.Tables(0).Rows(i)("SEV15").ToString()
                            txtCost_SEV16.Text = dst.Tables(0).Rows(i)("SEV16").ToString()
                            txtCost_SEV17.Text = dst.Tables(0).Rows(i)("SEV17").ToString()

                            txtCost_SEV18.Text = dst.Tables(0).Rows(i)("SEV18").ToString()
                            txtCost_SEV19.Text = dst.Tables(0).Rows(i)("SEV19").ToString()

                            txtCost_CHARGE_RF.Text = dst.Tables(0).Rows(i)("CHARGE_RF").ToString()
                            ' The SUMSALL_2 column is shown in the SUMSALL_1 box.
                            txtCost_SUMSALL_1.Text = dst.Tables(0).Rows(i)("SUMSALL_2").ToString()
                            txtCost_CHARGE_SELF.Text = dst.Tables(0).Rows(i)("CHARGE_SELF").ToString()
                            txtCost_CHARGE_RULE.Text = dst.Tables(0).Rows(i)("CHARGE_RULE").ToString()

                        ElseIf dst.Tables(0).Rows(i)("SERVICETYPE").ToString() = "1" Then
                            txtCost_SEV01U.Text = dst.Tables(0).Rows(i)("SEV01").ToString()
                            txtCost_SEV02U.Text = dst.Tables(0).Rows(i)("SEV02").ToString()
                            txtCost_SEV03U.Text = dst.Tables(0).Rows(i)("SEV03").ToString()
                            txtCost_SEV04U.Text = dst.Tables(0).Rows(i)("SEV04").ToString()
                            txtCost_SEV05U.Text = dst.Tables(0).Rows(i)("SEV05").ToString()
                            txtCost_SEV06U.Text = dst.Tables(0).Rows(i)("SEV06").ToString()
                            txtCost_SEV07U.Text = dst.Tables(0).Rows(i)("SEV07").ToString()
                            txtCost_SEV08U.Text = dst.Tables(0).Rows(i)("SEV08").ToString()
                            txtCost_SEV09U.Text = dst.Tables(0).Rows(i)("SEV09").ToString()

                            txtCost_SEV10U.Text = dst.Tables(0).Rows(i)("SEV10").ToString()
                            txtCost_SEV11U.Text = dst.Tables(0).Rows(i)("SEV11").ToString()
                            txtCost_SEV12U.Text = dst.Tables(0).Rows(i)("SEV12").ToString()
                            txtCost_SEV13U.Text = dst.Tables(0).Rows(i)("SEV13").ToString()
                            txtCost_SEV14U.Text = dst.Tables(0).Rows(i)("SEV14").ToString()
                            txtCost_SEV15U.Text = dst.Tables(0).Rows(i)("SEV15").ToString()
                            txtCost_SEV16U.Text = dst.Tables(0).Rows(i)("SEV16").ToString()
                            txtCost_SEV17U.Text = dst.Tables(0).Rows(i)("SEV17").ToString()
                            txtCost_SEV18U.Text = dst.Tables(0).Rows(i)("SEV18").ToString()
                            txtCost_SEV19U.Text = dst.Tables(0).Rows(i)("SEV19").ToString()
                        End If

                    Next i

                    ' The total-cost option is selected when the first sum box reads zero but the
                    ' second does not, for example 0 and 1500. CDbl needs both boxes to hold
                    ' numeric text at this point.
                    If CDbl(txtCost_SUMSALL.Text) = 0 And CDbl(txtCost_SUMSALL_1.Text) <> 0 Then
                        rdTotalCost.Checked = True
                    End If

                End If
            Else

            End If

            ' Right-specific buttons are toggled by comparing the discharge date string with a
            ' fixed value. The comparison is by string, so it orders correctly only when both
            ' strings share the same digit layout. Rights other than UCS and SSS leave both
            ' buttons as they were.
            If cboMainInscl.Right_id = "UCS" Then
                If Common.clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                    cmdFindIcuVisible(True)
                Else
                    cmdFindIcuVisible(False)
                End If
            End If

            If cboMainInscl.Right_id = "SSS" Then
                If Common.clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                    cmdFindDrugVisible(True)
                Else
                    cmdFindDrugVisible(False)
                End If
            End If

        Catch ex As Exception
            ' A failure at any step shows the full exception text and leaves the form holding
            ' whatever was filled before the error.
            MessageBox.Show(ex.ToString)

        End Try

    End Function

End Class
