' Loads one stored record, keyed by id, back into the inpatient registration form for viewing.
' search12F resets the form, then pulls the registration row and each related table from
' Lc_Business in turn: diagnoses, procedures, charge items, accident and emergency data, ADP,
' leave days and drugs. Later steps read state set by earlier ones, chiefly the insurance right on
' cboMainInscl and the discharge date in dateDsc. The hasNoInvoice flag from the charge loop
' decides whether drug totals are loaded. The form ends with save and cancel disabled until the
' user chooses to add or edit.
Imports System.Data.SqlClient
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.DataAccess
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class frmRegis_IPD
    Inherits PatientForm

    ''' <summary>
    ''' Overrides the base form's search. The form is reset and put in "add" mode with no claim
    ''' number before loading, so nothing from a previous record survives. If no registration row is
    ''' found the form stays cleared, but the ICU and drug button visibility and the command buttons
    ''' are still set. Any exception not caught by an inner handler is shown in full and abandons
    ''' the rest of the load.
    ''' </summary>
    Public Overrides Sub search12F(ByVal id As String)
        Dim dtRegis As DataTable = Nothing
        Try
            LockCtrl()
            CleardataControl()
            ClsVariableShare.WinApp_ModeSave = "add"
            ClsVariableShare.WinApp_ClaimNo = ""
            'Fill Data to Form
            dtRegis = ClsBusiness.Lc_Business.FnTable12RegisterData(id)
            If dtRegis.Rows.Count <> 0 Then
                Dim dtrow As DataRow = dtRegis.Rows(0)

                txtHN.Text = dtrow("HN").ToString()
                txtAN.Text = dtrow("AN").ToString()
                Dim idtype As String = dtrow("IDTYPE").ToString()
                ' An empty id type defaults to "1". Type "1" puts PID into the ID card box and any
                ' other type puts it into the other-card box.
                If idtype.Trim = "" Then idtype = "1"
                Helper.SetComboBoxByString(cboIdType, idtype, 0)
                If idtype = "1" Then
                    txtID_Card.Text = dtrow("PID").ToString()
                Else
                    txtOtherCard.Text = dtrow("PID").ToString()
                End If
                Dim strfullname As String = dtrow("NAMEPAT").ToString()
                Dim strTitle As String = ""
                ' NAMEPAT is split at its first space into first and last name, and a comma in the
                ' remainder separates a title: "First Last,T" gives first "First", last "Last" and
                ' title "T". A name without a space sets nothing here, and only the piece after
                ' the first comma is taken as the title.
                If strfullname.Trim <> "" Then
                    Dim i As Object = strfullname.IndexOf(" ")
                    If i > -1 Then
                        txtFname.Text = strfullname.Substring(0, i)
                        txtLname.Text = strfullname.Substring(i + 1)
                        If txtLname.Text.IndexOf(",") <> -1 Then
                            strTitle = txtLname.Text.Split(",")(1)
                            txtLname.Text = txtLname.Text.Split(",")(0)
                        End If
                    End If
                End If
                ' Separate FNAME, LNAME and TITLE columns, when not empty, override whatever the
                ' parsing of NAMEPAT produced.
                If dtrow("FNAME").ToString <> "" Then
                    txtFname.Text = dtrow("FNAME").ToString
                End If
                If dtrow("LNAME").ToString <> "" Then
                    txtLname.Text = dtrow("LNAME").ToString
                End If
                If dtrow("TITLE").ToString <> "" Then
                    strTitle = dtrow("TITLE").ToString
                End If
                ' StrofDate converts the stored date string, and clearing IsNullDate makes the
                ' date control display the value instead of showing empty.
                If dtrow("DOB").ToString.Trim <> "" Then
                    dateBirth.Value = StrofDate(dtrow("DOB").ToString())
                    If dateBirth.IsNullDate Then dateBirth.IsNullDate = False
                End If
                ' Sex picks a default title index: 0 for "1" and 1 for "2". The title string
                ' checked next overrides it when it matches a known value, and none of those cases
                ' selects index 1.
                If dtrow("SEX").ToString() = "1" Then
                    txtSex.Text = "ชาย"
                    cboTitle_Name.SelectedIndex = 0
                ElseIf dtrow("SEX").ToString() = "2" Then
                    txtSex.Text = "หญิง"
                    cboTitle_Name.SelectedIndex = 1
                End If
                Select Case strTitle
                    Case "ด.ช.", "ดช."
                        cboTitle_Name.SelectedIndex = 0
                    Case "นาย"
                        cboTitle_Name.SelectedIndex = 2
                    Case "นางสาว", "นส.", "น.ส."
                        cboTitle_Name.SelectedIndex = 3
                    Case "นาง"
                        cboTitle_Name.SelectedIndex = 4
                End Select
                txtKgm.Text = dtrow("WEIGHT").ToString()
                ''----------------------------------------------------------------
                For i As Integer = 0 To cboStatus.Items.Count - 1
                    If cboStatus.Items(i)(1) = dtrow("MARRY_STATUS").ToString Then
                        cboStatus.SelectedIndex = i
                        Exit For
                    End If
                Next
                ' Empty, "99" and "099" all select "099". Any other value is parsed as an integer
                ' and zero-padded to three digits, so "7" selects "007". A non-numeric value
                ' throws to the outer handler.
                If dtrow("NATIONS").ToString() = "" Or dtrow("NATIONS").ToString() = "99" Or dtrow("NATIONS").ToString() = "099" Then
                    cboNation.SelectedValue = "099"
                Else
                    If dtrow("NATIONS").ToString <> "" Then
                        cboNation.SelectedValue = CInt(dtrow("NATIONS").ToString()).ToString("000")
                    Else
                        cboNation.SelectedValue = "000"
                    End If
                End If
                ' FindString matches by prefix on the mapped occupation text. When nothing
                ' matches, the first item is selected instead of leaving the combo empty.
                cboOccupa.SelectedIndex = cboOccupa.FindString(MappingOccupation(dtrow("OCCUPA").ToString()))
                If cboOccupa.SelectedIndex = -1 Then cboOccupa.SelectedIndex = 0

                If Not dtrow("DATEADM").ToString = String.Empty Then
                    dateAdmit.Value = StrofDate(dtrow("DATEADM").ToString())
                    If dateAdmit.IsNullDate Then dateAdmit.IsNullDate = False
                End If
                txtTimeAdmit.Text = dtrow("TIMEADM").ToString()
                ' Age is computed from the birth and admission dates, so both must already be
                ' loaded.
                CalculaBirth(dateBirth.Value, dateAdmit.Value)

                If Not dtrow("DATEDSC").ToString() = String.Empty Then
                    dateDsc.Value = StrofDate(dtrow("DATEDSC").ToString())
                    If dateDsc.IsNullDate Then dateDsc.IsNullDate = False
                End If

                txtTimeDsc.Text = dtrow("TIMEDSC").ToString()
                ' Length of stay is calculated only after the discharge date and time are in
                ' place.
                Cal_LOS()
                ' The right is assigned and the form reconfigured at this point because every
                ' later branch reads Right_id or Right_main.
                cboMainInscl.Right_id = dtrow("INSCL").ToString
                setFormByMaininscl()
                txtHmain.Text = dtrow("Hmain").ToString.Trim

                ' When the hospital lookup grid has rows, its first cell is double-clicked in code
                ' so the first match is picked exactly as a user would pick it.
                If dvgDisplayHmain.RowCount > 0 Then Call dvgDisplayHmain_CellDoubleClick(dvgDisplayHmain, New DataGridViewCellEventArgs(0, 0))
                dvgDisplayHmain.Visible = False '-03/07/2018 Click 
                If dtrow("UUC").ToString = "1" Then
                    rdUUC1.Checked = True
                ElseIf dtrow("UUC").ToString = "2" Then
                    rdUUC2.Checked = True
                End If

                ' Service type "A" selects index 1 only under the UCS right. HTYPE is loaded only
                ' when Right_main is "S".
                If dtrow("SVCTYPE").ToString = "A" And cboMainInscl.Right_id = "UCS" Then cboSVCTYPE.SelectedIndex = 1

                If cboMainInscl.Right_main = "C" Then
                ElseIf cboMainInscl.Right_main = "S" Then
                    cboHtype.SelectedValue = dtrow("HTYPE").ToString
                End If

                txtClaimCode.Text = dtrow("PERMITNO").ToString

                ' The discharge status combo is prepared first and then selected by prefix match
                ' of the stored code, taking the first item whose text starts with it. A blank
                ' code leaves nothing selected, and discharge type below follows the same pattern.
                ManageDischsCbo()
                cboDISCHS.Focus()
                If dtrow("DISCHS").ToString.Trim = "" Then
                    cboDISCHS.SelectedIndex = -1
                Else
                    cboDISCHS.SelectedIndex = cboDISCHS.FindString(dtrow("DISCHS").ToString)
                End If

                ManageDischtCbo()
                If dtrow("DISCHT").ToString.Trim = "" Then
                    cboDISCHT.SelectedIndex = -1
                Else
                    cboDISCHT.SelectedIndex = cboDISCHT.FindString(dtrow("DISCHT").ToString)
                End If

                ' Any refer status other than "0", including an empty one, loads both the
                ' receiving and referring hospital codes and selects the first row of each lookup
                ' grid.
                If Not dtrow("REFER_STATUS").ToString = "0" Then
                    txtHmainRece.Text = dtrow("HMAIN_REFER_IN").ToString
                    If dvgDisplayHmainRece.RowCount > 0 Then Call selectHmainRece(0)
                    txtHmainRef.Text = dtrow("HMAIN_REFER_OUT").ToString
                    If dvgDisplayHmainRef.RowCount > 0 Then Call selectHmainRef(0)
                End If

                ' Subclass "1" fills the principal diagnosis fields. Every other subclass becomes
                ' a list row whose subclass is replaced by a labelled text for values 2 to 5 and
                ' kept as is otherwise. The list is cleared only when diagnosis rows exist.
                dtRegis = ClsBusiness.Lc_Business.FnTable12Diag(id)
                If dtRegis.Rows.Count <> 0 Then
                    Dim arr As String() = Nothing
                    lsvICD101List.Items.Clear()
                    For i As Integer = 0 To CInt(dtRegis.Rows.Count - 1)
                        Dim strSUBCLASS As String = ""
                        Dim strDATETIME_ADMIT As String = ""
                        strSUBCLASS = dtRegis.Rows(i)("SUBCLASS").ToString
                        Dim strDIAG As String = dtRegis.Rows(i)("DIAG").ToString
                        Dim strDESC_TMLT As String = ""
                        strDESC_TMLT = ClsBusiness.Lc_Business.FnNameICD10(strDIAG, Nothing)
                        If strSUBCLASS = "1" Then
                            txtICD10_1.Text = strDIAG
                            dvgDisplayICD10_1.Visible = False
                            txtDoctorCode_ICD10_1.Text = dtRegis.Rows(i)("DRDX").ToString
                            txtNameICD10_1.Text = strDESC_TMLT
                        Else
                            If strSUBCLASS = "2" Then
                                strSUBCLASS = "2 โรคร่วม (Comorbidity)"
                            ElseIf strSUBCLASS = "3" Then
                                strSUBCLASS = "3 โรคแทรกซ้อน (Complication)"
                            ElseIf strSUBCLASS = "4" Then
                                strSUBCLASS = "4 อื่นๆ (Other)"
                            ElseIf strSUBCLASS = "5" Then
                                strSUBCLASS = "5 สาเหตุภายนอก (External cause)"
                            End If
                            ' Each secondary diagnosis row carries the admission date and time
                            ' text as its date column.
                            strDATETIME_ADMIT = dateAdmit.Text & " " & txtTimeAdmit.Text
                            arr = New String() {strDIAG, strDESC_TMLT, strSUBCLASS, dtRegis.Rows(i)("DRDX").ToString, strDATETIME_ADMIT}
                            Dim itm As New ListViewItem(arr)
                            lsvICD101List.Items.Add(itm)
                        End If
                    Next
                End If

                dtRegis = ClsBusiness.Lc_Business.FnTable12Proc(id)
                If dtRegis.Rows.Count <> 0 Then
                    Dim arr As String() = Nothing
                    lsvICDCMList.Items.Clear()
                    For i As Integer = 0 To CInt(dtRegis.Rows.Count - 1)
                        Dim strTIME_OUT As String = ""
                        Dim strTIME_IN As String = ""
                        ' Only the part of the procedure code before the first "+" is used to look
                        ' up its name. A failed lookup leaves the description empty without
                        ' stopping the load.
                        Dim strPRCEDURE As String = dtRegis.Rows(i)("PROCC").ToString
                        Dim strDESC_TML As String = ""
                        Try
                            strDESC_TML = ClsBusiness.Lc_Business.FnNameICDCM(strPRCEDURE.Split("+")(0), Nothing)
                        Catch ex As Exception
                        End Try
                        ' A four-character TIMEIN such as "0930" becomes "09:30", and any other
                        ' length gives no time. The time is appended only when DATEIN converts to
                        ' a non-empty date.
                        If dtRegis.Rows(i)("TIMEIN").ToString.Length = 4 Then
                            strTIME_OUT = Mid(dtRegis.Rows(i)("TIMEIN").ToString, 1, 2) & ":" & Mid(dtRegis.Rows(i)("TIMEIN").ToString, 3, 2)
                        End If
                        strTIME_IN = StrofDate(dtRegis.Rows(i)("DATEIN").ToString)
                        If strTIME_IN <> "" Then
                            strTIME_IN = strTIME_IN & " " & strTIME_OUT
                        End If

                        arr = New String() {strPRCEDURE, strDESC_TML, dtRegis.Rows(i)("DRPROC").ToString, strTIME_IN}
                        Dim itm As New ListViewItem(arr)
                        lsvICDCMList.Items.Add(itm)
                    Next
                End If

                ' Each charge row's code chooses the box for its amount: codes ending in 1 go to
                ' the plain boxes and codes ending in 2 go to the matching U boxes. Some codes
                ' load only for certain rights, and some only when the DateofStr discharge string
                ' is not below a fixed cutoff. That comparison is ordinal on strings, so both
                ' sides must share one digit format. A code not listed sets hasNoInvoice.
                Dim strAMOUNT As String = ""
                Dim SEVTOTAL As String = "0"
                Dim hasNoInvoice As Boolean = False
                dtRegis = ClsBusiness.Lc_Business.FnTable12ServieceItem(id)
                For Each dr As DataRow In dtRegis.Rows
                    strAMOUNT = dr("AMOUNT").ToString
                    Select Case dr("CHRGITEM").ToString
                        Case "11" 'ห้องผ่าตัด ค่าวิสัญญี 
                            ' Codes 11 and 12 fill their boxes only under the UCS right, and other
                            ' rights drop the amount.
                            If cboMainInscl.Right_id = "UCS" Then
                                txtCost_SEV01.Text = strAMOUNT
                            End If
                        Case "31" 'ห้องแลป (ห้องปฏิบัติการทางการแพทย์)
                            ' Codes 31 and 41 load only for Right_main "S", while their
                            ' counterparts 32 and 42 load for every other right. Code 51 loads for
                            ' every right except "C".
                            If cboMainInscl.Right_main = "S" Then
                                txtCost_SEV03.Text = strAMOUNT
                            End If

                        Case "41" 'ยา
                            If cboMainInscl.Right_main = "S" Then
                                txtCost_SEV04.Text = strAMOUNT
                            End If
                        Case "51" 'เวชภัณฑ์
                            If cboMainInscl.Right_main = "C" Then
                            Else
                                txtCost_SEV05.Text = strAMOUNT
                            End If
                        Case "61" 'บริการโลหิต
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25611001" Then
                            Else
                                txtCost_SEV06.Text = strAMOUNT
                            End If
                        Case "71" 'ก้อนเลือด
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25611001" Then
                            Else
                                txtCost_SEV07.Text = strAMOUNT
                            End If
                        Case "81" 'บริการโลหิต
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25631001" Then
                            Else
                                txtCost_SEV08.Text = strAMOUNT
                            End If
                        Case "91" 'อุปกรณ์บำบัดรักษาและวินิจฉัยโรค
                            txtCost_SEV09.Text = strAMOUNT
                        Case "A1" 'ของใช้ทางการพยาบาล
                            txtCost_SEV10.Text = strAMOUNT
                        Case "B1" 'ค่าธรรมเนียมพนักงาน
                            txtCost_SEV11.Text = strAMOUNT
                        Case "C1" 'ค่าใช้ห้อง/เตียง
                            txtCost_SEV12.Text = strAMOUNT
                        Case "D1" 'ค่ากายภาพบำบัด
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25591001" Then
                            Else
                                txtCost_SEV13.Text = strAMOUNT
                            End If
                        Case "E1" 'ค่าบริการทันตกรรม
                            txtCost_SEV14.Text = strAMOUNT
                        Case "F1" 'ค่าบริการห้องผ่าตัด
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25591001" Then
                            Else
                                txtCost_SEV15.Text = strAMOUNT
                            End If
                        Case "G1" 'ค่าตรวจวิเคราะห์ทางรังสี
                            txtCost_SEV16.Text = strAMOUNT
                        Case "H1" 'ค่าตรวจวิเคราะห์ทาง MEDICAL
                            txtCost_SEV17.Text = strAMOUNT
                        Case "I1" 'ค่าเวชศาสตร์นิวเคลียร์
                            txtCost_SEV18.Text = strAMOUNT
                        Case "K1" 'ค่าแพทย์
                            txtCost_CHARGE_RULE.Text = strAMOUNT

                        Case "12" 'ห้องผ่าตัด ค่าวิสัญญี 
                            If cboMainInscl.Right_id = "UCS" Then
                                txtCost_SEV01U.Text = strAMOUNT
                            End If
                        Case "32" 'ห้องแลป (ห้องปฏิบัติการทางการแพทย์)
                            If cboMainInscl.Right_main <> "S" Then
                                txtCost_SEV03U.Text = strAMOUNT
                            End If
                        Case "42" 'ยา
                            If cboMainInscl.Right_main <> "S" Then
                                txtCost_SEV04U.Text = strAMOUNT
                            End If
                        Case "52" 'เวชภัณฑ์
                            If cboMainInscl.Right_main <> "C" Then
                                txtCost_SEV05U.Text = strAMOUNT
                            End If
                        Case "62" 'บริการโลหิต
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25611001" Then
                            Else
                                txtCost_SEV06U.Text = strAMOUNT
                            End If
                        Case "72" 'ก้อนเลือด
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25611001" Then
                            Else
                                txtCost_SEV07U.Text = strAMOUNT
                            End If
                        Case "82" 'บริการโลหิต
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25631001" Then
                            Else
                                txtCost_SEV08U.Text = strAMOUNT
                            End If
                        Case "92" 'อุปกรณ์บำบัดรักษาและวินิจฉัยโรค
                            txtCost_SEV09U.Text = strAMOUNT
                        Case "A2" 'ของใช้ทางการพยาบาล
                            txtCost_SEV10U.Text = strAMOUNT
                        Case "B2" 'ค่าธรรมเนียมพนักงาน
                            txtCost_SEV11U.Text = strAMOUNT
                        Case "C2" 'ค่าใช้ห้อง/เตียง
                            txtCost_SEV12U.Text = strAMOUNT
                        Case "D2" 'ค่ากายภาพบำบัด
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25591001" Then
                            Else
                                txtCost_SEV13U.Text = strAMOUNT
                            End If
                        Case "E2" 'ค่าบริการทันตกรรม
                            txtCost_SEV14U.Text = strAMOUNT
                        Case "F2" 'ค่าบริการห้องผ่าตัด
                            If cboMainInscl.Right_main = "C" Or DateofStr(dateDsc.Text) < "25591001" Then
                            Else
                                txtCost_SEV15U.Text = strAMOUNT
                            End If
                        Case "G2" 'ค่าตรวจวิเคราะห์ทางรังสี
                            txtCost_SEV16U.Text = strAMOUNT
                        Case "H2" 'ค่าตรวจวิเคราะห์ทาง MEDICAL
                            txtCost_SEV17U.Text = strAMOUNT
                        Case "I2" 'ค่าเวชศาสตร์นิวเคลียร์
                            txtCost_SEV18U.Text = strAMOUNT

                        ' Ambulance codes are matched on purpose so they are ignored without
                        ' setting hasNoInvoice.
                        Case "21", "J1", "22", "J2" 'ค่ารถพยาบาล

                        ' "TT" carries the overall total, kept in SEVTOTAL for the no-invoice case
                        ' below. It stays "0" if no such row arrives.
                        Case "TT"
                            SEVTOTAL = strAMOUNT
                        Case "PD" '10
                            txtCost_CHARGE_SELF.Text = strAMOUNT
                        ' Codes "07"/"7" and "08"/"8" add into one box rather than replacing it,
                        ' so rows of 100 and 50 leave 150.
                        Case "07", "7" 'ค่าใช้จ่าย
                            txtCost_CHARGE_RF.Text = CastDbl(txtCost_CHARGE_RF.Text) + CastDbl(strAMOUNT)
                        Case "08", "8" 'ค่าใช้จ่าย
                            txtCost_CHARGE_RF.Text = CastDbl(txtCost_CHARGE_RF.Text) + CastDbl(strAMOUNT)
                        Case Else
                            hasNoInvoice = True
                    End Select

                    ' Once an unlisted code is seen under UCS, the flag stays set, so this runs
                    ' again for every later row. Each time, the total box takes the current
                    ' SEVTOTAL, whole-bill entry is chosen and the itemized panel is cleared, so a
                    ' "TT" row arriving after the unlisted code is still applied. Under any other
                    ' right the flag is reset at once, and unlisted codes have no lasting effect.
                    If hasNoInvoice And cboMainInscl.Right_id = "UCS" Then
                        txtCost_SUMSALL_1.Text = CDbl(SEVTOTAL)
                        rdTotalCost.Checked = True
                        Helper.ClearControl(PanelServiceCost1)
                    Else
                        hasNoInvoice = False
                    End If

                Next

                ' Loads accident, emergency and referral data. Any exception in this block is
                ' swallowed, and loading goes on.
                Try
                    dtRegis = ClsBusiness.Lc_Business.FnTable12AER(id)
                    If dtRegis.Rows.Count > 0 Then
                        dtrow = dtRegis.Rows(0)
                        txtReferCode.Text = dtrow("REFER_NO").ToString
                        Dim pReferCause As String = ""
                        Dim arReferCause As String() = Nothing
                        ' The result is split on "|" and its first four positions are read,
                        ' position k ticking its box only when it holds digit k+1. For example,
                        ' "1||3|" ticks the first and third boxes. Inbound causes use chkRef_1 to
                        ' 4 and outbound causes use chkRef_5 to 8, and fewer than four positions
                        ' raise an error that the block swallows.
                        pReferCause = ConvertReferCause(dtrow("IREFTYPE").ToString)
                        If pReferCause <> "" Then
                            arReferCause = Split(pReferCause, "|")
                            If arReferCause(0) = "1" Then chkRef_1.Checked = True
                            If arReferCause(1) = "2" Then chkRef_2.Checked = True
                            If arReferCause(2) = "3" Then chkRef_3.Checked = True
                            If arReferCause(3) = "4" Then chkRef_4.Checked = True
                        End If
                        pReferCause = ""
                        arReferCause = Nothing
                        pReferCause = ConvertReferCause(dtrow("OREFTYPE").ToString)
                        If pReferCause <> "" Then
                            arReferCause = Split(pReferCause, "|")
                            If arReferCause(0) = "1" Then chkRef_5.Checked = True
                            If arReferCause(1) = "2" Then chkRef_6.Checked = True
                            If arReferCause(2) = "3" Then chkRef_7.Checked = True
                            If arReferCause(3) = "4" Then chkRef_8.Checked = True
                        End If

                        ' UCAE "E" marks an emergency, with EMTYPE 1 to 3 picking the radio
                        ' button. "A" marks an accident with its date, time and type: "B" ticks
                        ' both type boxes, while "V" or "O" ticks only its own box.
                        If dtrow("UCAE").ToString.Trim = "E" Then
                            ChkEmergency.Checked = True
                            If dtrow("EMTYPE").ToString = "1" Then
                                rdDEMAND_CLAIM_IPD_1.Checked = True
                            ElseIf dtrow("EMTYPE").ToString = "2" Then
                                rdDEMAND_CLAIM_IPD_2.Checked = True
                            ElseIf dtrow("EMTYPE").ToString = "3" Then
                                rdDEMAND_CLAIM_IPD_3.Checked = True
                            End If

                        ElseIf dtrow("UCAE").ToString.Trim = "A" Then
                            ChkAccident.Checked = True
                            DateAEdate.Text = StrofDate(dtrow("AEDATE").ToString)
                            ' The null flag is cleared only when AEDATE is non-empty, so a blank
                            ' date stays shown as empty.
                            If Not dtrow("AEDATE").ToString = "" Then DateAEdate.IsNullDate = False
                            txtAEtime.Text = dtrow("AETIME").ToString
                            If dtrow("AETYPE").ToString = "B" Then
                                chkAEtype_V.Checked = True
                                chkAEtype_O.Checked = True
                            ElseIf dtrow("AETYPE").ToString = "V" Then
                                chkAEtype_V.Checked = True
                                chkAEtype_O.Checked = False
                            ElseIf dtrow("AETYPE").ToString = "O" Then
                                chkAEtype_V.Checked = False
                                chkAEtype_O.Checked = True
                            End If

                        End If

                        ' Alert status, date and time load only for Right_main "S" and only when
                        ' the accident or emergency box was ticked just above.
                        If cboMainInscl.Right_main = "S" And (ChkAccident.Checked Or ChkEmergency.Checked) Then
                            cboAeStatus.SelectedValue = dtrow("AESTATUS").ToString
                            dateAeNoticeDate.Text = StrofDate(dtrow("DALERT").ToString)
                            If Not dtrow("DALERT").ToString = "" Then dateAeNoticeDate.IsNullDate = False
                            txtAeNoticeTime.Text = dtrow("TALERT").ToString
                        End If

                    End If
                Catch
                End Try

                Try
                    ' ADP rows are handed to searchADP. A failure is reported, but the load
                    ' continues.
                    dtRegis = ClsBusiness.Lc_Business.FnTable12ADP(id)
                    If dtRegis.Rows.Count > 0 Then
                        searchADP(dtRegis)
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

                ' Leave days are built as items in a throwaway ListView and then copied into the
                ' lviLeaveDay array, sized to the row count. Dates go through StrofDate and CDate,
                ' so an unparseable date throws to the outer handler and stops the rest of the
                ' load.
                dtRegis = ClsBusiness.Lc_Business.FnTable12LVD(id)
                If dtRegis.Rows.Count > 0 Then
                    Dim lsv As New ListView
                    For Each drw As DataRow In dtRegis.Rows
                        Dim objLeave As New Leaveday()
                        objLeave.SEQ = drw("SEQLVD").ToString
                        objLeave.DATEOUT = CDate(StrofDate(drw("DATEOUT").ToString())).ToShortDateString()
                        objLeave.TIMEOUT = drw("TIMEOUT").ToString
                        ' Four-character times get a colon inserted, so "1430" becomes "14:30".
                        ' Any other length becomes "00:00".
                        If objLeave.TIMEOUT.Length = 4 Then
                            objLeave.TIMEOUT = objLeave.TIMEOUT.Insert(2, ":")
                        Else
                            objLeave.TIMEOUT = "00:00"
                        End If
                        objLeave.DATEIN = CDate(StrofDate(drw("DATEIN").ToString())).ToShortDateString()
                        objLeave.TIMEIN = drw("TIMEIN").ToString
                        If objLeave.TIMEIN.Length = 4 Then
                            objLeave.TIMEIN = objLeave.TIMEIN.Insert(2, ":")
                        Else
                            objLeave.TIMEIN = "00:00"
                        End If
                        objLeave.LEAVEDAY = drw("QTYDAY").ToString
                        lsv.Items.Add(New ListViewItem(New String() {objLeave.DATEOUT, objLeave.TIMEOUT, objLeave.DATEIN, objLeave.TIMEIN, objLeave.LEAVEDAY}))
                        ' Leave days accumulate onto the box's existing value, so rows of 2 and 3
                        ' add 5.
                        txtLeaveDay.Text = CastInt(txtLeaveDay.Text) + CastInt(objLeave.LEAVEDAY)
                    Next
                    ReDim lviLeaveDay(lsv.Items.Count - 1)
                    lsv.Items.CopyTo(lviLeaveDay, 0)
                End If


                ' Drug totals are skipped whenever hasNoInvoice survived the charge loop, which
                ' can happen only under UCS. Otherwise, for Right_main "C" or UCS, searchDrugDbf
                ' loads the drug rows and the sums are read from EclaimModule.dtDrug, so that call
                ' must come first. Category '2' rows fill the SEV03 pair and all others, a null
                ' category counted as 3, fill the SEV04 pair, overwriting amounts set by the
                ' charge loop.
                Try
                    If hasNoInvoice Then
                    ElseIf cboMainInscl.Right_main = "C" Or cboMainInscl.Right_id = "UCS" Then
                        dtRegis = ClsBusiness.Lc_Business.FnTable12DRU(id)
                        If dtRegis.Rows.Count > 0 Then
                            Call searchDrugDbf(dtRegis, dateDsc.Value)
                            txtCost_SEV03.Text = EclaimModule.dtDrug.Sum("TOTPAY1", "category='2'")
                            txtCost_SEV03U.Text = EclaimModule.dtDrug.Sum("TOTCOPAY", "category='2'")
                            txtCost_SEV04.Text = EclaimModule.dtDrug.Sum("TOTPAY1", "isnull(category,3)<>'2'")
                            txtCost_SEV04U.Text = EclaimModule.dtDrug.Sum("TOTCOPAY", "isnull(category,3)<>'2'")
                        End If

                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If

            'ทั้ง 2 เงื่อนไข
            If cboMainInscl.Right_id = "UCS" Then
                ' The ICU search button shows for UCS, and the drug search button for SSS, only
                ' when the discharge date string is not below the cutoff. These checks run even
                ' when no registration row was found.
                If DateofStr(dateDsc.Text) >= "25630302" Then
                    cmdFindIcuVisible(True)
                Else
                    cmdFindIcuVisible(False)
                End If
            End If
            If cboMainInscl.Right_id = "SSS" Then
                If DateofStr(dateDsc.Text) >= "25630302" Then
                    cmdFindDrugVisible(True)
                Else
                    cmdFindDrugVisible(False)
                End If
            End If
            '/*ทั้ง 2 เงื่อนไข */                           

            cmdAdd.Enabled = True
            ' Buttons end in browse state: add and edit are available, while save and cancel stay
            ' disabled until editing begins.
            cmdEdit.Enabled = True
            cmdSave.Enabled = False
            cmdCancel.Enabled = False

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

End Class
