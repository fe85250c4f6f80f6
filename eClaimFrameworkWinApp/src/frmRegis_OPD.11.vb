' Loads one registered outpatient visit, identified by id, into this registration form. It runs a
' fixed series of business-layer queries: the main register row, then diagnoses, procedures, the
' referral/accident row, a project check, service-item charges, ADP items and drugs, and each
' result fills controls. Two locals, VIP and person_type, are set by the earlier steps and decide
' which set of cost boxes, plain or "orf", the charge and drug amounts land in. The form is
' cleared and put in add mode first. After loading, the buttons are set for viewing and the ICU
' and drug finders are shown or hidden from the right id and admit date.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Mail
Imports System.Security.Permissions
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports ClassLib1
Imports ExpTreeLib


Partial Public Class frmRegis_OPD
    Inherits PatientForm


    ''' <summary>
    ''' Everything runs inside one Try. A failure in any step except the ADP and drug steps, which
    ''' have their own handlers, skips all later steps, including the button setup at the end.
    ''' </summary>
    Public Overrides Sub search12F(ByVal id As String)
        Dim mainRow As DataRow
        Dim dt As DataTable = Nothing
        Try
            Dim i As Integer = 0
            ' LockCtrl is called here, before anything is filled, and again after loading near the
            ' end of the method.
            LockCtrl()
            ' Clearing before filling keeps values from a previously shown record out of controls
            ' this record leaves blank.
            CleardataControl()
            ClsVariableShare.WinApp_ModeSave = "add"
            ClsVariableShare.WinApp_ClaimNo = ""
            ' dt is reused for every query in this method. With no register row, all the loading
            ' is skipped and only the checks and button setup after the If still run.
            dt = ClsBusiness.Lc_Business.FnTable12RegisterData(id)
            ' VIP selects the "orf" cost boxes in the service-item and drug steps. person_type is
            ' later compared with "9" to gate several of those boxes. Both can be changed by the
            ' person_type column, the AE lookup and the project check, in that order.
            Dim VIP As Boolean = False
            Dim person_type As String = ""
            If (dt.Rows.Count <> 0) Then


                mainRow = dt.Rows(0)
                txtHN.Text = mainRow("HN").ToString()
                ' opdseq is a form-level field rather than a local, so the row's SEQ stays
                ' available to other members of the form.
                opdseq = mainRow("SEQ").ToString()
                Dim idtype As String = mainRow("IDTYPE").ToString()
                ' A blank IDTYPE is treated as "1". That both selects the combo entry and routes
                ' PID into txtID_Card instead of txtOtherCard.
                If idtype.Trim = "" Then
                    idtype = "1"
                End If
                Helper.SetComboBoxByString(cboIdType, idtype, 0)

                If idtype = "1" Then
                    txtID_Card.Text = mainRow("PID").ToString
                Else
                    txtOtherCard.Text = mainRow("PID").ToString
                End If
                ' NAMEPAT is split at its first space: the part before it becomes the first name,
                ' the rest the last name. If the rest contains a comma, the text after the first
                ' comma becomes the title and the text before it the last name. For example, "AAA
                ' BBB,CCC" gives first "AAA", last "BBB", title "CCC".
                Dim strName As String = mainRow("NAMEPAT").ToString()
                Dim strTitle As String = ""
                If strName.Trim <> "" Then
                    ' With no space in NAMEPAT, nothing is parsed, and the name boxes get text
                    ' only from the FNAME and LNAME columns below.
                    Dim position As Object = strName.IndexOf(" ")
                    If position > -1 Then
                        txtFname.Text = strName.Substring(0, CInt(position))
                        txtLname.Text = strName.Substring(CInt(position + 1))
                        If txtLname.Text.IndexOf(",") <> -1 Then
                            strTitle = txtLname.Text.Split(",") _
                            (1)
                            txtLname.Text = txtLname.Text.Split(",")(0)
                        End If

                    End If
                End If
                ' Non-empty FNAME, LNAME and TITLE columns override whatever the NAMEPAT parsing
                ' produced, so the separate columns win when both are present.
                If mainRow("FNAME").ToString() <> "" Then
                    txtFname.Text = mainRow("FNAME").ToString

                End If
                If mainRow("LNAME").ToString() <> "" Then
                    txtLname.Text = mainRow("LNAME").ToString()

                End If
                If mainRow("TITLE").ToString() <> "" Then
                    strTitle = mainRow("TITLE").ToString()

                End If
                ' Birth date is set only for a non-blank DOB. The text is converted with StrofDate
                ' before CDate, and IsNullDate is cleared so the picker shows the value.
                If mainRow("DOB").ToString().Trim <> "" Then

                    dateBirth.Value = CDate(clsFunction.StrofDate(mainRow("DOB").ToString()))
                    dateBirth.IsNullDate = False

                End If
                ' SEX "1" writes the male label and selects title index 0. Any other value,
                ' including blank, writes the female label and index 1. The title match below can
                ' then replace this index.
                If mainRow("SEX").ToString = "1" Then
                    CType(Me.txtSex, System.Windows.Forms.TextBox).Text = "ชาย"

                    Me.cboTitle_Name.SelectedIndex = 0
                Else
                    CType(Me.txtSex, System.Windows.Forms.TextBox).Text = "หญิง"
                    Me.cboTitle_Name.SelectedIndex = 1

                End If


                ' Titles match exactly: the boy forms give index 0, Mr gives 2, the three
                ' spellings of Miss give 3 and Mrs gives 4. An unmatched or empty title keeps the
                ' index chosen from SEX.
                Select Case strTitle
                    Case "ด.ช.", "ดช."
                        Me.cboTitle_Name.SelectedIndex = 0
                    Case "นาย"
                        Me.cboTitle_Name.SelectedIndex = 2
                    Case "นางสาว", "นส.", "น.ส."
                        Me.cboTitle_Name.SelectedIndex = 3
                    Case "นาง"
                        Me.cboTitle_Name.SelectedIndex = 4
                End Select

                ' Linear scan comparing column 1 of each status item with MARRY_STATUS. The first
                ' match is selected; with no match, the selection is not changed here.
                For i = 0 To Me.cboStatus.Items.Count - 1

                    If Me.cboStatus.Items(i).Item(1) = mainRow("MARRY_STATUS").ToString() Then
                        cboStatus.SelectedIndex = i
                        Exit For
                    End If

                Next

                ' Blank, "99" and "099" all map to "099". Any other value goes through CInt and is
                ' padded to three digits, so "1" becomes "001" and "66" becomes "066". A
                ' non-numeric value makes CInt throw, which aborts the load through the outer
                ' Catch.
                If mainRow("NATIONS").ToString() = "" Or mainRow("NATIONS").ToString() = "99" Or mainRow("NATIONS").ToString() = "099" Then
                    cboNation.SelectedValue = "099"

                ElseIf mainRow("NATIONS").ToString() <> "" Then
                    cboNation.SelectedValue = CInt(mainRow("NATIONS").ToString()).ToString("000")
                Else
                    cboNation.SelectedValue = "000"
                End If

                ' The occupation code is mapped to text by MappingOccupation, and FindString
                ' selects the first item beginning with that text. If none matches, the first item
                ' is used.
                cboOccupa.SelectedIndex = cboOccupa.FindString(clsFunction.MappingOccupation(mainRow("OCCUPA").ToString()))
                If cboOccupa.SelectedIndex = -1 Then cboOccupa.SelectedIndex = 0

                ' The grid's row count is read after the code is written to txtHmain, so
                ' selectHmain(0) is called only if the grid has at least one row at that point.
                txtHmain.Text = mainRow("Hmain").ToString.Trim
                If dvgDisplayHmain.RowCount > 0 Then
                    selectHmain(0)
                End If

                Dim DrgV4 As String()
                DrgV4 = Nothing


                ' Unlike DOB, DATEADM is converted without a blank check. An empty or invalid
                ' value throws and ends the load in the outer Catch.
                dateAdmit.Value = CDate(clsFunction.StrofDate(mainRow("DATEADM").ToString))
                dateAdmit.IsNullDate = False
                txtTimeAdmit.Text = mainRow("TIMEADM").ToString()
                ' Runs only after both pickers are set, so the calculation sees this record's
                ' admit date and, when DOB was present, its birth date.
                Call CalculaBirth(dateBirth.Value, dateAdmit.Value)

                ' The branches below read Right_main from this same control, and later steps
                ' compare Right_id, so this assignment has to come before them.
                cboMainInscl.Right_id = mainRow("INSCL").ToString()

                ' person_type "3" marks the visit VIP, picks AE index 4, sets person_type to "9"
                ' and ticks refer. The AE lookup and the project check further down can still
                ' change all of these except the refer box.
                If mainRow("person_type").ToString() = "3" Then
                    VIP = True
                    Me.cboAE.SelectedIndex = 4
                    person_type = "9"
                    Me.chkRefer.Checked = True
                End If
                ' UUC values other than "1" and "2" leave both radio buttons as the clear step
                ' left them.
                If mainRow("UUC").ToString() = "1" Then
                    Me.rdUUC1.Checked = True
                ElseIf mainRow("UUC").ToString() = "2" Then
                    Me.rdUUC2.Checked = True
                End If
                ' For Right_main "C", the government fields are filled. The sub-right combos are
                ' set only when DOCNO is non-empty, and filterRelateInscl runs before the two
                ' SelectedValue assignments, so keep that order.
                If cboMainInscl.Right_main = "C" Then
                    GovBox1.Govcode = mainRow("GOVCODE").ToString()
                    GovBox1.Govname = mainRow("GOVNAME").ToString()
                    txtDocno.Text = mainRow("DOCNO").ToString

                    txtPid2.Text = mainRow("OWNRIGHTPID").ToString
                    txtOwnName.Text = mainRow("OWNNAME").ToString
                    If txtDocno.Text <> "" Then
                        filterRelateInscl()
                        cboInscl.SelectedValue = mainRow("SUBINSCL").ToString
                        cboRelateInscl.SelectedValue = mainRow("RELATE_INSCL").ToString

                    End If

                ElseIf cboMainInscl.Right_main = "S" Then

                    cboHtype.SelectedValue = mainRow("HTYPE").ToString
                End If
                txtClaimCode.Text = mainRow("PERMITNO").ToString()
                ' Refer status "1" fills both the receiving and the referring hospital codes. Each
                ' lookup grid is used only if it has rows after its code is written.
                If mainRow("REFER_STATUS").ToString = "1" Then
                    chkRefer.Checked = True
                    txtHmainRece.Text = mainRow("HMAIN_REFER_IN").ToString
                    If dvgDisplayHmainRece.RowCount > 0 Then selectHmainRece(0)
                    txtHmainRef.Text = mainRow("HMAIN_REFER_OUT").ToString
                    If dvgDisplayHmainRef.RowCount > 0 Then selectHmainRef(0)
                End If

                'โรค
                dt = ClsBusiness.Lc_Business.FnTable12Diag(id)
                ' The diagnosis list is cleared only when diagnosis rows exist. With none, it
                ' keeps whatever the earlier clear left in it.
                If dt.Rows.Count <> 0 Then
                    Dim ICDV10 As String()
                    ICDV10 = Nothing
                    lsvICD101List.Items.Clear()
                    For i = 0 To dt.Rows.Count - 1
                        Dim itms As String = ""
                        Dim SubIcd10 As String = ""
                        SubIcd10 = dt.Rows(i)("SUBCLASS").ToString
                        Dim txt As String = dt.Rows(i)("DIAG").ToString
                        Dim txt_des As String = ""
                        txt_des = ClsBusiness.Lc_Business.FnNameICD10(txt, Nothing)
                        ' Subclass "1" is the principal diagnosis and goes into the dedicated
                        ' ICD10_1 boxes, not the list. Subclasses 2 to 5 get a descriptive label,
                        ' and any other value is shown raw in the list.
                        If SubIcd10 = "1" Then
                            Me.txtICD10_1.Text = txt
                            Me.dvgDisplayICD10_1.Visible = False
                            Me.txtDoctorCode_ICD10_1.Text = dt.Rows(i)("DRDX").ToString
                            Me.txtNameICD10_1.Text = txt_des
                        Else
                            If SubIcd10 = "2" Then
                                SubIcd10 = "2 โรคร่วม (Comorbidity)"
                            ElseIf SubIcd10 = "3" Then
                                SubIcd10 = "3 โรคแทรกซ้อน (Complication)"
                            ElseIf SubIcd10 = "4" Then
                                SubIcd10 = "4 อื่นๆ (Other)"
                            ElseIf SubIcd10 = "5" Then
                                SubIcd10 = "5 สาเหตุภายนอก (External cause)"
                            End If
                            ' Every list row is stamped with the visit's admit date and time, not
                            ' a per-diagnosis time. The columns are code, name, subclass label,
                            ' doctor and that stamp.
                            itms = dateAdmit.Text & " " & Me.txtTimeAdmit.Text
                            ICDV10 = New String() {txt, txt_des, SubIcd10, dt.Rows(i)("DRDX").ToString, itms}


                            Dim lts As ListViewItem = New ListViewItem(ICDV10)
                            lsvICD101List.Items.Add(lts)
                        End If
                    Next
                End If

                'หัตถการ
                Dim strDG As String()
                strDG = Nothing
                dt = ClsBusiness.Lc_Business.FnTable12Proc(id)
                If dt.Rows.Count <> 0 Then

                    Me.lsvICDCMList.Items.Clear()

                    ' Each procedure row becomes one list item: code, name, doctor and a combined
                    ' date-time string.
                    For i = 0 To dt.Rows.Count - 1
                        Dim procDateTime As String = ""
                        Dim procTime As String = ""
                        Dim procCode As String = dt.Rows(i)("PROCC").ToString
                        Dim procName As String = ""

                        Try
                            ' Only the part before the first "+" of PROCC is looked up. A failed
                            ' lookup is swallowed and leaves the name empty, so one bad code does
                            ' not stop the other procedures.
                            procName = ClsBusiness.Lc_Business.FnNameICDCM(procCode.Split("+")(0), Nothing)

                        Catch ex As Exception

                        End Try

                        ' Only a 4-character TIMEIN is reformatted, so "0930" becomes "09:30". Any
                        ' other length gives an empty time, and a non-empty date then ends with a
                        ' trailing space.
                        If dt.Rows(i)("TIMEIN").ToString.Length = 4 Then
                            procTime = Mid(dt.Rows(i)("TIMEIN").ToString(), 1, 2) & ":" & Mid(dt.Rows(i)("TIMEIN").ToString(), 3, 2)
                        End If
                        procDateTime = clsFunction.StrofDate(dt.Rows(i)("DATEIN").ToString())
                        If procDateTime <> "" Then
                            procDateTime = procDateTime & " " & procTime
                        End If
                        strDG = New String() {procCode, procName, dt.Rows(i)("DRPROC").ToString, procDateTime}
                        Dim procItem As ListViewItem = New ListViewItem(strDG)
                        Me.lsvICDCMList.Items.Add(procItem)

                    Next
                End If
                ''Refer 
                dt = ClsBusiness.Lc_Business.FnTable12AER(id)

                ' Only the first referral/accident row is used.
                If dt.Rows.Count > 0 Then
                    mainRow = dt.Rows(0)
                    txtReferCode.Text = mainRow("REFER_NO").ToString
                    Dim itrc As String = ""
                    Dim arrrc As String() = Nothing
                    ' ConvertReferCause is expected to return four "|"-separated slots, where slot
                    ' k holds the digit k when that cause applies. For example, "1||3|" ticks
                    ' chkRef_1 and chkRef_3. A non-empty result with fewer than four slots throws
                    ' on the index.
                    itrc = clsFunction.ConvertReferCause(mainRow("IREFTYPE").ToString)
                    If itrc <> "" Then
                        arrrc = Split(itrc, "|")
                        If arrrc(0) = "1" Then
                            Me.chkRef_1.Checked = True
                        End If
                        If arrrc(1) = "2" Then
                            Me.chkRef_2.Checked = True
                        End If
                        If arrrc(2) = "3" Then
                            Me.chkRef_3.Checked = True
                        End If
                        If arrrc(3) = "4" Then
                            Me.chkRef_4.Checked = True
                        End If
                    End If
                    Dim otrc As String = ""
                    Dim oarrrc As String() = Nothing
                    ' Same slot layout as the inbound causes, but mapped onto chkRef_5 to
                    ' chkRef_8.
                    otrc = clsFunction.ConvertReferCause(mainRow("OREFTYPE").ToString)
                    If otrc <> "" Then
                        oarrrc = Split(otrc, "|")
                        If oarrrc(0) = "1" Then
                            Me.chkRef_5.Checked = True
                        End If
                        If oarrrc(1) = "2" Then
                            Me.chkRef_6.Checked = True
                        End If
                        If oarrrc(2) = "3" Then
                            Me.chkRef_7.Checked = True
                        End If
                        If oarrrc(3) = "4" Then
                            Me.chkRef_8.Checked = True
                        End If
                    End If
                    ' The AE lookup is keyed by the trimmed UCAE code, the admit date in DateofStr
                    ' form and the right id. The row's SEQ is used directly as the combo index,
                    ' and its SVCTYPE replaces person_type.
                    Dim dateinput As String = clsFunction.DateofStr(dateAdmit.Text)
                    Dim dtAE As DataTable = ClsBusiness.Lc_Business.CheckTableDEMAND16FILE(mainRow("UCAE").ToString.Trim, dateinput, cboMainInscl.Right_id)

                    If dtAE.Rows.Count <> 0 Then
                        Me.cboAE.SelectedIndex = CInt(dtAE.Rows(0)("SEQ").ToString)
                        person_type = dtAE.Rows(0)("SVCTYPE").ToString
                        ' OPREFER_MODE "S" or "N" switches the visit to VIP even if the
                        ' person_type column did not.
                        If dtAE.Rows(0)("OPREFER_MODE").ToString = "S" Or dtAE.Rows(0)("OPREFER_MODE").ToString = "N" Then
                            VIP = True
                        End If
                    Else
                        ' With no AE row, the combo is reset to index 0 only for non-VIP visits,
                        ' so index 4 from a person_type of "3" survives.
                        If Not VIP Then
                            Me.cboAE.SelectedIndex = 0
                        End If

                    End If
                End If
                ' Runs whether or not a referral row existed: an OFC visit left at AE index 0 is
                ' moved to index 1.
                If cboMainInscl.Right_id = "OFC" And cboAE.SelectedIndex = 0 Then
                    cboAE.SelectedIndex = 1

                End If

                ' A project row for this visit forces VIP and clears person_type. The orf branch
                ' then runs, but every person_type = "9" case in it is skipped. AE indexes 4 and 5
                ' are also dropped back to 0.
                Dim dtproject As DataTable = ClsBusiness.Lc_Business.chkProjectcode_adp(id, clsFunction.DateofStr(dateAdmit.Text))
                Dim chkspsch_head As Boolean = False
                If dtproject.Rows.Count <> 0 Then
                    If cboAE.SelectedIndex = 4 Or cboAE.SelectedIndex = 5 Then
                        Me.cboAE.SelectedIndex = 0
                    End If
                    person_type = ""
                    VIP = True

                End If

                ''Service Item
                Dim amoun As String = ""
                Dim totpaid As String = "0"
                dt = ClsBusiness.Lc_Business.FnTable12ServieceItem(id)
                ' mainRow is reused as the loop variable, so after this point it no longer holds
                ' the referral row.
                For Each mainRow In dt.Rows
                    person_type = person_type
                    amoun = mainRow("AMOUNT").ToString
                    ' In the non-VIP branch, codes ending in 1 go to txtCost_SEVnn and codes
                    ' ending in 2 to the matching ...U box. Codes not listed are ignored.
                    If VIP = False Then
                        Select Case mainRow("CHRGITEM").ToString
                            Case "11"
                                If cboMainInscl.Right_id = "UCS" Then
                                    Me.txtCost_SEV01.Text = amoun
                                End If
                            Case "31"
                                If cboMainInscl.Right_main = "S" Then Me.txtCost_SEV03.Text = amoun
                            Case "41"
                                If cboMainInscl.Right_main = "S" Then Me.txtCost_SEV04.Text = amoun
                            Case "51"
                                If cboMainInscl.Right_main <> "C" Then Me.txtCost_SEV05.Text = amoun
                            Case "61"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25611001" Then Me.txtCost_SEV06.Text = amoun
                            Case "71"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25611001" Then Me.txtCost_SEV07.Text = amoun
                            Case "81"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25631001" Then Me.txtCost_SEV08.Text = amoun
                            Case "91"
                                Me.txtCost_SEV09.Text = amoun
                            Case "A1"
                                Me.txtCost_SEV10.Text = amoun
                            Case "B1"
                                Me.txtCost_SEV11.Text = amoun
                            Case "C1"
                                Me.txtCost_SEV12.Text = amoun
                            Case "D1"
                                'ตีทับวันแรกที่เริ่ม Auth

                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25591001" Then Me.txtCost_SEV13.Text = amoun
                            Case "E1"
                                Me.txtCost_SEV14.Text = amoun
                            Case "F1"

                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25591001" Then Me.txtCost_SEV15.Text = amoun
                            Case "G1"
                                Me.txtCost_SEV16.Text = amoun
                            Case "H1"
                                Me.txtCost_SEV17.Text = amoun
                            Case "I1"
                                Me.txtCost_SEV18.Text = amoun
                            Case "K1"
                                Me.txtCost_CHARGE_RULE.Text = amoun

                            Case "12"
                                If cboMainInscl.Right_id = "UCS" Then Me.txtCost_SEV01U.Text = amoun
                            Case "32"
                                If cboMainInscl.Right_main <> "S" Then Me.txtCost_SEV03U.Text = amoun
                            Case "42"
                                If cboMainInscl.Right_main <> "S" Then Me.txtCost_SEV04U.Text = amoun
                            Case "52"

                                If cboMainInscl.Right_main <> "C" Then Me.txtCost_SEV05U.Text = amoun
                            Case "62"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25611001" Then Me.txtCost_SEV06U.Text = amoun
                            Case "72"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25611001" Then Me.txtCost_SEV07U.Text = amoun
                            Case "82"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25631001" Then Me.txtCost_SEV08U.Text = amoun
                            Case "92"
                                Me.txtCost_SEV09U.Text = amoun
                            Case "A2"
                                Me.txtCost_SEV10U.Text = amoun
                            Case "B2"
                                Me.txtCost_SEV11U.Text = amoun
                            Case "C2"
                                Me.txtCost_SEV12U.Text = amoun
                            Case "D2"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25591001" Then Me.txtCost_SEV13U.Text = amoun

                            Case "E2"

                                Me.txtCost_SEV14U.Text = amoun
                            Case "F2"
                                'ตีทับวันแรกที่เริ่ม Auth
                                If cboMainInscl.Right_main <> "C" Or clsFunction.DateofStr(dateAdmit.Text) < "25591001" Then Me.txtCost_SEV15U.Text = amoun

                            Case "G2"
                                Me.txtCost_SEV16U.Text = amoun
                            Case "H2"
                                Me.txtCost_SEV17U.Text = amoun
                            Case "I2"
                                Me.txtCost_SEV18U.Text = amoun
                            ' TT goes to the local totpaid and PD to the self-pay box. "07" is
                            ' matched but has no body, so it changes nothing.
                            Case "TT"
                                totpaid = amoun

                            Case "PD"
                                Me.txtCost_CHARGE_SELF.Text = amoun

                            Case "07"

                        End Select

                    Else
                        ' In the VIP branch, amounts go into the "orf" boxes. For 51, 61, A1, D1
                        ' and E1 and their 2-suffixed pairs, the box and its chk_sev...orf field
                        ' are set only when person_type is "9", which comes from the person_type
                        ' column or from the AE row's SVCTYPE.
                        Select Case mainRow("CHRGITEM").ToString
                            Case "11"

                                Me.txtCost_SEV01orf.Text = amoun
                            Case "51"
                                If person_type = "9" Then
                                    Me.txtCost_SEV05orf.Text = amoun
                                    chk_sev05orf = True
                                End If
                            Case "61"
                                If person_type = "9" Then
                                    Me.txtCost_SEV06orf.Text = amoun
                                    chk_sev06orf = True
                                End If
                            Case "A1"
                                If person_type = "9" Then
                                    Me.txtCost_SEV10orf.Text = amoun
                                    chk_sev10orf = True
                                End If

                            Case "D1"
                                If person_type = "9" Then
                                    Me.txtCost_SEV13orf.Text = amoun
                                    chk_sev13orf = True
                                End If
                            Case "E1"
                                If person_type = "9" Then
                                    Me.txtCost_SEV14orf.Text = amoun
                                    chk_sev14orf = True
                                End If
                            Case "F1"
                                Me.txtCost_SEV15orf.Text = amoun
                            Case "G1"
                                Me.txtCost_SEV16orf.Text = amoun
                            Case "H1"
                                Me.txtCost_SEV17orf.Text = amoun
                            Case "K1"
                                Me.txtCost_CHARGE_RULEorf.Text = amoun

                            Case "12"
                                Me.txtCost_SEV01Uorf.Text = amoun
                            Case "52"

                                If person_type = "9" Then
                                    Me.txtCost_SEV05Uorf.Text = amoun
                                    chk_sev05uorf = True
                                End If
                            Case "62"

                                If person_type = "9" Then
                                    Me.txtCost_SEV06Uorf.Text = amoun
                                    chk_sev06uorf = True
                                End If
                            Case "A2"

                                If person_type = "9" Then
                                    Me.txtCost_SEV10Uorf.Text = amoun
                                    chk_sev10uorf = True
                                End If
                            Case "D2"

                                If person_type = "9" Then
                                    Me.txtCost_SEV13Uorf.Text = amoun
                                    chk_sev13uorf = True
                                End If

                            Case "E2"

                                If person_type = "9" Then
                                    Me.txtCost_SEV14Uorf.Text = amoun
                                    chk_sev14uorf = True
                                End If
                            Case "F2"
                                Me.txtCost_SEV15Uorf.Text = amoun
                            Case "G2"

                                Me.txtCost_SEV16Uorf.Text = amoun
                            Case "H2"
                                Me.txtCost_SEV17Uorf.Text = amoun
                            Case "TT"
                                totpaid = amoun
                            Case "PD"
                                Me.txtCost_CHARGE_SELForf.Text = amoun

                        End Select
                    End If

                Next

                'ADP
                Try
                    ' ADP rows are passed with the admit date in DateofStr form and the visit id.
                    dt = ClsBusiness.Lc_Business.FnTable12ADP(id)
                    ' ADP failures are shown, but the drug and button steps still run.
                    If dt.Rows.Count > 0 Then Me.searchADP(dt, clsFunction.DateofStr(dateAdmit.Text), id)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try

                'Drug
                Try
                    ' Drugs load only for VIP visits, Right_main "C" or UCS. Any other visit
                    ' leaves the drug cost boxes untouched.
                    If VIP = True Or cboMainInscl.Right_main = "C" Or cboMainInscl.Right_id = "UCS" Then
                        Dim amtadr As Decimal = 0
                        Dim amtADR_UC As Decimal = 0
                        Dim amtDrug As Decimal = 0
                        Dim amtDrug_UC As Decimal = 0
                        Dim i_tmp As Integer = 0

                        dt = ClsBusiness.Lc_Business.FnTable12DRU(id)
                        If dt.Rows.Count > 0 Then

                            ' The sums below read EclaimModule.dtDrug after searchDrugDbf(dt,
                            ' admit date), so they depend on that call having filled the shared
                            ' table for this visit.
                            Me.searchDrugDbf(dt, dateAdmit.Value)
                            If VIP = True Then
                                ' TOTPAY1 and TOTCOPAY are split by category: '2' feeds SEV03, and
                                ' everything else feeds SEV04. isnull(category,3) puts rows with a
                                ' null category in the SEV04 group instead of dropping them.
                                CType(txtCost_SEV03orf, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTPAY1", "category='2'")
                                CType(txtCost_SEV03Uorf, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTCOPAY", "category='2'")
                                CType(txtCost_SEV04orf, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTPAY1", "isnull(category,3)<>'2'")
                                CType(txtCost_SEV04Uorf, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTCOPAY", "isnull(category,3)<>'2'")
                            Else
                                CType(txtCost_SEV03, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTPAY1", "category='2'")
                                CType(txtCost_SEV03U, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTCOPAY", "category='2'")
                                CType(txtCost_SEV04, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTPAY1", "isnull(category,3)<>'2'")
                                CType(txtCost_SEV04U, Components._eClaim_TextBox).Text = EclaimModule.dtDrug.Sum("TOTCOPAY", "isnull(category,3)<>'2'")
                            End If
                        End If

                    End If
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try


            Else
            End If
            ' These steps run even when no register row was found.
            checkORF = True
            CheckPAGE()
            ' The orf total is compared as text, so only the exact string "0.00" skips
            ' Check_specialdiag. The orf panel must also be enabled.
            If txtCost_SUMSALLorf.Text <> "0.00" And PanelServiceCostorf.Enabled Then

                Me.Check_specialdiag()
            End If


            LockCtrl()
            ' These button states present the loaded record for viewing: Add, Edit and Cancel are
            ' on, Save is off until editing starts.
            cmdAdd.Enabled = True
            cmdEdit.Enabled = True
            cmdSave.Enabled = False
            cmdCancel.Enabled = True
            ' For UCS, the ICU finder is shown only when the admit date string sorts at or above
            ' the constant. Rights other than UCS and SSS leave both finders as they were.
            If cboMainInscl.Right_id = "UCS" Then
                If clsFunction.DateofStr(dateAdmit.Text) >= "25630302" Then
                    cmdFindIcuVisible(True)
                Else
                    cmdFindIcuVisible(False)
                End If

            End If

            ' For SSS, the same date test drives both the ICU finder and the drug finder together.
            If cboMainInscl.Right_id = "SSS" Then
                If clsFunction.DateofStr(dateAdmit.Text) >= "25630302" Then
                    cmdFindIcuVisible(True)
                    cmdFindDrugVisible(True)

                Else
                    cmdFindIcuVisible(False)
                    cmdFindDrugVisible(False)
                End If
            End If

        Catch ex As Exception
            ' The full exception text is shown. Whatever followed the failing step, including the
            ' button setup, has not run.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
End Class
