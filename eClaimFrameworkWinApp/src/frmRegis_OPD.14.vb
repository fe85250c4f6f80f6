' Decides, from the admit date, the main insurance right, the cboAE selection and the project
' code, which service-cost panels of the OPD registration form are enabled. It then adjusts the
' totals and item lists that depend on that choice. CheckPAGE and CheckPAGE_edit read the billing
' rules via Lc_Business into the shared fields demand, svctype, oprefer_mode and CON_CHK_OPREFER.
' SwitchServicePage_Projectcode later reads those fields to lay out the OP-refer panel, so it
' relies on CheckPAGE having run first. The switching routines clear the EclaimModule item
' collections whenever the billing mode changes, so items entered under the old mode are not kept.
Imports System.Data
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.BusinessEntity
Imports System.Windows.Forms
Partial Public Class frmRegis_OPD
    Inherits PatientForm

    ''' <summary>
    ''' Overrides the PatientForm member. It enables the PPCOM panel from the demand rules and
    ''' reconciles the shared EclaimModule.dtPPCom rows and the txtCost_SEV18 total with what is
    ''' allowed for this date, sex and right.
    ''' </summary>
    Public Overrides Sub CheckANC()

        Dim datecheck As String, rightcheck As String, sexcheck As String
        datecheck = DateofStr(dateAdmit.Text)
        rightcheck = cboMainInscl.Right_id
        ' The sex code passed to the lookups is "1" only when the sex box holds the Thai word for
        ' male; any other text, including empty, gives "2".
        If Me.txtSex.Text = "ชาย" Then
            sexcheck = "1"

        Else

            sexcheck = "2"

        End If
        ' This is a string comparison against a fixed cutoff, so it orders correctly only when
        ' DateofStr returns fixed-width, year-first digits. Admits before the cutoff skip all
        ' PPCOM handling and just disable the panel.
        If DateofStr(dateAdmit.Text) >= "25591001" Then
            demand = "" : svctype = ""

            Dim dtdemand As DataTable = Lc_Business.CheckTableDEMAND(cboAE.SelectedIndex, datecheck, rightcheck)
            If dtdemand.Rows.Count <> 0 Then
                ' Each row overwrites the Enabled flag, so when several demand rows come back the
                ' PAGE6 value of the last row decides.
                For i As Integer = 0 To dtdemand.Rows.Count - 1
                    If dtdemand.Rows(i).Item("PAGE6").ToString = "Y" Then
                        PanelPPCOM.Enabled = True
                    Else
                        PanelPPCOM.Enabled = False
                    End If
                Next
                demand = dtdemand.Rows(0).Item("DEMAND_CLAIM").ToString
                svctype = dtdemand.Rows(0).Item("SVCTYPE").ToString
            End If
            If PanelPPCOM.Enabled Then
                ' Rebuilds the cboPPP choices from the PP-Com lookup and selects the first one; an
                ' empty result disables the panel instead.
                Dim tbPPCom As DataTable = Lc_Business.LkTablePPComs("", datecheck, sexcheck, rightcheck)
                cboPPP.Items.Clear()
                If tbPPCom.Rows.Count <> 0 Then
                    For cn = 0 To tbPPCom.Rows.Count - 1
                        cboPPP.Items.Add(tbPPCom.Rows(cn).Item("name1").ToString)
                    Next
                    cboPPP.SelectedIndex = 0

                    If dgvPPCom.SelectedRows.Count > 0 Then
                        Dim dsH As DataSet = Nothing
                        Dim line As Array
                        ' Walks backwards because RemoveAt shifts the indexes of later rows; a
                        ' forward loop would skip the row after each removal.
                        For i As Integer = EclaimModule.dtPPCom.Rows.Count - 1 To 0 Step -1
                            line = Split(EclaimModule.dtPPCom.Rows(i).Item("ITEMNAME").ToString, " ")
                            ' The item code is the text before the first space of ITEMNAME. An
                            ' empty "Table1" means the item is not allowed for this date, sex and
                            ' right, so the row is removed and its TOTPAY is taken off the SEV18
                            ' total.
                            dsH = Lc_Business.MapPPCOM_checkCOST(line(0), datecheck, sexcheck, rightcheck)
                            If dsH.Tables("Table1").Rows.Count = 0 Then

                                If CastDec(EclaimModule.dtPPCom.Rows(i).Item("TOTPAY").ToString) <> 0 Then

                                    ' The subtraction is floored at zero. With a total of 500 and
                                    ' TOTPAY 200 the total becomes 300; with TOTPAY 700 it becomes
                                    ' "0.00".
                                    If CastDec(EclaimModule.dtPPCom.Rows(i).Item("TOTPAY").ToString) <= CastDec(txtCost_SEV18.Text) Then
                                        txtCost_SEV18.Text = CastDec(txtCost_SEV18.Text) - CastDec(EclaimModule.dtPPCom.Rows(i).Item("TOTPAY").ToString)
                                    Else
                                        txtCost_SEV18.Text = "0.00"
                                    End If
                                End If
                                EclaimModule.dtPPCom.Rows.RemoveAt(i)
                            End If
                        Next

                        ' When the total reached exactly "0.00", it is rebuilt as the sum of
                        ' TOTPAY over the rows still in dtPPCom. For example, remaining rows of
                        ' 150 and 50 give 200.
                        If txtCost_SEV18.Text = "0.00" Then

                            Dim sum As Object = txtCost_SEV18.Text
                            For i As Integer = 0 To EclaimModule.dtPPCom.Rows.Count - 1
                                sum = CastDec(EclaimModule.dtPPCom.Rows(i).Item("TOTPAY").ToString) + sum
                            Next
                            txtCost_SEV18.Text = sum
                        End If

                    End If
                    ' In OP-refer mode the amount belongs in the orf box, so it is moved there and
                    ' the regular SEV18 box is zeroed.
                    If PanelServiceCostorf.Enabled Then

                        txtCost_SEV18orf.Text = txtCost_SEV18.Text
                        txtCost_SEV18.Text = "0.00"

                    End If
                Else

                    PanelPPCOM.Enabled = False

                End If
                tbPPCom.Dispose()
            Else
                ' The panel is disabled here, so items that do map are the ones subtracted. Their
                ' rows stay in dtPPCom, but the grid's data source is cleared afterwards.
                If dgvPPCom.SelectedRows.Count > 0 Then
                    Dim ddta As DataSet = Nothing
                    Dim sdur As Array
                    For i As Integer = 0 To EclaimModule.dtPPCom.Rows.Count - 1
                        sdur = Split(EclaimModule.dtPPCom.Rows(i).Item("ITEMNAME").ToString, " ")
                        ddta = Lc_Business.MapPPCOM_checkCOST(sdur(0), datecheck, sexcheck, rightcheck)
                        If ddta.Tables("Table1").Rows.Count <> 0 Then

                            If CastDec(EclaimModule.dtPPCom.Rows(i).Item("TOTPAY").ToString) <> 0 Then

                                If CastDec(EclaimModule.dtPPCom.Rows(i).Item("TOTPAY").ToString) <= CastDec(txtCost_SEV18.Text) Then
                                    txtCost_SEV18.Text = CastDec(txtCost_SEV18.Text) - CastDec(EclaimModule.dtPPCom.Rows(i).Item("TOTPAY").ToString)
                                Else
                                    txtCost_SEV18.Text = "0.00"
                                End If

                                ' When the OP-refer panel is active, its SEV18 amount is zeroed
                                ' for each mapped item with a nonzero TOTPAY.
                                If PanelServiceCostorf.Enabled Then
                                    txtCost_SEV18orf.Text = "0.00"
                                End If
                            End If
                        End If
                    Next
                End If


                Me.dgvPPCom.DataSource.Clear()


            End If

        Else

            PanelPPCOM.Enabled = False

        End If

    End Sub
    ''' <summary>
    ''' Edit-mode variant of CheckPAGE that only sets the Enabled state of the two service-cost
    ''' panels, with no prompt, layout change or recalculation. It blanks demand, svctype and
    ''' oprefer_mode and refills only CON_CHK_OPREFER. When no demand row exists, both panels keep
    ''' their current state.
    ''' </summary>
    Private Sub CheckPAGE_edit()


        Dim datecheck As String, rightcheck As String, sexcheck As String
        datecheck = DateofStr(dateAdmit.Text)
        rightcheck = cboMainInscl.Right_id
        demand = ""
        svctype = ""
        oprefer_mode = ""
        CON_CHK_OPREFER = ""

        Dim dtdemand As DataTable = Lc_Business.CheckTableDEMAND(cboAE.SelectedIndex, datecheck, rightcheck)
        ' The project lookup key is the text of cboProjects up to the first space.
        Dim dtprojectcode As DataTable = Lc_Business.chkProjectcode_oprefer(Me.cboProjects.Text.Split(" ")(0))
        If dtprojectcode.Rows.Count <> 0 Then
            CON_CHK_OPREFER = dtprojectcode.Rows(0).Item("CON_CHK_OPREFER").ToString
        End If
        If dtdemand.Rows.Count <> 0 Then
            ' The regular F7 panel is used only when PAGE7 is Y and the project code has no
            ' OP-refer entry.
            If dtdemand.Rows(0).Item("PAGE7").ToString = "Y" And dtprojectcode.Rows.Count = 0 Then

                PanelServiceCost.Enabled = True

            Else

                PanelServiceCost.Enabled = False

            End If
            ' And binds tighter than Or in VB, so this is true whenever PAGE8 is Y or the project
            ' lookup returned a row.
            If dtdemand.Rows(0).Item("PAGE7").ToString = "Y" And dtprojectcode.Rows.Count <> 0 Or dtdemand.Rows(0).Item("PAGE8").ToString = "Y" Or dtprojectcode.Rows.Count <> 0 Then
                PanelServiceCostorf.Enabled = True
            Else
                PanelServiceCostorf.Enabled = False
            End If
        End If


    End Sub
    ''' <summary>
    ''' Reads the demand row into the shared fields, decides which service-cost panel applies, and
    ''' then rebuilds the service pages and totals. It can return early at several points, and some
    ''' of those points skip the rebuild.
    ''' </summary>
    Private Sub CheckPAGE()


        Dim datecheck As String, rightcheck As String, sexcheck As String
        datecheck = DateofStr(dateAdmit.Text)
        rightcheck = cboMainInscl.Right_id
        demand = ""
        svctype = ""
        oprefer_mode = ""
        CON_CHK_OPREFER = ""

        Dim dtdemand As DataTable = Lc_Business.CheckTableDEMAND(cboAE.SelectedIndex, datecheck, rightcheck)
        Dim dtprojectcode As DataTable = Lc_Business.chkProjectcode_oprefer(Me.cboProjects.Text.Split(" ")(0))
        If dtprojectcode.Rows.Count <> 0 Then
            CON_CHK_OPREFER = dtprojectcode.Rows(0).Item("CON_CHK_OPREFER").ToString
        End If
        If dtdemand.Rows.Count <> 0 Then
            demand = dtdemand.Rows(0).Item("DEMAND_CLAIM").ToString
            svctype = dtdemand.Rows(0).Item("SVCTYPE").ToString
            oprefer_mode = dtdemand.Rows(0).Item("OPREFER_MODE").ToString
            If dtdemand.Rows(0).Item("PAGE7").ToString = "Y" And dtprojectcode.Rows.Count = 0 Then

                ' When the F7 panel is already enabled, nothing further is done;
                ' SwitchServicePage_new and the recalculation are skipped.
                If PanelServiceCost.Enabled Then
                    Exit Sub
                ElseIf Not Me.cmdAdd.Enabled And CastDbl(Me.txtCost_SUMSALLorf.Text) <> 0 Then


                    If MessageBox.Show("การเปลี่ยนเงื่อนไขการเรียกเก็บนี้ จะทำให้รายการทั้งหมดในหน้า F8 หายไป ต้องการดำเนินการต่อหรือไม่", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        PanelServiceCost.Enabled = True
                    Else
                        cboAE.SelectedIndex = cboAE.Tag
                        cboProjects.SelectedIndex = cboProjects.Tag
                        Exit Sub
                    End If

                Else
                    PanelServiceCost.Enabled = True
                End If

            Else

                PanelServiceCost.Enabled = False

            End If

            ' Both the orf total and txtSumRadio must differ from "0.00". In S mode, or with a
            ' project code, each service-detail item whose code chkSpecialDiag recognises has its
            ' amount column (sub-item 5) set to "0.00". The totals are then recalculated.
            If Me.txtCost_SUMSALLorf.Text <> "0.00" And Me.txtSumRadio.Text <> "0.00" Then
                Dim chkOpreferMode As Object = dtdemand.Rows(0).Item("OPREFER_MODE").ToString
                If Not EclaimModule.lviServiceDetail Is Nothing Then
                    If chkOpreferMode = "S" Or dtprojectcode.Rows.Count <> 0 Then
                        For Each lvitem As ListViewItem In EclaimModule.lviServiceDetail
                            Dim code As String = lvitem.SubItems(0).Text
                            Dim amount As String = lvitem.SubItems(5).Text
                            Dim dtRadio As DataTable = Lc_Business.chkSpecialDiag(code)
                            If dtRadio.Rows.Count <> 0 And amount <> "0" Then
                                lvitem.SubItems(5).Text = "0.00"
                            End If
                        Next
                        reCalculate()
                    End If

                End If
            End If

            ' Uses the same precedence as in CheckPAGE_edit. If the orf panel is already on, only
            ' the layout and totals are refreshed. Otherwise the panel is enabled and the method
            ' falls through to the full rebuild.
            If dtdemand.Rows(0).Item("PAGE7").ToString = "Y" And dtprojectcode.Rows.Count <> 0 Or dtdemand.Rows(0).Item("PAGE8").ToString = "Y" Or dtprojectcode.Rows.Count <> 0 Then
                If PanelServiceCostorf.Enabled Then
                    SwitchServicePage_Projectcode(Me.cboProjects.Text.Split(" ")(0))
                    CalculateServiceCost()
                    Exit Sub
                Else
                    PanelServiceCostorf.Enabled = True
                End If

            Else
                PanelServiceCostorf.Enabled = False
            End If
        End If

        ' Also reached when no demand row exists. The panels then keep their state, while demand,
        ' svctype and oprefer_mode stay blank.
        SwitchServicePage_new()

        SwitchServicePage_Projectcode(Me.cboProjects.Text.Split(" ")(0))
        CalculateServiceCost()
    End Sub
    Private Sub Check_specialdiag()

    End Sub
    ''' <summary>
    ''' Puts the form into OP-refer entry mode: the regular F7 find buttons and three Sev buttons
    ''' are disabled, and the orf buttons are enabled.
    ''' </summary>
    Private Sub setOPReferMode()
        Me.cmdFindInstrument.Enabled = False
        Me.cmdFindIcu.Enabled = False
        Me.cmdFindDrug.Enabled = False
        Me.cmdFindOth.Enabled = False

        Me.cmdOrfInstrument.Enabled = True
        Me.cmdOrfFindIcu.Enabled = True

        Me.cmdFindDrug01.Enabled = True
        Me.cmdFindSpdF8_1.Enabled = True
        Me.cmdFindSpdF8_2.Enabled = True
        Me.cmdOrfSeroth.Enabled = True

        Me.cmdSev7.Enabled = False
        Me.cmdSev12.Enabled = False
        Me.cmdSev15.Enabled = False
    End Sub
    ''' <summary>
    ''' Clears the controls of whichever panel is not in use and applies the entry mode of the
    ''' active one. If both panels are enabled, both blocks run, and the second one clears the F7
    ''' and PPCOM controls.
    ''' </summary>
    Private Sub SwitchServicePage_new()
        Dim CPModeBefore As String = "N"
        Dim CPModeAfter As String = "N"

        If PanelServiceCost.Enabled Then

            SetOPMode()
            ' Re-enables the panel after SetOPMode so that the F7 panel is on when the orf
            ' controls are cleared.
            PanelServiceCost.Enabled = True

            Helper.ClearControl(PanelServiceCost1orf)
            Helper.ClearControl(PanelServiceCost2orf)
            Helper.ClearControl(PanelServiceCost3orf)
            Me.chkRefer.Enabled = True
            Me.chkRef_3.Enabled = True
            CalculateServiceCost()

        End If


        If PanelServiceCostorf.Enabled Then
            setOPReferMode()

            Helper.ClearControl(PanelServiceCost1)
            Helper.ClearControl(PanelServiceCost2)
            Helper.ClearControl(PanelServiceCost3)
            Helper.ClearControl(PanelPPCOM)
            CalculateServiceCost()
            ' Starts a fresh LabCol dictionary. chkRefer is forced on and locked, and chkRef_3 is
            ' forced off and locked, because every OP-refer claim is a referral.
            LabCol = New Dictionary(Of String, Control())
            Me.chkRefer.Checked = True
            Me.chkRefer.Enabled = False
            Me.chkRef_3.Checked = False
            Me.chkRef_3.Enabled = False
        End If


        ' When cmdAdd is disabled, the shared EclaimModule item lists and tables are set to
        ' Nothing so that items entered under the previous mode do not carry over.
        If Not cmdAdd.Enabled Then
            EclaimModule.lviServiceOth = Nothing
            EclaimModule.lviInstrument = Nothing
            EclaimModule.dtDrug = Nothing
            EclaimModule.dtIcu = Nothing
            EclaimModule.dtMedSup = Nothing
            EclaimModule.dtSev13 = Nothing
            EclaimModule.dtSev15 = Nothing
            EclaimModule.dtSev6 = Nothing
            EclaimModule.dtSev8 = Nothing
            EclaimModule.dtSev12 = Nothing
            EclaimModule.dtSev7 = Nothing
            EclaimModule.lviServiceDetail = Nothing

        End If

    End Sub
    ''' <summary>
    ''' Handles a cboAE change. It compares the new selection with the previous one kept in
    ''' cboAE.Tag, asks before discarding F7 or F8 items, stores the new index in the Tag, and
    ''' resets the pages for the new mode.
    ''' </summary>
    Private Sub SwitchServicePage()

        Dim chksetF7F8 As Boolean = False
        Dim cboAETAG As String = cboAE.Tag
        Dim CPModeBefore As String = "N"
        Dim CPModeAfter As String = "N"

        ' Indexes 4, 5 and 6 count as refer ("R") mode. CPModeBefore is taken from the new
        ' selection, and CPModeAfter from the previous one held in the Tag.
        If cboAE.SelectedIndex = 4 Or cboAE.SelectedIndex = 5 Or cboAE.SelectedIndex = 6 Then
            CPModeBefore = "R"
        End If

        If cboAE.Tag = 4 Or cboAE.Tag = 5 Or cboAE.Tag = 6 Then
            CPModeAfter = "R"
        End If


        If CPModeAfter = "R" Or CPModeBefore = "R" Then
            chksetF7F8 = True
        End If

        ' The prompts appear only for cboMainInscl index 0, once the form is created, and while
        ' cmdEdit is disabled.
        If cboMainInscl.SelectedIndex = 0 And Me.Created And Not cmdEdit.Enabled Then
            ' Leaving refer mode discards F8 items. Answering No restores the old index and exits
            ' before the Tag is updated.
            If CPModeAfter = "R" And CPModeBefore <> CPModeAfter Then


                If Not MessageBox.Show("การเปลี่ยนเงื่อนไขการเรียกเก็บนี้ จะทำให้รายการทั้งหมดในหน้า F8 หายไป ต้องการดำเนินการต่อหรือไม่", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    Me.cboAE.SelectedIndex = cboAE.Tag

                    Exit Sub
                End If
            ElseIf CPModeAfter <> "R" And CPModeBefore = "R" Then
                If Not CastDbl(Me.txtCost_SUMSALL.Text) = 0 Or Not CastDbl(Me.txtCost_SUMSALLU.Text) = 0 Then
                    If Not Me.cmdEdit.Enabled Then
                        If Not MessageBox.Show("การเปลี่ยนเงื่อนไขการเรียกเก็บนี้ จะทำให้รายการทั้งหมดในหน้า F7 หายไป ต้องการดำเนินการต่อหรือไม่", "", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                            Me.cboAE.SelectedIndex = cboAE.Tag
                            Exit Sub
                        End If
                    End If
                End If
            End If
        End If


        ' The Tag is updated only after the change is accepted, so the next call compares against
        ' this selection.
        Me.cboAE.Tag = Me.cboAE.SelectedIndex

        SwitchServicePage_Projectcode(Me.cboProjects.Text.Split(" ")(0))


        ' check_ORF is set by SwitchServicePage_Projectcode just above. When it is set, the
        ' OP-refer costs and the shared item collections are cleared.
        If check_ORF Then
            checkProjectcode = True
            clearCost_OPrefer()

            EclaimModule.lviServiceOth = Nothing
            EclaimModule.lviInstrument = Nothing
            EclaimModule.dtDrug = Nothing
            EclaimModule.dtIcu = Nothing
            EclaimModule.dtMedSup = Nothing
            EclaimModule.dtSev13 = Nothing
            EclaimModule.dtSev15 = Nothing
            EclaimModule.dtSev6 = Nothing
            EclaimModule.dtSev8 = Nothing
            EclaimModule.dtSev12 = Nothing
            EclaimModule.dtSev7 = Nothing
            EclaimModule.lviServiceDetail = Nothing


        Else
            checkProjectcode = False
        End If

        ' Whenever either side of the change is refer mode, the shared collections are cleared and
        ' the page is rebuilt for the new mode.
        If chksetF7F8 = True Then
            EclaimModule.lviServiceOth = Nothing
            EclaimModule.lviInstrument = Nothing
            EclaimModule.dtDrug = Nothing
            EclaimModule.dtIcu = Nothing
            EclaimModule.dtMedSup = Nothing
            EclaimModule.dtSev13 = Nothing
            EclaimModule.dtSev15 = Nothing
            EclaimModule.dtSev6 = Nothing
            EclaimModule.dtSev8 = Nothing
            EclaimModule.dtSev12 = Nothing
            EclaimModule.dtSev7 = Nothing
            EclaimModule.lviServiceDetail = Nothing


            ' A selection whose text starts with "OP Refer" gets refer mode. Otherwise, unless
            ' index 6 is selected, the normal OP mode and both F7 panels are restored.
            If Me.cboAE.SelectedItem.ToString.StartsWith("OP Refer") And Not check_ORF Then
                setOPReferMode()

                Helper.ClearControl(PanelServiceCost1)
                Helper.ClearControl(PanelServiceCost2)
                Helper.ClearControl(PanelServiceCost3)
                Helper.ClearControl(PanelPPCOM)
                LabCol = New Dictionary(Of String, Control())
                Me.chkRefer.Checked = True
                Me.chkRefer.Enabled = False
                Me.chkRef_3.Checked = False
                Me.chkRef_3.Enabled = False
            ElseIf Not cboAE.SelectedIndex = 6 And Not check_ORF Then
                SetOPMode()
                Me.PanelServiceCost.Enabled = True
                Me.PanelPPCOM.Enabled = True
                Helper.ClearControl(PanelServiceCost1orf)
                Helper.ClearControl(PanelServiceCost2orf)
                Helper.ClearControl(PanelServiceCost3orf)
                Me.chkRefer.Enabled = True
                Me.chkRef_3.Enabled = True
                CalculateServiceCost()

            End If
            ' check_ORF is reset only on this path; on other paths it keeps the value from
            ' SwitchServicePage_Projectcode.
            check_ORF = False
        End If
    End Sub
    ''' <summary>
    ''' Lays out the OP-refer panel from oprefer_mode, CON_CHK_OPREFER and svctype as left by
    ''' CheckPAGE. After CheckPAGE_edit has blanked those fields, neither branch matches and nothing
    ''' changes.
    ''' </summary>
    Private Sub SwitchServicePage_Projectcode(ByVal code As String)
        ' In S mode or with a project flag, the second special panel is hidden and the first is
        ' enlarged. The five orf cost pairs are greyed and made read-only, chkRefer is unchecked
        ' but left usable, and check_ORF is set for SwitchServicePage.
        If oprefer_mode = "S" Or CON_CHK_OPREFER = "Y" Then
            Me.pnlSpdF8_2.Visible = False
            Me.cmdFindSpdF8_2.Visible = False
            Me.pnlSpdF8_1.Location = New System.Drawing.Point(302, 93)
            Me.pnlSpdF8_1.Size = New System.Drawing.Size(75, 181)
            Me.txtCost_SEV10orf.BackColor = Color.Gainsboro
            Me.txtCost_SEV10Uorf.BackColor = Color.Gainsboro
            Me.txtCost_SEV05orf.BackColor = Color.Gainsboro
            Me.txtCost_SEV05Uorf.BackColor = Color.Gainsboro
            Me.txtCost_SEV06orf.BackColor = Color.Gainsboro
            Me.txtCost_SEV06Uorf.BackColor = Color.Gainsboro
            Me.txtCost_SEV13orf.BackColor = Color.Gainsboro
            Me.txtCost_SEV13Uorf.BackColor = Color.Gainsboro
            Me.txtCost_SEV14orf.BackColor = Color.Gainsboro
            Me.txtCost_SEV14Uorf.BackColor = Color.Gainsboro

            Me.txtCost_SEV10orf.ReadOnly = True
            Me.txtCost_SEV10Uorf.ReadOnly = True
            Me.txtCost_SEV05orf.ReadOnly = True
            Me.txtCost_SEV05Uorf.ReadOnly = True
            Me.txtCost_SEV06orf.ReadOnly = True
            Me.txtCost_SEV06Uorf.ReadOnly = True
            Me.txtCost_SEV13orf.ReadOnly = True
            Me.txtCost_SEV13Uorf.ReadOnly = True
            Me.txtCost_SEV14orf.ReadOnly = True
            Me.txtCost_SEV14Uorf.ReadOnly = True

            LabCol = New Dictionary(Of String, Control())
            Me.chkRefer.Checked = False
            Me.chkRefer.Enabled = True
            check_ORF = True
        ElseIf svctype = "9" Then
            Me.pnlSpdF8_2.Visible = True
            Me.cmdFindSpdF8_2.Visible = True
            Me.pnlSpdF8_1.Location = New System.Drawing.Point(302, 128)
            Me.pnlSpdF8_1.Size = New System.Drawing.Size(75, 54)
            Me.txtCost_SEV10orf.BackColor = Color.FromArgb(210, 255, 210)
            Me.txtCost_SEV10Uorf.BackColor = Color.FromArgb(210, 255, 210)
            Me.txtCost_SEV05orf.BackColor = Color.FromArgb(128, 255, 128)
            Me.txtCost_SEV05Uorf.BackColor = Color.FromArgb(128, 255, 128)
            Me.txtCost_SEV06orf.BackColor = Color.FromArgb(210, 255, 210)
            Me.txtCost_SEV06Uorf.BackColor = Color.FromArgb(210, 255, 210)
            Me.txtCost_SEV13orf.BackColor = Color.FromArgb(128, 255, 128)
            Me.txtCost_SEV13Uorf.BackColor = Color.FromArgb(128, 255, 128)
            Me.txtCost_SEV14orf.BackColor = Color.FromArgb(210, 255, 210)
            Me.txtCost_SEV14Uorf.BackColor = Color.FromArgb(210, 255, 210)

            Me.txtCost_SEV10orf.ReadOnly = False
            Me.txtCost_SEV10Uorf.ReadOnly = False
            Me.txtCost_SEV05orf.ReadOnly = False
            Me.txtCost_SEV05Uorf.ReadOnly = False
            Me.txtCost_SEV06orf.ReadOnly = False
            Me.txtCost_SEV06Uorf.ReadOnly = False
            Me.txtCost_SEV13orf.ReadOnly = False
            Me.txtCost_SEV13Uorf.ReadOnly = False
            Me.txtCost_SEV14orf.ReadOnly = False
            Me.txtCost_SEV14Uorf.ReadOnly = False
        Else

        End If


    End Sub
    ''' <summary>
    ''' Opens the attachment form and then refreshes lblAttachOprefer to reflect the attachments.
    ''' </summary>
    Private Sub btnAttach_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAttachOprefer.Click
        displayAttachForm()
        displayAttachLabel(lblAttachOprefer)


    End Sub
    ''' <summary>
    ''' Handles both recalculate buttons, on the F7 and F8 pages, with the same reCalculate routine.
    ''' </summary>
    Private Sub btnReCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReCalculate.Click, btnReCalculateF7.Click
        reCalculate()

    End Sub


End Class
