' Loads a saved outpatient claim into the registration form. It reads the register row through
' ClsBusiness.Lc_Business, then pulls diagnoses, procedures, HC cost lines, CA and radio lists,
' heart items, leukemia data, PPCom entries and service-item costs for the same claim number. The
' controls are locked and cleared first. Fields are then filled in an order where later lookups
' read values already placed on the form, such as the admit date and the main right in
' cboMainInscl. A local flag, FlagHc, is raised by several register and lookup values and later
' decides the refer checkbox and which set of service-cost boxes receives the amounts.
Imports System.Data.SqlClient
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports System.Drawing.Printing


Partial Public Class frmRegis_OPD
    Inherits PatientForm



    ''' <summary>
    ''' Fills the whole OPD form from the saved claim strClaimNo and sets which buttons and
    ''' panels are available. Returns True when the claim is loaded, and False otherwise.
    ''' </summary>
    Public Overrides Function SearchReg(ByVal strClaimNo As String) As Boolean

        ' Both calls run before the lookup, so they also run when the claim is not found and the
        ' method returns False.
        Call LockCtrl()
        Call CleardataControl()
        Dim ds As New DataSet

        ' Any exception is caught below and shown in a message box. The result then stays at its
        ' default False, because SearchReg is set to True only as the last step.
        Try
            Dim dr As DataRow
            ' FlagHc becomes True in three cases: SVCTYPE is "9", the demand lookup returns
            ' OPREFER_MODE "S" or "N", or the chosen project code is found by
            ' chkProjectcode_oprefer. Nothing sets it back to False.
            Dim FlagHc As Boolean = False
            Dim l As Integer = 0

            ' Row 0 of table 0 is taken as the claim's register row. A non-zero row count converts
            ' to True in the If below, and zero rows skip the whole load.
            ds = ClsBusiness.Lc_Business.FnTableRegisterData(strClaimNo, "")
            If ds.Tables(0).Rows.Count Then

                ' Only Add stays available after loading, though Edit may be re-enabled by the
                ' status check below. The save mode and parent claim number are reset here before
                ' status "3" can set them.
                cmdAdd.Enabled = True
                cmdEdit.Enabled = False
                cmdSave.Enabled = False
                cmdCancel.Enabled = False
                WinApp_ModeSave = ""
                WinApp_ParentClaimNo = ""
                dr = ds.Tables(0).Rows(0)
                Reg = New RegisterData
                Reg.ReadDatarow(dr)
                ' For STATUS "3" the form enters "edit_return" mode with the loaded claim as
                ' parent. Each attachment found on disk has the claim number in its newName
                ' replaced by a run of zeros. The attachment labels are refreshed only in the
                ' other branch.
                If dr("STATUS").ToString = "3" Then
                    WinApp_ModeSave = "edit_return"
                    WinApp_ParentClaimNo = strClaimNo
                    attachment = New List(Of EclaimAttachment)()

                    ' Files are matched by the first five characters of Win_HCODE, an underscore
                    ' and the ECLAIM_NO prefix, e.g. "12345_" & ECLAIM_NO & "*". Win_HCODE must be
                    ' at least five characters long or Substring throws.
                    For Each file As String In IO.Directory.GetFiles(attachPath, _
                                                                     Win_HCODE.Substring(0, 5) & "_" & Reg.ECLAIM_NO + "*")
                        Dim a As New EclaimAttachment(file)
                        a.newName = a.newName.Replace(Reg.ECLAIM_NO, "00000000000")
                        attachment.Add(a)
                    Next
                Else
                    attachment = New List(Of EclaimAttachment)()
                    For Each file As String In IO.Directory.GetFiles(attachPath, _
                                                                     Win_HCODE.Substring(0, 5) & "_" & Reg.ECLAIM_NO + "*")
                        Dim a As New EclaimAttachment(file)
                        attachment.Add(a)
                    Next
                    displayAttachLabel()
                    displayAttachLabel(lblAttachOprefer)
                End If

                ' IndexOfAny returns the first position in STATUS of any character of
                ' editableStatus. Edit is therefore enabled when at least one of those characters
                ' appears.
                If dr("STATUS").ToString().IndexOfAny(editableStatus) > -1 Then
                    cmdEdit.Enabled = True
                End If


                ' An empty MAININSCL clears the selection with -1. Otherwise FindString picks the
                ' first item whose text starts with the code, or -1 when none does.
                If dr("MAININSCL").ToString = "" Then
                    cboMainInscl.SelectedIndex = -1
                Else
                    cboMainInscl.SelectedIndex = cboMainInscl.FindString(dr("MAININSCL").ToString)
                End If


                ' The appeal panel is shown only for SOURCE "A", and only then is APPEAL_TYPE
                ' pushed into cboAppealType.
                pnlAppeal.Visible = dr("SOURCE").ToString = "A"
                If dr("SOURCE").ToString = "A" Then
                    cboAppealType.SelectedValue = dr("APPEAL_TYPE")
                End If


                If dr("SVCTYPE").ToString = "9" Then
                    FlagHc = True
                End If


                Me.txtHN.Text = dr("HN").ToString
                Dim IdTYPE As String = dr("IDTYPE").ToString
                Me.cboIdType.SelectedIndex = cboIdType.FindString(IdTYPE)
                ' An IDTYPE of "1" or empty puts Pid in the ID card box. Any other type sends it
                ' to txtOtherCard, where a Pid made only of thirteen zeros is shown as an empty
                ' box.
                If (IdTYPE = "1" Or IdTYPE = "") Then
                    Me.txtID_Card.Text = dr("Pid").ToString
                Else
                    Dim cid As String = dr("Pid").ToString
                    If (cid.Trim = "0000000000000") Then
                        cid = ""
                    End If
                    Me.txtOtherCard.Text = cid
                End If

                ' DOB is converted only when present. IsNullDate is cleared so the picker shows
                ' the converted value instead of its null state.
                If dr("dob").ToString <> String.Empty Then
                    dateBirth.Value = clsFunction.StrofDate(dr("DOB").ToString)
                    If (dateBirth.IsNullDate) Then
                        dateBirth.IsNullDate = False
                    End If
                End If

                ' SEX "1" selects the first of the two labels; any other value, including empty,
                ' gives the second. That label is read back further down to derive _sex for the
                ' PPCom lookup.
                If (ds.Tables(0).Rows(0)("SEX").ToString = "1") Then
                    txtSex.Text = "ชาย"
                Else
                    txtSex.Text = "หญิง"
                End If

                ' DATEADM is converted without an empty check. dateAdmit.Text is read back below
                ' as the date for the demand, project and PPCom lookups, so it must be set before
                ' them.
                dateAdmit.Value = clsFunction.StrofDate(dr("DATEADM").ToString)
                If (dateAdmit.IsNullDate) Then
                    dateAdmit.IsNullDate = False
                End If

                txtTimeAdmit.Text = dr("TIMEADM").ToString
                Me.txtYear.Text = dr("AGE").ToString
                Me.txtMonth.Text = dr("AGE_MM").ToString
                Me.cboTitle_Name.SelectedIndex = cboTitle_Name.FindString(dr("TITLES").ToString)
                Me.txtFname.Text = dr("Fname").ToString
                Me.txtLname.Text = dr("Lname").ToString
                Me.txtKgm.Text = dr("WEIGHT").ToString
                Me.cboStatus.SelectedValue = dr("MARRY_STATUS").ToString
                Me.cboNation.SelectedValue = dr("NATIONS").ToString
                Me.cboOccupa.SelectedIndex = cboOccupa.FindString(dr("OCCUPA").ToString)
                ' A five-character Hmain is used as the code as it stands; a longer value goes
                ' through clsFunction.getCode.
                Dim strTempMain As String = dr("Hmain").ToString.Trim
                If strTempMain <> "" Then
                    If strTempMain.Length = 5 Then
                        Me.txtHmain.Text = strTempMain
                    Else
                        Me.txtHmain.Text = clsFunction.getCode(strTempMain)
                    End If
                    ' When the Hmain grid holds exactly one row, code, name, province and zone are
                    ' taken from cells 0 to 3 of its current row, and the grid is hidden.
                    If Me.dvgDisplayHmain.RowCount = 1 Then
                        Me.dvgDisplayHmain.Focus()
                        Dim i = Me.dvgDisplayHmain.CurrentRow.Index
                        Me.txtHmain.Text = Me.dvgDisplayHmain.Rows(i).Cells(0).Value.ToString
                        Me.txtHmainName.Text = Me.dvgDisplayHmain.Rows(i).Cells(1).Value.ToString
                        Me.txtProvinceHmain.Text = Me.dvgDisplayHmain.Rows(i).Cells(2).Value.ToString
                        Me.txtHmainZone.Text = Me.dvgDisplayHmain.Rows(i).Cells(3).Value.ToString
                        Me.dvgDisplayHmain.Visible = False
                    Else
                        ' Otherwise the name is the text after the first space of Hmain, e.g.
                        ' "10670 Some Hospital" gives "Some Hospital". With no space, IndexOf
                        ' returns -1 and the whole string is used. Province and zone come from
                        ' PROHMAIN and PROZONE.
                        Me.dvgDisplayHmain.Visible = False
                        l = Len(strTempMain)
                        Me.txtHmainName.Text = strTempMain.Substring(strTempMain.IndexOf(" ") + 1)
                        Me.txtProvinceHmain.Text = dr("PROHMAIN").ToString
                        Me.txtHmainZone.Text = dr("PROZONE").ToString
                    End If

                End If
                ' HCODE feeds both the code box and, through getName, the name box.
                txtHcode.Text = clsFunction.getCode(dr("HCODE").ToString)
                Me.dvgDisplayHcode.Hide()
                txtHcodeName.Text = clsFunction.getName(dr("HCODE").ToString)
                Me.cboHtype.SelectedValue = dr("CONTRACT_TYPE").ToString
                Dim strDemand As String = ""
                Dim ArrDemand() As String = Nothing
                Dim Hiredate As String = ""
                ' Only the part of DEMAND_CLAIM_OPD before the first "|" is used as the demand
                ' key, e.g. "2|x" gives "2".
                strDemand = dr.Item("DEMAND_CLAIM_OPD").ToString.Split("|")(0)
                Hiredate = clsFunction.DateofStr(dateAdmit.Text)
                ' This lookup relies on the admit date and the main right already being on the
                ' form. The right is read from cboMainInscl.Right_id, which was set above.
                Dim dtDemand As DataTable = ClsBusiness.Lc_Business.CheckTableDEMAND_validate(strDemand, Hiredate, cboMainInscl.Right_id)

                If dtDemand.Rows.Count <> 0 Then
                    ' The SEQ text from the first demand row is used directly as the cboAE index,
                    ' after Visual Basic converts it to an integer. When no row matches, index 0
                    ' is selected.
                    cboAE.SelectedIndex = dtDemand.Rows(0)("SEQ").ToString
                    If dtDemand.Rows(0)("OPREFER_MODE").ToString = "S" Or dtDemand.Rows(0)("OPREFER_MODE").ToString = "N" Then
                        FlagHc = True
                    End If

                Else
                    cboAE.SelectedIndex = 0 ' ตรวจสอบยังไม่ได้
                End If

                txtClaimCode.Text = dr("CLAIMCODE").ToString
                Dim Hiredate2 As String = clsFunction.DateofStr(dateAdmit.Text)
                ' The project list is rebuilt for the current right and admit date before PROJCODE
                ' is searched, so the selection must come after this filter.
                Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, Hiredate2)
                cboProjects.SelectedIndex = cboProjects.FindString(dr("PROJCODE").ToString)
                ' The first space-separated token of the selected project text is the code checked
                ' here. Any returned row raises FlagHc.
                Dim dtTemp As DataTable = ClsBusiness.Lc_Business.chkProjectcode_oprefer(cboProjects.Text.Split(" ")(0))
                If dtTemp.Rows.Count Then
                    FlagHc = True
                End If
                ' UUC "1" or "2" checks the matching radio button; other values leave both radios
                ' untouched.
                If dr("UUC").ToString = "1" Then
                    rdUUC1.Checked = True
                ElseIf dr("UUC").ToString = "2" Then
                    rdUUC2.Checked = True
                End If

                Me.txtDocno.Text = dr("DOCNO").ToString

                ' filterRelateInscl runs first, so the saved RELATE_INSCL is matched against
                ' whatever items cboRelateInscl holds after it.
                Call filterRelateInscl()

                Me.GovBox1.Govcode = dr("DEPARTMENT_CODE").ToString
                Me.GovBox1.Govname = dr("DEPARTMENT_NAME").ToString
                Me.txtPid2.Text = dr("OWNRIGHTPID").ToString
                Me.txtOwnName.Text = dr("OWNNAME").ToString
                Me.cboInscl.SelectedValue = dr("INSCL").ToString
                Me.cboRelateInscl.SelectedValue = dr("RELATE_INSCL").ToString
                Me.txtReferCode.Text = dr("REFERCODE").ToString

                ' The refer box is checked either by FlagHc or by REFER_STATUS "1". The refer-in
                ' and refer-out details below load only for REFER_STATUS "1".
                If FlagHc = True Then
                    Me.chkRefer.Checked = True
                End If

                If dr("REFER_STATUS").ToString = "1" Then
                    Me.chkRefer.Checked = True

                    ' Refer-in details load only when HMAIN_REFER_IN is not blank.
                    ' selectHmainRece(0) runs only when its grid has a data source.
                    If dr("HMAIN_REFER_IN").ToString.Trim = "" Then
                    Else
                        Me.txtHmainRece.Text = clsFunction.getCode(dr("HMAIN_REFER_IN").ToString)
                        If Me.dvgDisplayHmainRece.DataSource Is Nothing Then ' Add 20100818
                        Else
                            Call selectHmainRece(0)
                        End If
                        Dim strTempCause As String = ""
                        Dim ArrCause() As String = Nothing
                        strTempCause = dr("REFER_IN_CAUSE").ToString
                        If strTempCause = "" Then
                        Else
                            ' REFER_IN_CAUSE is split on "|" into four slots, each compared with
                            ' its own number. For example, "1||3|" checks chkRef_1 and chkRef_3.
                            ' Fewer than four slots raises an index error, which the Catch turns
                            ' into a False result.
                            ArrCause = Split(strTempCause, "|")
                            If ArrCause(0) = "1" Then
                                Me.chkRef_1.Checked = True
                            End If
                            If ArrCause(1) = "2" Then
                                Me.chkRef_2.Checked = True
                            End If
                            If ArrCause(2) = "3" Then
                                Me.chkRef_3.Checked = True
                            End If
                            If ArrCause(3) = "4" Then
                                Me.chkRef_4.Checked = True
                            End If
                        End If
                    End If
                    ' Refer-out follows the same pattern. The length of the trimmed
                    ' HMAIN_REFER_OUT decides whether anything loads, and REFER_OUT_CAUSE slots 1
                    ' to 4 drive chkRef_5 to chkRef_8.
                    l = Len(dr("HMAIN_REFER_OUT").ToString.Trim)
                    If l = 0 Then
                    Else
                        Me.txtHmainRef.Text = clsFunction.getCode(dr("HMAIN_REFER_OUT").ToString)
                        If Me.dvgDisplayHmainRef.DataSource Is Nothing Then
                        Else
                            Call selectHmainRef(0)
                        End If
                        Dim strTempCause2 As String = ""
                        Dim ArrCause2() As String = Nothing
                        strTempCause2 = dr("REFER_OUT_CAUSE").ToString
                        If (strTempCause2 = "") Then
                        Else
                            ArrCause2 = Split(strTempCause2, "|")
                            If ArrCause2(0) = "1" Then
                                Me.chkRef_5.Checked = True
                            End If
                            If ArrCause2(1) = "2" Then
                                Me.chkRef_6.Checked = True
                            End If
                            If ArrCause2(2) = "3" Then
                                Me.chkRef_7.Checked = True
                            End If
                            If ArrCause2(3) = "4" Then
                                Me.chkRef_8.Checked = True
                            End If
                        End If
                    End If

                End If

                ' ==== tab setup =====
                txtICD10_1.Text = dr("PDX").ToString
                Me.dvgDisplayICD10_1.Visible = False
                txtNameICD10_1.Text = dr("PDX_NAME").ToString
                txtDoctorCode_ICD10_1.Text = dr("PDX_DRDX").ToString
                Me.dvgDisplayDocterICD10_1.Visible = False
                ' Total Cost
                If (dr("SUMS_HC").ToString.IndexOf("|") <> -1) Then
                    ' SUMS_HC is read only when it contains "|", and then its second part is
                    ' shown, e.g. "100|250" gives "250".
                    Me.txtCost_HCU.Text = dr("SUMS_HC").ToString.Split("|")(1)
                End If

                ' SUMS_PPCOM fills both the PPCom total and its cost box.
                Me.txtTotal_PPCom.Text = dr("SUMS_PPCOM").ToString
                Me.txtCost_PPCom.Text = dr("SUMS_PPCOM").ToString

                Me.txtCost_SUMSALL.Text = dr("SUMS_SERVICEITEM").ToString


                ' ==== Load ValidateResult=====
                Call LoadValidateResult(dr("ECLAIM_NO").ToString, dr("TRAN_ID").ToString)

                ' Diagnoses and procedures are loaded by the claim number passed in. The
                ' validation results just above use the row's ECLAIM_NO and TRAN_ID instead.
                Call loadDiag(strClaimNo)


                Call loadProcedure(strClaimNo)
                ' ds is reused for each later query. The register set can be disposed here because
                ' every field needed from its row has already been read.
                ds.Dispose()

                ' ==== M_HC =====
                ds = ClsBusiness.Lc_Business.GetHC(strClaimNo, "")
                Dim Scr06_ADD As Double = 0
                ' dr is reused as the loop variable over HC rows. The branch is chosen by the
                ' first four characters of HC_ID, so an HC_ID shorter than four characters throws.
                For Each dr In ds.Tables(0).Rows
                    Select Case dr("HC_ID").ToString.Substring(0, 4)
                        Case "HC01"
                            Dim ArrUnit() As String = Nothing
                            Dim strUnit As String = ""
                            Dim ArrtempUnit() As String = Nothing
                            ' For HC01, UNIT "-" means a zero cost and no unit boxes. Otherwise
                            ' UNIT holds two "|" parts of the form "a#b": "3#500|2#100" puts 3 and
                            ' 500 in the first two boxes and 2 and 100 in the last two. An empty
                            ' part leaves its pair of boxes unchanged.
                            strUnit = dr("UNIT").ToString


                            If strUnit = "-" Then
                                txtCost_HC01.Text = "0"
                            Else
                                txtCost_HC01.Text = dr("COST").ToString

                                ArrUnit = Split(strUnit, "|")
                                If ArrUnit(0) = "" Then
                                Else
                                    ArrtempUnit = Split(ArrUnit(0), "#")
                                    txtHC01_1.Text = ArrtempUnit(0)
                                    txtHC01_2.Text = ArrtempUnit(1)
                                End If

                                If ArrUnit(1) = "" Then
                                Else
                                    ArrtempUnit = Split(ArrUnit(1), "#")
                                    txtHC01_3.Text = ArrtempUnit(0)
                                    txtHC01_4.Text = ArrtempUnit(1)
                                End If
                            End If

                        Case "HC02"
                            txtCost_HC02.Text = dr("COST").ToString
                        Case "HC03"

                            Scr06_ADD = clsFunction.CastDbl(dr("cost").ToString)

                        ' The box names do not follow the HC codes here: HC04 fills txtCost_HC03,
                        ' HC05 fills txtCost_HC06 and HC06 fills txtCost_HC05.
                        Case "HC04"
                            txtCost_HC03.Text = dr("COST").ToString
                        Case "HC05"
                            cboCMV.SelectedIndex = cboCMV.FindString(dr("UNIT").ToString)
                            txtCost_HC06.Text = dr("COST").ToString
                        Case "HC06"
                            txtCost_HC05.Text = dr("COST").ToString
                        Case "HC07"
                            ' HC07 and HC08 UNIT values need a "#", e.g. "4#20" fills 4 and 20.
                            ' Without it ArrUnit(1) is out of range and the Catch ends the load.
                            Dim ArrUnit() As String = dr("UNIT").ToString.Split("#")
                            txtHC07_1.Text = ArrUnit(0)
                            txtHC07_2.Text = ArrUnit(1)
                            txtCost_HC07.Text = dr("COST").ToString
                        Case "HC08"
                            Dim ArrUnit() As String = dr("UNIT").ToString.Split("#")
                            txtHC08_1.Text = ArrUnit(0)
                            txtHC08_2.Text = ArrUnit(1)
                            txtCost_HC08.Text = dr("COST").ToString
                        Case "HC14"
                            Scr06_ADD = clsFunction.CastDbl(dr("cost").ToString)
                    End Select
                Next
                ' A fresh typed table receives the cabreast rows. Merge with
                ' MissingSchemaAction.Ignore drops any source columns the typed table does not
                ' define.
                dtHC_CA = New EclaimDS.M_HC_CABREASTDataTable
                ds = ClsBusiness.Lc_Business.GetCabreast(strClaimNo)
                dtHC_CA.Merge(ds.Tables(0), False, MissingSchemaAction.Ignore)
                ' Two views over the same table split its rows. Rows whose capcode is not "-", or
                ' is null, go to the CA list; rows with capcode "-" go to the radio list. Edits
                ' through either grid therefore land in dtHC_CA.
                Dim dv1 As DataView = New DataView(dtHC_CA)
                dv1.RowFilter = "capcode <> '-' or capcode is null"
                dgvCAlist.DataSource = dv1

                Dim dv2 As DataView = New DataView(dtHC_CA)
                dv2.RowFilter = "capcode = '-'"
                dgvRadioList.DataSource = dv2
                ' After CalCaCost, column 17 of each CA row is recomputed from column 10 times
                ' column 9 using CastDec.
                CalCaCost()
                For i As Integer = 0 To dgvCAlist.Rows.Count - 1
                    Dim sum As String = dgvCAlist.Rows(i).Cells(17).Value.ToString
                    Dim money As String = dgvCAlist.Rows(i).Cells(10).Value.ToString
                    Dim qty As String = dgvCAlist.Rows(i).Cells(9).Value.ToString

                    sum = clsFunction.CastDec(money) * clsFunction.CastDec(qty).ToString("#,##0.00")

                    dgvCAlist.Rows(i).Cells(17).Value = sum
                Next


                ds.Dispose()
                ds = New DataSet
                ' The OP heart list is rebuilt only when "Table1" of the result has rows. Each
                ' item shows OPHEART_NAME and COST.
                ds = ClsBusiness.Lc_Business.GetHC_OPHEART(strClaimNo)
                If ds.Tables("Table1").Rows.Count <> 0 Then
                    Dim ArrStr() As String = Nothing
                    Dim lvw As ListViewItem
                    lsvOPHeart.Items.Clear()
                    For Each dr In ds.Tables(0).Rows
                        ArrStr = New String() {dr("OPHEART_NAME").ToString, dr("COST").ToString}
                        lvw = New ListViewItem(ArrStr)
                        lsvOPHeart.Items.Add(lvw)
                    Next
                End If

                ' Get OOP for Chemo
                ds = ClsBusiness.Lc_Business.GetHC_LL(strClaimNo)
                ' Leukemia type, protocol and price per cycle are taken from the first row only.
                If (ds.Tables(0).Rows.Count > 0) Then
                    cboLeukemiaType.SelectedValue = ds.Tables(0).Rows(0)("LL_TYPE")
                    cboLeukemiaProtocol.SelectedValue = ds.Tables(0).Rows(0)("PROTOCOLCODE")
                    txtLLPrice.Text = ds.Tables(0).Rows(0)("PRICE_CYCLE")
                End If

                ' Saved PPCom rows are merged into the form's dtPPCom, ignoring columns it does
                ' not define. cboPPP is cleared further down before the choice list is built.
                Dim dtppcom As DataTable = ClsBusiness.Lc_Business.GetPPCOM(strClaimNo)
                dtPPCom.Merge(dtppcom, False, MissingSchemaAction.Ignore)
                For i As Integer = 0 To dgvPPCom.Rows.Count - 1
                    If (dtppcom.Rows(i)("CHILD_DOB").ToString = "") Then
                        cboPPP.Items.Add(dtppcom.Rows(i)("CHILD_DOB").ToString)
                    End If
                Next
                ' List PPCom
                '' sex
                Dim _sex As String
                ' _sex is read back from the label set from SEX above: "1" for the first label and
                ' "2" otherwise.
                If (Me.txtSex.Text = "ชาย") Then
                    _sex = "1"
                Else
                    _sex = "2"
                End If

                ' For a UCS main right where cboAE shows either OP Refer item, only "3 Palliative
                ' Care", "5 DENTAL" and "6 CCS" are offered. Unmatched rows set the panel to
                ' whether the list is already non-empty, so it ends enabled exactly when at least
                ' one of the three was added.
                If (cboMainInscl.Right_id = "UCS") Then


                    Dim dt As DataTable = ClsBusiness.Lc_Business.LkTablePPComs("", Hiredate2, _sex, Nothing)



                    cboPPP.Items.Clear()
                    If (dt.Rows.Count) Then
                        Console.WriteLine(cboAE.SelectedItem.ToString)
                        If (cboAE.SelectedItem.ToString <> "OP Refer ข้ามจังหวัด" And cboAE.SelectedItem.ToString <> "OP Refer ในจังหวัด") Then
                            For i As Integer = 0 To dt.Rows.Count - 1
                                cboPPP.Items.Add(dt.Rows(i)("name1").ToString)
                                PanelPPCOM.Enabled = True
                            Next
                        Else
                            'ถ้าเลือก op refer ซ้ำชั้น ให้โชว์ Pppcom ได้ ทั้ง 3 ตัว
                            For i As Integer = 0 To dt.Rows.Count - 1
                                If (dt.Rows(i)("name1").ToString = "3 Palliative Care") Or (dt.Rows(i)("name1").ToString = "5 DENTAL") Or (dt.Rows(i)("name1").ToString = "6 CCS") Then
                                    cboPPP.Items.Add(dt.Rows(i)("name1").ToString)
                                    PanelPPCOM.Enabled = True
                                Else
                                    PanelPPCOM.Enabled = (cboPPP.Items.Count > 0)

                                End If
                            Next
                        End If
                    Else
                        PanelPPCOM.Enabled = False
                    End If
                    dt.Dispose()
                Else
                    ' For any other right every returned name is offered, and the first one is
                    ' selected.
                    Dim dt As DataTable = ClsBusiness.Lc_Business.LkTablePPComs("", Hiredate2, _sex, Nothing)
                    cboPPP.Items.Clear()
                    If (dt.Rows.Count) Then
                        For i As Integer = 0 To dt.Rows.Count - 1
                            cboPPP.Items.Add(dt.Rows(i)("name1").ToString)
                            cboPPP.SelectedIndex = 0
                            PanelPPCOM.Enabled = True
                        Next
                    Else
                        PanelPPCOM.Enabled = False
                    End If
                    dt.Dispose()
                End If

                ' LoadServiceItem runs before the saved service rows are read, and values from
                ' those rows are then written into the text boxes.
                Call LoadServiceItem()
                ds.Dispose()
                ds = ClsBusiness.Lc_Business.GetServiceItem(strClaimNo, "")
                Dim dsppcom2 As DataTable = ds.Tables(0)
                ' Rows with SERVICETYPE "0" fill the main cost boxes and rows with "1" fill the U
                ' boxes. When FlagHc is True, the "orf" copy of each set is filled instead. Any
                ' other type is ignored, and a later row of the same type overwrites an earlier
                ' one.
                If ds.Tables("Table1").Rows.Count <> 0 Then

                    For x As Integer = 0 To ds.Tables(0).Rows.Count - 1
                        If dsppcom2.Rows(x)("SERVICETYPE").ToString = "0" Then

                            If FlagHc = False Then

                                txtCost_SEV01.Text = dsppcom2.Rows(x)("SEV01").ToString
                                txtCost_SEV02.Text = dsppcom2.Rows(x)("SEV02").ToString
                                txtCost_SEV03.Text = dsppcom2.Rows(x)("SEV03").ToString
                                txtCost_SEV04.Text = dsppcom2.Rows(x)("SEV04").ToString
                                txtCost_SEV05.Text = dsppcom2.Rows(x)("SEV05").ToString
                                txtCost_SEV06.Text = dsppcom2.Rows(x)("SEV06").ToString
                                txtCost_SEV07.Text = dsppcom2.Rows(x)("SEV07").ToString
                                txtCost_SEV08.Text = dsppcom2.Rows(x)("SEV08").ToString
                                txtCost_SEV09.Text = dsppcom2.Rows(x)("SEV09").ToString
                                txtCost_SEV10.Text = dsppcom2.Rows(x)("SEV10").ToString
                                txtCost_SEV11.Text = dsppcom2.Rows(x)("SEV11").ToString
                                txtCost_SEV12.Text = dsppcom2.Rows(x)("SEV12").ToString
                                txtCost_SEV13.Text = dsppcom2.Rows(x)("SEV13").ToString
                                txtCost_SEV14.Text = dsppcom2.Rows(x)("SEV14").ToString
                                txtCost_SEV15.Text = dsppcom2.Rows(x)("SEV15").ToString
                                txtCost_SEV16.Text = dsppcom2.Rows(x)("SEV16").ToString
                                txtCost_SEV17.Text = dsppcom2.Rows(x)("SEV17").ToString
                                txtCost_SEV18.Text = dsppcom2.Rows(x)("SEV18").ToString
                                txtCost_SEV19.Text = dsppcom2.Rows(x)("SEV19").ToString

                                txtCost_CHARGE_SELF.Text = dsppcom2.Rows(x)("CHARGE_SELF").ToString
                                txtCost_CHARGE_RULE.Text = dsppcom2.Rows(x)("CHARGE_RULE").ToString

                                ' txtCost_PP mirrors SEV18 from whichever set was filled.
                                txtCost_PP.Text = txtCost_SEV18.Text
                            Else

                                txtCost_SEV01orf.Text = dsppcom2.Rows(x)("SEV01").ToString
                                txtCost_SEV02orf.Text = dsppcom2.Rows(x)("SEV02").ToString
                                txtCost_SEV03orf.Text = dsppcom2.Rows(x)("SEV03").ToString
                                txtCost_SEV04orf.Text = dsppcom2.Rows(x)("SEV04").ToString
                                txtCost_SEV05orf.Text = dsppcom2.Rows(x)("SEV05").ToString
                                txtCost_SEV06orf.Text = dsppcom2.Rows(x)("SEV06").ToString
                                txtCost_SEV07orf.Text = dsppcom2.Rows(x)("SEV07").ToString
                                txtCost_SEV08orf.Text = dsppcom2.Rows(x)("SEV08").ToString
                                txtCost_SEV09orf.Text = dsppcom2.Rows(x)("SEV09").ToString
                                txtCost_SEV10orf.Text = dsppcom2.Rows(x)("SEV10").ToString
                                txtCost_SEV11orf.Text = dsppcom2.Rows(x)("SEV11").ToString
                                txtCost_SEV12orf.Text = dsppcom2.Rows(x)("SEV12").ToString
                                txtCost_SEV13orf.Text = dsppcom2.Rows(x)("SEV13").ToString
                                txtCost_SEV14orf.Text = dsppcom2.Rows(x)("SEV14").ToString
                                txtCost_SEV15orf.Text = dsppcom2.Rows(x)("SEV15").ToString
                                txtCost_SEV16orf.Text = dsppcom2.Rows(x)("SEV16").ToString
                                txtCost_SEV17orf.Text = dsppcom2.Rows(x)("SEV17").ToString
                                txtCost_SEV18orf.Text = dsppcom2.Rows(x)("SEV18").ToString
                                txtCost_SEV19orf.Text = dsppcom2.Rows(x)("SEV19").ToString

                                txtCost_CHARGE_SELForf.Text = dsppcom2.Rows(x)("CHARGE_SELF").ToString
                                txtCost_CHARGE_RULEorf.Text = dsppcom2.Rows(x)("CHARGE_RULE").ToString

                                txtCost_PP.Text = txtCost_SEV18orf.Text

                            End If


                        ElseIf dsppcom2.Rows(x)("SERVICETYPE").ToString = "1" Then '  ตรง OP Refer ไม่ต้อง Add หัก  
                            If FlagHc = False Then
                                txtCost_SEV01U.Text = dsppcom2.Rows(x)("SEV01").ToString
                                txtCost_SEV02U.Text = dsppcom2.Rows(x)("SEV02").ToString
                                txtCost_SEV03U.Text = dsppcom2.Rows(x)("SEV03").ToString
                                txtCost_SEV04U.Text = dsppcom2.Rows(x)("SEV04").ToString
                                txtCost_SEV05U.Text = dsppcom2.Rows(x)("SEV05").ToString
                                txtCost_SEV06U.Text = dsppcom2.Rows(x)("SEV06").ToString
                                txtCost_SEV07U.Text = dsppcom2.Rows(x)("SEV07").ToString
                                txtCost_SEV08U.Text = dsppcom2.Rows(x)("SEV08").ToString
                                txtCost_SEV09U.Text = dsppcom2.Rows(x)("SEV09").ToString
                                txtCost_SEV10U.Text = dsppcom2.Rows(x)("SEV10").ToString
                                txtCost_SEV11U.Text = dsppcom2.Rows(x)("SEV11").ToString
                                txtCost_SEV12U.Text = dsppcom2.Rows(x)("SEV12").ToString
                                txtCost_SEV13U.Text = dsppcom2.Rows(x)("SEV13").ToString
                                txtCost_SEV14U.Text = dsppcom2.Rows(x)("SEV14").ToString
                                txtCost_SEV15U.Text = dsppcom2.Rows(x)("SEV15").ToString
                                txtCost_SEV16U.Text = dsppcom2.Rows(x)("SEV16").ToString
                                txtCost_SEV17U.Text = dsppcom2.Rows(x)("SEV17").ToString
                                txtCost_SEV18U.Text = dsppcom2.Rows(x)("SEV18").ToString
                                txtCost_SEV19U.Text = dsppcom2.Rows(x)("SEV19").ToString
                            Else
                                txtCost_SEV01Uorf.Text = dsppcom2.Rows(x)("SEV01").ToString
                                txtCost_SEV02Uorf.Text = dsppcom2.Rows(x)("SEV02").ToString
                                txtCost_SEV03Uorf.Text = dsppcom2.Rows(x)("SEV03").ToString
                                txtCost_SEV04Uorf.Text = dsppcom2.Rows(x)("SEV04").ToString
                                txtCost_SEV05Uorf.Text = dsppcom2.Rows(x)("SEV05").ToString
                                txtCost_SEV06Uorf.Text = dsppcom2.Rows(x)("SEV06").ToString
                                txtCost_SEV07Uorf.Text = dsppcom2.Rows(x)("SEV07").ToString
                                txtCost_SEV08Uorf.Text = dsppcom2.Rows(x)("SEV08").ToString
                                txtCost_SEV09Uorf.Text = dsppcom2.Rows(x)("SEV09").ToString
                                txtCost_SEV10Uorf.Text = dsppcom2.Rows(x)("SEV10").ToString
                                txtCost_SEV11Uorf.Text = dsppcom2.Rows(x)("SEV11").ToString
                                txtCost_SEV12Uorf.Text = dsppcom2.Rows(x)("SEV12").ToString
                                txtCost_SEV13Uorf.Text = dsppcom2.Rows(x)("SEV13").ToString
                                txtCost_SEV14Uorf.Text = dsppcom2.Rows(x)("SEV14").ToString
                                txtCost_SEV15Uorf.Text = dsppcom2.Rows(x)("SEV15").ToString
                                txtCost_SEV16Uorf.Text = dsppcom2.Rows(x)("SEV16").ToString
                                txtCost_SEV17Uorf.Text = dsppcom2.Rows(x)("SEV17").ToString
                                txtCost_SEV18Uorf.Text = dsppcom2.Rows(x)("SEV18").ToString
                                txtCost_SEV19Uorf.Text = dsppcom2.Rows(x)("SEV19").ToString
                            End If
                        Else

                        End If
                    Next
                End If

                ' Once every value is placed, checkORF is set, then CheckPAGE, LockCtrl and
                ' ControlSev67 run in that order, so they see the loaded data.
                checkORF = True
                Call CheckPAGE()
                LockCtrl()
                ControlSev67()

                ' The ICU search button is shown for UCS, and both the ICU and drug buttons for
                ' SSS, only when the admit date string from DateofStr is not less than "25630302".
                ' The comparison is between strings, so it follows character order.
                If (cboMainInscl.Right_id = "UCS") Then
                    If (clsFunction.DateofStr(Me.dateAdmit.Text) >= "25630302") Then
                        Me.cmdFindIcuVisible(True)
                    Else
                        Me.cmdFindIcuVisible(False)
                    End If

                End If

                If (cboMainInscl.Right_id = "SSS") Then
                    If (clsFunction.DateofStr(Me.dateAdmit.Text) >= "25630302") Then
                        Me.cmdFindIcuVisible(True)
                        Me.cmdFindDrugVisible(True)
                    Else
                        Me.cmdFindIcuVisible(False)
                        Me.cmdFindDrugVisible(False)
                    End If

                End If
                ' This line is reached only when the whole load ran without an exception.
                SearchReg = True
            Else

            End If
        Catch ex As Exception
            ' The full exception text, including its stack trace, is shown to the user, and the
            ' function returns False.
            MessageBox.Show(ex.ToString)
        End Try

    End Function

End Class
