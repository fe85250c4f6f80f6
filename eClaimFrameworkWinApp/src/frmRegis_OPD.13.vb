' Loads a claim record into the outpatient registration form and opens the dialogs that edit its
' cost figures. search18F reads shared identifiers, fetches patient, diagnosis and procedure rows
' through ClsBusiness.Lc_Business, fills the controls and leaves the form in view mode. The cost
' buttons copy text-box values into the shared Reg fields, show a modal dialog, then copy Reg back
' into the text boxes, so Reg is the channel between this form and each dialog. Combo handlers
' keep dependent fields and checks in step with the selections, and the cancer helpers remove rows
' from dtHC_CA by name.
Imports System.Data.SqlClient
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.WinApp.Message


Partial Public Class frmRegis_OPD
    Inherits PatientForm

#Region "EDIT BY 18F  05/09/2012"


    ''' <summary>
    ''' Resets the form, enters add mode through cmdAdd_Click, then fills it from three queries:
    ''' patient, diagnoses, procedures. The arguments are replaced by the ClsVariableShare values
    ''' before use, so whatever the caller passes has no effect.
    ''' </summary>
    Public Sub search18F(ByVal str18FID As String, ByVal strPID As String, ByVal strHN As String, ByVal strDateADM As String, ByVal strSEQ As String)
        Dim ds As DataSet = Nothing
        Dim Hmain As Integer = 0

        Try
            ' LockCtrl and CleardataControl run before the add handler, so the load starts from
            ' empty controls.
            LockCtrl()
            CleardataControl()
            Call cmdAdd_Click(cmdAdd, New System.EventArgs)

            ds = New DataSet
            str18FID = ClsVariableShare.WinApp_18FID
            strPID = ClsVariableShare.WinApp_18PID
            strHN = ClsVariableShare.WinApp_18HN
            strDateADM = ClsVariableShare.WinApp_18FDateADM
            strSEQ = ClsVariableShare.WinApp_18FSEQ

            ds = ClsBusiness.Lc_Business.FnTable18Service(str18FID, strPID, strHN, strDateADM)
            ' The diagnosis and procedure queries run only when a patient row exists; with no row
            ' the form stays blank but still ends in view mode.
            If ds.Tables("Table1").Rows.Count <> 0 Then
                With ds.Tables(0).Rows(0)
                    txtHN.Text = .Item("HN").ToString
                    txtID_Card.Text = .Item("PID").ToString
                    txtFname.Text = .Item("FNAME").ToString
                    txtLname.Text = .Item("LNAME").ToString
                    ' Any REFER_STATUS other than "1" unticks the refer box.
                    If .Item("REFER_STATUS").ToString = "1" Then
                        chkRefer.Checked = True
                    Else : chkRefer.Checked = False
                    End If
                    txtHmainRece.Text = .Item("HMAIN_REFER_IN").ToString
                    If .Item("DOB").ToString <> "" Then
                        ' DOB is parsed through StrofDate and shifted by 543 years before display,
                        ' so a stored year of 2000 shows as 2543; an empty DOB leaves the date
                        ' control as it was.
                        dateBirth.Value = CDate(StrofDate(.Item("DOB").ToString)).AddYears(543)
                        dateBirth.IsNullDate = False
                    End If
                    ' Every SEX code other than "1" takes the second branch, and the title combo
                    ' follows the same split at index 0 or 1.
                    If .Item("SEX").ToString = "1" Then
                        txtSex.Text = "ชาย"
                        cboTitle_Name.SelectedIndex = 0
                    Else
                        txtSex.Text = "หญิง"
                        cboTitle_Name.SelectedIndex = 1
                    End If
                    cboStatus.SelectedIndex = cboStatus.FindString(.Item("MARRY_STATUS").ToString)
                    ' Nationality is matched on column 1 of each combo item; with no match the
                    ' selection is left unchanged.
                    For i As Integer = 0 To (cboNation.Items.Count - 1)
                        If cboNation.Items(i)(1) = .Item("NATIONS").ToString Then
                            cboNation.SelectedIndex = i : Exit For
                        End If
                    Next
                    ' The stored occupation code goes through clsFunction.MappingOccupation before
                    ' the combo search, so the stored code and the combo text can differ.
                    cboOccupa.SelectedIndex = cboOccupa.FindString(clsFunction.MappingOccupation(.Item("OCCUPA").ToString))
                    'DATEADM
                    dateAdmit.Text = (CDate(StrofDate(.Item("DATEADM").ToString)).AddYears(543))
                    dateAdmit.IsNullDate = False
                    ' Any status other than "0", including an empty value, fills both refer
                    ' hospital boxes and hides their lookup grids.
                    If .Item("REFER_STATUS").ToString <> "0" Then
                        txtHmainRece.Text = .Item("HMAIN_REFER_IN").ToString
                        dvgDisplayHmainRece.Visible = False

                        Dim Hmaincode() As String = Nothing
                        txtHmainRef.Text = .Item("HMAIN_REFER_OUT").ToString
                        Hmain = Len(.Item("HMAIN_REFER_OUT").ToString)
                        dvgDisplayHmainRef.Visible = False
                    End If
                End With
                ds.Dispose()
                ds = New DataSet
                ' The next query reuses str18FID and strDateADM but keys on strSEQ instead of PID
                ' and HN.
                ds = ClsBusiness.Lc_Business.FnTable18Diag(str18FID, strSEQ, strDateADM)
                If ds.Tables("Table1").Rows.Count <> 0 Then
                    Dim RowD As String() = Nothing
                    Me.lsvICD101List.Items.Clear()
                    Dim DATETIMEER As String = ""
                    For line As Integer = 0 To ds.Tables("Table1").Rows.Count - 1
                        Try
                            Dim radSUBCLASS As String = ""
                            Dim getdiag1 As String = ""
                            radSUBCLASS = ds.Tables("Table1").Rows(line)("SUBCLASS").ToString
                            getdiag1 = ds.Tables("Table1").Rows(line)("DIAG").ToString

                            ' SUBCLASS "1" goes to the principal diagnosis boxes rather than the
                            ' list; with several "1" rows the last one wins.
                            If radSUBCLASS = "1" Then
                                Me.txtICD10_1.Text = getdiag1
                                dvgDisplayICD10_1.Visible = False

                                Me.txtNameICD10_1.Text = ClsBusiness.Lc_Business.FnNameICD10(txtICD10_1.Text, Nothing)

                            Else
                                ' Codes 2 to 5 become a label that keeps the digit in front, so
                                ' "3" becomes "3 โรคแทรกซ้อน (Complication)"; any other code is
                                ' listed as its raw value.
                                If radSUBCLASS = "2" Then
                                    radSUBCLASS = "2 โรคร่วม (Comorbidity)"
                                ElseIf radSUBCLASS = "3" Then
                                    radSUBCLASS = "3 โรคแทรกซ้อน (Complication)"
                                ElseIf radSUBCLASS = "4" Then
                                    radSUBCLASS = "4 อื่นๆ (Other)"
                                ElseIf radSUBCLASS = "5" Then
                                    radSUBCLASS = "5 สาเหตุภายนอก (External cause)"
                                End If
                                ' The date shown in each list row is the admit date text plus
                                ' txtTimeAdmit, read as each row is added.
                                DATETIMEER = dateAdmit.Text & " " & txtTimeAdmit.Text
                                ' The list columns are code, looked-up ICD10 name, subclass label,
                                ' an empty fourth column and date-time.
                                RowD = New String() {getdiag1, ClsBusiness.Lc_Business.FnNameICD10(getdiag1, Nothing), radSUBCLASS, "", DATETIMEER}
                                Dim lstcmd As New ListViewItem(RowD)
                                Me.lsvICD101List.Items.Add(lstcmd)
                            End If
                        Catch ex As Exception

                        End Try

                    Next

                End If
                ds.Dispose()
                ds = New DataSet
                ds = ClsBusiness.Lc_Business.FnTable18Proc(str18FID, strSEQ, strDateADM)
                If ds.Tables("Table1").Rows.Count <> 0 Then
                    Dim Row2 As String() = Nothing
                    Me.lsvICDCMList.Items.Clear()
                    ' Each PROC1 code becomes a row of code, ICDCM name and two empty columns; a
                    ' failing row is skipped as above.
                    For line As Integer = 0 To ds.Tables(0).Rows.Count - 1

                        Try
                            Dim sorOPRO1 As String = ""
                            Dim getproc1 As String = ""
                            getproc1 = ds.Tables(0).Rows(line)("PROC1").ToString
                            sorOPRO1 = ""
                            Row2 = New String() {getproc1, ClsBusiness.Lc_Business.FnNameICDCM(getproc1, Nothing), "", sorOPRO1}
                            Dim lstcmd As New ListViewItem(Row2)
                            Me.lsvICDCMList.Items.Add(lstcmd)
                        Catch ex As Exception

                        End Try

                    Next
                End If
            End If

            Call LockCtrl()
            cmdAdd.Enabled = True
            cmdEdit.Enabled = True
            ' Save stays disabled, which the cost dialogs read as read-only mode until the user
            ' edits.
            cmdSave.Enabled = False
            cmdCancel.Enabled = True


        Catch ex As Exception
            cmdAdd.Enabled = True
            cmdEdit.Enabled = True
            cmdSave.Enabled = False
            cmdCancel.Enabled = True
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Toggles the validation popup; when showing it, it is placed 170 px right of and 40 px below
    ''' the top-left of PanelOPD, in screen coordinates, and owned by this form.
    ''' </summary>
    Private Sub cmdDisplayValidationResult_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDisplayValidationResult.Click
        If frmValidateResult.Visible Then
            frmValidateResult.Hide()
        Else
            frmValidateResult.Location = Me.PointToScreen(New Point(Me.PanelOPD.Left + 170, Me.PanelOPD.Top + 40))
            frmValidateResult.Show(Me)
        End If
    End Sub
    ''' <summary>
    ''' The button is visible only when loadResult returns True for the given claim and optional
    ''' transaction id.
    ''' </summary>
    Private Sub LoadValidateResult(ByVal eclaim_no As String, Optional ByVal tran_id As String = "")
        cmdDisplayValidationResult.Visible = frmValidateResult.loadResult(eclaim_no, tran_id)
    End Sub

#Region "Advance Directive for Cancer Patient"

    ''' <summary>
    ''' The selected index is used as a row index into the bound table, so this assumes the combo
    ''' lists rows in table order.
    ''' </summary>
    Private Sub cboCaDose_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCaDose.SelectionChangeCommitted
        Dim dtcaDose As DataTable = cboCaDose.DataSource
        txtCA_Unit.Text = dtcaDose.Rows(cboCaDose.SelectedIndex).Item("caf_unit").ToString
        txtCACost.Text = dtcaDose.Rows(cboCaDose.SelectedIndex).Item("caf_rate").ToString
    End Sub

    Private Sub cboLeukemiaType_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLeukemiaType.SelectedValueChanged
        ' A type value fills the protocol combo with that type's protocols; an empty value unbinds
        ' it so no old protocols remain.
        If cboLeukemiaType.SelectedValue <> "" Then
            Dim dt As DataTable = ClsBusiness.Lc_Business.LkTableLProtocol(False, cboLeukemiaType.SelectedValue)
            cboLeukemiaProtocol.DisplayMember = "PROTOCOLCODE"
            cboLeukemiaProtocol.ValueMember = "PROTOCOLCODE"
            cboLeukemiaProtocol.DataSource = dt
        Else
            cboLeukemiaProtocol.DataSource = Nothing
        End If

    End Sub

#End Region

#Region "Find Special"

    ''' <summary>
    ''' Needs an admit date; the SEV03 and SEV04 values go out through Reg and whatever the drug
    ''' catalog leaves in Reg comes back into the boxes.
    ''' </summary>
    Private Sub cmdFindDrug01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindDrug01.Click
        Try
            If DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If
            Reg.SEV03 = Me.txtCost_SEV03orf.Text
            Reg.SEV03U = Me.txtCost_SEV03Uorf.Text
            Reg.SEV04 = Me.txtCost_SEV04orf.Text
            Reg.SEV04U = Me.txtCost_SEV04Uorf.Text
            Dim frmDctlg As New frmDrugCatalog
            frmDctlg.PersonType = "O"
            ' Opens the catalog read-only whenever Save is disabled, as after search18F.
            frmDctlg.ReadonlyMode = Not cmdSave.Enabled
            frmDctlg.gdate = dateAdmit.Text
            frmDctlg.maininscl = cboMainInscl.Right_id
            frmDctlg.ShowDialog()
            Me.txtCost_SEV03orf.Text = Reg.SEV03
            Me.txtCost_SEV03Uorf.Text = Reg.SEV03U
            Me.txtCost_SEV04orf.Text = Reg.SEV04
            Me.txtCost_SEV04Uorf.Text = Reg.SEV04U
            frmDctlg.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Serves both special-diagnosis buttons; all ten SEV groups are handed over through Reg before
    ''' the dialog opens.
    ''' </summary>
    Private Sub cmdFindDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindSpdF8_2.Click, cmdFindSpdF8_1.Click
        Try
            If DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            ' Two checks decide the project flag: the demand-spec rows for the AE index and
            ' insurance right, and the project rows for the first space-separated word of the
            ' project text, so "ABC Clinic" looks up "ABC".
            Dim dt As DataTable = ClsBusiness.Lc_Business.CheckTableDEMAND_spec(cboAE.SelectedIndex, cboMainInscl.Right_id)
            Dim dt_proj As DataTable = ClsBusiness.Lc_Business.chkProjectcode_speclaidiag(cboProjects.Text.Split(" ")(0))
            Reg.SEV05 = Me.txtCost_SEV05orf.Text
            Reg.SEV05U = Me.txtCost_SEV05Uorf.Text
            Reg.SEV06 = Me.txtCost_SEV06orf.Text
            Reg.SEV06U = Me.txtCost_SEV06Uorf.Text
            Reg.SEV10 = Me.txtCost_SEV10orf.Text
            Reg.SEV10U = Me.txtCost_SEV10Uorf.Text
            Reg.SEV13 = Me.txtCost_SEV13orf.Text
            Reg.SEV13U = Me.txtCost_SEV13Uorf.Text
            Reg.SEV14 = Me.txtCost_SEV14orf.Text
            Reg.SEV14U = Me.txtCost_SEV14Uorf.Text
            Reg.SEV07 = Me.txtCost_SEV07orf.Text
            Reg.SEV07U = Me.txtCost_SEV07Uorf.Text
            Reg.SEV08 = Me.txtCost_SEV08orf.Text
            Reg.SEV08U = Me.txtCost_SEV08Uorf.Text
            Reg.SEV09 = Me.txtCost_SEV09orf.Text
            Reg.SEV09U = Me.txtCost_SEV09Uorf.Text
            Reg.SEV11 = Me.txtCost_SEV11orf.Text
            Reg.SEV11U = Me.txtCost_SEV11Uorf.Text
            Reg.SEV12 = Me.txtCost_SEV12orf.Text
            Reg.SEV12U = Me.txtCost_SEV12Uorf.Text
            Dim frmDetail1 As New frmCalculateSpecialDiag
            frmDetail1.gdate = dateAdmit.Value
            frmDetail1.ReadonlyMode = Not cmdSave.Enabled
            ' The flag is set only when either lookup returned rows and the radio total is not
            ' "0.00".
            If (dt.Rows.Count <> 0 Or dt_proj.Rows.Count <> 0) And txtSumRadio.Text <> "0.00" Then
                frmDetail1.proj = "Y"
            End If
            frmDetail1.ShowDialog()
            ' SEV07, 08, 09, 11 and 12 are always copied back, even when the dialog left them at
            ' zero.
            Me.txtCost_SEV07orf.Text = Reg.SEV07
            Me.txtCost_SEV07Uorf.Text = Reg.SEV07U
            Me.txtCost_SEV08orf.Text = Reg.SEV08
            Me.txtCost_SEV08Uorf.Text = Reg.SEV08U
            Me.txtCost_SEV09orf.Text = Reg.SEV09
            Me.txtCost_SEV09Uorf.Text = Reg.SEV09U
            Me.txtCost_SEV11orf.Text = Reg.SEV11
            Me.txtCost_SEV11Uorf.Text = Reg.SEV11U
            Me.txtCost_SEV12orf.Text = Reg.SEV12
            Me.txtCost_SEV12Uorf.Text = Reg.SEV12U

            ' SEV05, 06, 10, 13 and 14 are copied back only when nonzero, so a zero from the
            ' dialog leaves the box's earlier text in place.
            If Reg.SEV05 <> 0 Then Me.txtCost_SEV05orf.Text = Reg.SEV05
            If Reg.SEV05U <> 0 Then Me.txtCost_SEV05Uorf.Text = Reg.SEV05U
            If Reg.SEV06 <> 0 Then Me.txtCost_SEV06orf.Text = Reg.SEV06
            If Reg.SEV06U <> 0 Then Me.txtCost_SEV06Uorf.Text = Reg.SEV06U
            If Reg.SEV10 <> 0 Then Me.txtCost_SEV10orf.Text = Reg.SEV10
            If Reg.SEV10U <> 0 Then Me.txtCost_SEV10Uorf.Text = Reg.SEV10U
            If Reg.SEV13 <> 0 Then Me.txtCost_SEV13orf.Text = Reg.SEV13
            If Reg.SEV13U <> 0 Then Me.txtCost_SEV13Uorf.Text = Reg.SEV13U
            If Reg.SEV14 <> 0 Then Me.txtCost_SEV14orf.Text = Reg.SEV14
            If Reg.SEV14U <> 0 Then Me.txtCost_SEV14Uorf.Text = Reg.SEV14U
            frmDetail1.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other cost buttons it does not check the admit date; the dialog receives whatever
    ''' DateofStr returns, which may be empty.
    ''' </summary>
    Private Sub btnServiceOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrfSeroth.Click
        Try
            Reg.SEV19 = Me.txtCost_SEV19orf.Text
            Reg.SEV19U = Me.txtCost_SEV19Uorf.Text
            Dim frmSevice As New frmCalculateSeviceOth
            frmSevice.maininscl = cboMainInscl.Right_id
            frmSevice.ReadonlyMode = Not cmdSave.Enabled
            frmSevice.gdate = DateofStr(dateAdmit.Text)
            frmSevice.ShowDialog()
            Me.txtCost_SEV19orf.Text = Reg.SEV19
            Me.txtCost_SEV19Uorf.Text = Reg.SEV19U
            frmSevice.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Needs an admit date; passes the "OP" patient type with the insurance right and copies SEV02
    ''' in and out through Reg.
    ''' </summary>
    Private Sub btnInstrument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrfInstrument.Click

        Try
            If DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If
            Reg.SEV02 = Me.txtCost_SEV02orf.Text
            Reg.SEV02U = Me.txtCost_SEV02Uorf.Text
            Dim frmINS As New frmCalculateInstrument
            frmINS.ptype = "OP"
            frmINS.maininscl = cboMainInscl.Right_id
            frmINS.gdate = dateAdmit.Text
            frmINS.ReadonlyMode = Not cmdSave.Enabled
            frmINS.ShowDialog()
            Me.txtCost_SEV02orf.Text = Reg.SEV02
            Me.txtCost_SEV02Uorf.Text = Reg.SEV02U
            frmINS.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' On entering any of the three combos, the current index of all three is stored in their Tag
    ''' properties, so each Tag holds the selection made before the user's change.
    ''' </summary>
    Private Sub cboAE_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAE.Enter, cboProjects.Enter, cboMainInscl.Enter
        cboAE.Tag = cboAE.SelectedIndex
        cboMainInscl.Tag = cboMainInscl.SelectedIndex
        cboProjects.Tag = cboProjects.SelectedIndex
    End Sub

    ''' <summary>
    ''' Rechecks the page and ANC rules after each committed AE change, and the special-diagnosis
    ''' check only when the overall cost total is not "0.00".
    ''' </summary>
    Private Sub cboAE_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAE.SelectionChangeCommitted
        CheckPAGE()

        CheckANC()

        If txtCost_SUMSALLorf.Text <> "0.00" Then
            Check_specialdiag()
        End If
    End Sub

    ''' <summary>
    ''' Enables the first group of find buttons and disables every button whose handler is in this
    ''' file, so the Reg-based dialogs cannot be opened in this mode.
    ''' </summary>
    Private Sub SetOPMode()
        cmdFindInstrument.Enabled = True
        cmdFindIcu.Enabled = True
        cmdSev12.Enabled = True
        cmdSev7.Enabled = True
        cmdSev15.Enabled = True

        cmdFindDrug.Enabled = True
        cmdFindOth.Enabled = True

        cmdOrfInstrument.Enabled = False
        cmdOrfFindIcu.Enabled = False
        cmdFindDrug01.Enabled = False
        cmdFindSpdF8_1.Enabled = False
        cmdFindSpdF8_2.Enabled = False
        cmdOrfSeroth.Enabled = False
    End Sub


#End Region

#Region "CALL"

    ''' <summary>
    ''' Only the last grid row's column 4 value survives the loop and is written to the console;
    ''' with no rows the output is just the suffix.
    ''' </summary>
    Private Sub checkCA()
        Dim x As Object = ""
        For i As Integer = 0 To dgvCAlist.Rows.Count - 1
            x = dgvCAlist.Rows(i).Cells(4).Value
        Next
        Console.WriteLine(x + " ca list")
    End Sub


    ''' <summary>
    ''' Clears the cancer entry boxes and the dose combo, then removes from dtHC_CA every row whose
    ''' CA_BREAST_NAME matches the selected grid row.
    ''' </summary>
    Private Sub clearCA()
        txtCaGroup.Text = ""
        txtCagName.Text = ""
        txtCaProtocol.Text = ""
        txtCapName.Text = ""
        txtCaFormula.Text = ""
        txtCAFNAME.Text = ""

        txtCA_Unit.Text = ""
        txtCACost.Text = ""
        txtCaQty.Text = ""
        txtCaRateCost.Text = ""
        cboCaDose.DataSource = Nothing
        cboCaDose.Items.Clear()

        If dgvCAlist.SelectedRows.Count <> 0 Then
            ' Single quotes in the name are doubled for the Select filter, so O'Neil becomes
            ' 'O''Neil'; a null cell converts to an empty name.
            Dim tmpRows As DataRow() = CType(dtHC_CA, DataTable).Select("CA_BREAST_NAME = '" & Convert.ToString(dgvCAlist.SelectedRows.Item(0).Cells("CA_BREAST_NAME").Value).Replace("'", "''") & "'")
            For Each row As DataRow In tmpRows
                DelCa(row)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes the dtHC_CA rows whose CA_BREAST_NAME equals the selected radio row's code; with no
    ''' row selected nothing changes.
    ''' </summary>
    Private Sub clearRAdio()
        If dgvRadioList.SelectedRows.Count <> 0 Then
            Dim tmpRows As DataRow() = CType(dtHC_CA, DataTable).Select("CA_BREAST_NAME = '" & dgvRadioList.SelectedRows.Item(0).Cells("colRadioCode").Value & "'")
            For Each row As DataRow In tmpRows
                DelCa(row)
            Next
        End If
    End Sub

#End Region

End Class
