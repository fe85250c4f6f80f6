' Keeps the OPD registration form's service-cost totals in step with its cost text boxes, and
' handles the buttons, locking and quick-navigation menu around them. CalculateServiceCost re-adds
' four groups of boxes (amounts, U amounts and their orf counterparts) whenever one of the SEV or
' PPCom boxes changes. For the two orf totals it asks Lc_Business whether the HC row is included.
' The instrument and other-service buttons pass values to their dialogs through the shared
' EclaimModule.Reg object and read them back afterwards. The quick-nav handler loads a record
' picked in a search dialog, which reports its choice through ClsVariableShare.
Imports System.Data.SqlClient

Imports _eClaim.Framework
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.WinApp.Helper
Imports _eClaim.Framework.WinApp.ClsVariableShare


Partial Public Class frmRegis_OPD
    Inherits PatientForm

#Region "Service Cost"
    ''' <summary>
    ''' Rebuilds the four grand totals from the current box text, formatted with thousands
    ''' separators and two decimals. Every box is parsed with CDbl. If any box is blank or not
    ''' numeric, the exception goes to Debug and the totals that have not yet been written keep
    ''' their old text.
    ''' </summary>
    Private Sub CalculateServiceCost()
        Try

            Dim l_HC As String = txtCost_HC.Text
            Dim l_SEV01 As String = txtCost_SEV01.Text
            Dim l_SEV02 As String = txtCost_SEV02.Text
            Dim l_SEV03 As String = txtCost_SEV03.Text
            Dim l_SEV04 As String = txtCost_SEV04.Text
            Dim l_SEV05 As String = txtCost_SEV05.Text
            Dim l_SEV06 As String = txtCost_SEV06.Text
            Dim l_SEV07 As String = txtCost_SEV07.Text
            Dim l_SEV08 As String = txtCost_SEV08.Text
            Dim l_SEV09 As String = txtCost_SEV09.Text
            Dim l_SEV10 As String = txtCost_SEV10.Text
            Dim l_SEV11 As String = txtCost_SEV11.Text
            Dim l_SEV12 As String = txtCost_SEV12.Text
            Dim l_SEV13 As String = txtCost_SEV13.Text
            Dim l_SEV14 As String = txtCost_SEV14.Text
            Dim l_SEV15 As String = txtCost_SEV15.Text
            Dim l_SEV16 As String = txtCost_SEV16.Text
            Dim l_SEV17 As String = txtCost_SEV17.Text
            Dim l_SEV18 As String = txtCost_SEV18.Text
            ' The PPCom amount is folded into SEV18, as PPComorf is folded into SEV18orf below.
            ' Example: SEV18 "100" and PPCom "50" count as 150 in
            ' txtCost_SUMSALL.
            l_SEV18 = CDbl(l_SEV18) + CDbl(txtCost_PPCom.Text)
            Dim l_SEV19 As String = txtCost_SEV19.Text

            Dim l_HCU As String = txtCost_HCU.Text
            Dim l_SEV01U As String = txtCost_SEV01U.Text
            Dim l_SEV02U As String = txtCost_SEV02U.Text
            Dim l_SEV03U As String = txtCost_SEV03U.Text
            Dim l_SEV04U As String = txtCost_SEV04U.Text
            Dim l_SEV05U As String = txtCost_SEV05U.Text
            Dim l_SEV06U As String = txtCost_SEV06U.Text
            Dim l_SEV07U As String = txtCost_SEV07U.Text
            Dim l_SEV08U As String = txtCost_SEV08U.Text
            Dim l_SEV09U As String = txtCost_SEV09U.Text
            Dim l_SEV10U As String = txtCost_SEV10U.Text
            Dim l_SEV11U As String = txtCost_SEV11U.Text
            Dim l_SEV12U As String = txtCost_SEV12U.Text
            Dim l_SEV13U As String = txtCost_SEV13U.Text
            Dim l_SEV14U As String = txtCost_SEV14U.Text
            Dim l_SEV15U As String = txtCost_SEV15U.Text
            Dim l_SEV16U As String = txtCost_SEV16U.Text
            Dim l_SEV17U As String = txtCost_SEV17U.Text
            Dim l_SEV18U As String = txtCost_SEV18U.Text
            Dim l_SEV19U As String = txtCost_SEV19U.Text

            ' Plain total of HC plus SEV01 to SEV19. Example: HC "200", SEV01 "300", SEV18 "100",
            ' PPCom "50" and the rest "0" gives "650.00".
            txtCost_SUMSALL.Text = (CDbl(l_HC) + CDbl(l_SEV01) + CDbl(l_SEV02) + CDbl(l_SEV03) + CDbl(l_SEV04) + CDbl(l_SEV05) + CDbl(l_SEV06) + CDbl(l_SEV07) + CDbl(l_SEV08) + CDbl(l_SEV09) + CDbl(l_SEV10) + CDbl(l_SEV11) + CDbl(l_SEV12) + CDbl(l_SEV13) + CDbl(l_SEV14) + CDbl(l_SEV15) + CDbl(l_SEV16) + CDbl(l_SEV17) + CDbl(l_SEV18) + CDbl(l_SEV19)).ToString("#,##0.00")
            txtCost_SUMSALLU.Text = (CDbl(l_HCU) + CDbl(l_SEV01U) + CDbl(l_SEV02U) + CDbl(l_SEV03U) + CDbl(l_SEV04U) + CDbl(l_SEV05U) + CDbl(l_SEV06U) + CDbl(l_SEV07U) + CDbl(l_SEV08U) + CDbl(l_SEV09U) + CDbl(l_SEV10U) + CDbl(l_SEV11U) + CDbl(l_SEV12U) + CDbl(l_SEV13U) + CDbl(l_SEV14U) + CDbl(l_SEV15U) + CDbl(l_SEV16U) + CDbl(l_SEV17U) + CDbl(l_SEV18U) + CDbl(l_SEV19U)).ToString("#,##0.00")

            '------------------------------------------------------------------------------------------------------------------

            Dim l_HCorf As String = txtCost_HCorf.Text
            Dim l_SEV01orf As String = txtCost_SEV01orf.Text
            Dim l_SEV02orf As String = txtCost_SEV02orf.Text
            Dim l_SEV03orf As String = txtCost_SEV03orf.Text
            Dim l_SEV04orf As String = txtCost_SEV04orf.Text
            Dim l_SEV05orf As String = txtCost_SEV05orf.Text
            Dim l_SEV06orf As String = txtCost_SEV06orf.Text
            Dim l_SEV07orf As String = txtCost_SEV07orf.Text
            Dim l_SEV08orf As String = txtCost_SEV08orf.Text
            Dim l_SEV09orf As String = txtCost_SEV09orf.Text
            Dim l_SEV10orf As String = txtCost_SEV10orf.Text
            Dim l_SEV11orf As String = txtCost_SEV11orf.Text
            Dim l_SEV12orf As String = txtCost_SEV12orf.Text
            Dim l_SEV13orf As String = txtCost_SEV13orf.Text
            Dim l_SEV14orf As String = txtCost_SEV14orf.Text
            Dim l_SEV15orf As String = txtCost_SEV15orf.Text
            Dim l_SEV16orf As String = txtCost_SEV16orf.Text
            Dim l_SEV17orf As String = txtCost_SEV17orf.Text
            Dim l_SEV18orf As String = txtCost_SEV18orf.Text
            ' PPComorf is added into the SEV18 orf figure the same way PPCom is added into SEV18
            ' above, so it counts in both orf sums.
            l_SEV18orf = CDbl(l_SEV18orf) + CDbl(txtCost_PPComorf.Text)
            Dim l_SEV19orf As String = txtCost_SEV19orf.Text

            Dim l_HCUorf As String = txtCost_HCUorf.Text
            Dim l_SEV01Uorf As String = txtCost_SEV01Uorf.Text
            Dim l_SEV02Uorf As String = txtCost_SEV02Uorf.Text
            Dim l_SEV03Uorf As String = txtCost_SEV03Uorf.Text
            Dim l_SEV04Uorf As String = txtCost_SEV04Uorf.Text
            Dim l_SEV05Uorf As String = txtCost_SEV05Uorf.Text
            Dim l_SEV06Uorf As String = txtCost_SEV06Uorf.Text
            Dim l_SEV07Uorf As String = txtCost_SEV07Uorf.Text
            Dim l_SEV08Uorf As String = txtCost_SEV08Uorf.Text
            Dim l_SEV09Uorf As String = txtCost_SEV09Uorf.Text
            Dim l_SEV10Uorf As String = txtCost_SEV10Uorf.Text
            Dim l_SEV11Uorf As String = txtCost_SEV11Uorf.Text
            Dim l_SEV12Uorf As String = txtCost_SEV12Uorf.Text
            Dim l_SEV13Uorf As String = txtCost_SEV13Uorf.Text
            Dim l_SEV14Uorf As String = txtCost_SEV14Uorf.Text
            Dim l_SEV15Uorf As String = txtCost_SEV15Uorf.Text
            Dim l_SEV16Uorf As String = txtCost_SEV16Uorf.Text
            Dim l_SEV17Uorf As String = txtCost_SEV17Uorf.Text
            Dim l_SEV18Uorf As String = txtCost_SEV18Uorf.Text
            Dim l_SEV19Uorf As String = txtCost_SEV19Uorf.Text

            ' The admit date, the main-right id and the project code drive the database checks
            ' that decide whether HCorf and HCUorf count in the orf totals.
            Dim d_demand = clsFunction.DateofStr(dateAdmit.Text)
            Dim v_maininscl As String = cboMainInscl.Right_id
            Dim v_mode As String = ""
            Dim chkacceptornotacceptORF As DataTable
            Dim chkORF = ""
            'ORF
            Dim chkDemand As DataTable = Lc_Business.CheckTableDEMAND(cboAE.SelectedIndex, d_demand, v_maininscl)
            ' The project code is the text before the first space in the project combo. With an
            ' empty combo the lookup gets an empty string.
            chkacceptornotacceptORF = Lc_Business.chkProjectcode_oprefer(cboProjects.Text.Split(" "c)(0))
            ' Only the first row of each lookup is read. If a lookup returns no rows, its flag
            ' stays at an empty string, which counts as "not set".
            If chkacceptornotacceptORF.Rows.Count <> 0 Then
                chkORF = chkacceptornotacceptORF.Rows(0)("CON_CHK_OPREFER").ToString
            End If
            If chkDemand.Rows.Count <> 0 Then ' ORF และ Demand
                v_mode = chkDemand.Rows(0)("OPREFER_MODE").ToString
            End If

            ' Either flag alone is enough to include the HC rows. Or evaluates both sides, but the
            ' lookups have already run at this point.
            If chkORF = "Y" Or v_mode = "S" Then '--ใช้ใน U2M 

                txtCost_SUMSALLorf.Text = (CDbl(l_HCorf) + CDbl(l_SEV01orf) + CDbl(l_SEV02orf) + CDbl(l_SEV03orf) + CDbl(l_SEV04orf) + CDbl(l_SEV05orf) + CDbl(l_SEV06orf) + CDbl(l_SEV07orf) + CDbl(l_SEV08orf) + CDbl(l_SEV09orf) + CDbl(l_SEV10orf) + CDbl(l_SEV11orf) + CDbl(l_SEV12orf) + CDbl(l_SEV13orf) + CDbl(l_SEV14orf) + CDbl(l_SEV15orf) + CDbl(l_SEV16orf) + CDbl(l_SEV17orf) + CDbl(l_SEV18orf) + CDbl(l_SEV19orf)).ToString("#,##0.00")
                txtCost_SUMSALLUorf.Text = (CDbl(l_HCUorf) + CDbl(l_SEV01Uorf) + CDbl(l_SEV02Uorf) + CDbl(l_SEV03Uorf) + CDbl(l_SEV04Uorf) + CDbl(l_SEV05Uorf) + CDbl(l_SEV06Uorf) + CDbl(l_SEV07Uorf) + CDbl(l_SEV08Uorf) + CDbl(l_SEV09Uorf) + CDbl(l_SEV10Uorf) + CDbl(l_SEV11Uorf) + CDbl(l_SEV12Uorf) + CDbl(l_SEV13Uorf) + CDbl(l_SEV14Uorf) + CDbl(l_SEV15Uorf) + CDbl(l_SEV16Uorf) + CDbl(l_SEV17Uorf) + CDbl(l_SEV18Uorf) + CDbl(l_SEV19Uorf)).ToString("#,##0.00")
            Else
                ' Neither flag is set, so HCorf and HCUorf are left out. Example: HCorf "500" with
                ' SEV01orf "300" and the rest "0" gives "300.00" here, but "800.00" in the branch
                ' above.
                txtCost_SUMSALLorf.Text = (CDbl(l_SEV01orf) + CDbl(l_SEV02orf) + CDbl(l_SEV03orf) + CDbl(l_SEV04orf) + CDbl(l_SEV05orf) + CDbl(l_SEV06orf) + CDbl(l_SEV07orf) + CDbl(l_SEV08orf) + CDbl(l_SEV09orf) + CDbl(l_SEV10orf) + CDbl(l_SEV11orf) + CDbl(l_SEV12orf) + CDbl(l_SEV13orf) + CDbl(l_SEV14orf) + CDbl(l_SEV15orf) + CDbl(l_SEV16orf) + CDbl(l_SEV17orf) + CDbl(l_SEV18orf) + CDbl(l_SEV19orf)).ToString("#,##0.00")
                txtCost_SUMSALLUorf.Text = (CDbl(l_SEV01Uorf) + CDbl(l_SEV02Uorf) + CDbl(l_SEV03Uorf) + CDbl(l_SEV04Uorf) + CDbl(l_SEV05Uorf) + CDbl(l_SEV06Uorf) + CDbl(l_SEV07Uorf) + CDbl(l_SEV08Uorf) + CDbl(l_SEV09Uorf) + CDbl(l_SEV10Uorf) + CDbl(l_SEV11Uorf) + CDbl(l_SEV12Uorf) + CDbl(l_SEV13Uorf) + CDbl(l_SEV14Uorf) + CDbl(l_SEV15Uorf) + CDbl(l_SEV16Uorf) + CDbl(l_SEV17Uorf) + CDbl(l_SEV18Uorf) + CDbl(l_SEV19Uorf)).ToString("#,##0.00")
            End If

        Catch ex As Exception
            Debug.Write(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the instrument calculator for SEV02 and copies its result back into the SEV02 and
    ''' SEV02U boxes.
    ''' </summary>
    Private Sub cmdFindInstrument_Click(sender As Object, e As EventArgs) Handles cmdFindInstrument.Click
        Try
            'Check Date Admit
            If clsFunction.DateofStr(dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            ' The dialog gets its starting values through EclaimModule.Reg, so these must be set
            ' before ShowDialog and read back only after it closes.
            EclaimModule.Reg.SEV02 = txtCost_SEV02.Text
            EclaimModule.Reg.SEV02U = txtCost_SEV02U.Text

            Dim frmCalSer As New frmCalculateInstrument
            frmCalSer.ptype = "OP"
            ' The dialog is read-only whenever saving is disabled on this form. gdate gets the raw
            ' date text here, whereas cmdFindOth passes the converted value.
            frmCalSer.ReadonlyMode = Not cmdSave.Enabled
            frmCalSer.maininscl = cboMainInscl.Right_id
            frmCalSer.gdate = dateAdmit.Text
            frmCalSer.ShowDialog()

            ' Writing the boxes raises their TextChanged events, which recalculates the totals.
            ' Any exception in this handler is silently dropped, and the dialog is then not
            ' disposed.
            txtCost_SEV02.Text = EclaimModule.Reg.SEV02
            txtCost_SEV02U.Text = EclaimModule.Reg.SEV02U
            frmCalSer.Dispose()
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same round trip as cmdFindInstrument, but for SEV19 and SEV19U through the other-service
    ''' dialog. It has no admit-date check before opening.
    ''' </summary>
    Private Sub cmdFindOth_Click(sender As Object, e As EventArgs) Handles cmdFindOth.Click
        Try
            EclaimModule.Reg.SEV19 = txtCost_SEV19.Text
            EclaimModule.Reg.SEV19U = txtCost_SEV19U.Text

            Dim frmCalSer As New frmCalculateSeviceOth
            frmCalSer.maininscl = cboMainInscl.Right_id
            frmCalSer.ReadonlyMode = Not cmdSave.Enabled
            frmCalSer.gdate = clsFunction.DateofStr(dateAdmit.Text)
            frmCalSer.ShowDialog()

            txtCost_SEV19.Text = EclaimModule.Reg.SEV19
            txtCost_SEV19U.Text = EclaimModule.Reg.SEV19U
            frmCalSer.Dispose()
        Catch Ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for the SEV, U, orf and PPCom boxes. The HC, HCU, HCorf and HCUorf boxes are
    ''' not in this list, so editing them does not recalculate here. Each change re-runs both
    ''' Lc_Business lookups in CalculateServiceCost, then CheckAttachment.
    ''' </summary>
    Private Sub txtCost_AllSev_TextChanged(sender As Object, e As EventArgs) Handles txtCost_SEV19U.TextChanged, txtCost_SEV18U.TextChanged, txtCost_SEV17U.TextChanged, txtCost_SEV16U.TextChanged, txtCost_SEV15U.TextChanged, txtCost_SEV14U.TextChanged, txtCost_SEV13U.TextChanged, txtCost_SEV12U.TextChanged, txtCost_SEV11U.TextChanged, txtCost_SEV10U.TextChanged, txtCost_SEV09U.TextChanged, txtCost_SEV08U.TextChanged, txtCost_SEV07U.TextChanged, txtCost_SEV06U.TextChanged, txtCost_SEV05U.TextChanged, txtCost_SEV02U.TextChanged, txtCost_SEV01U.TextChanged, txtCost_SEV19.TextChanged, txtCost_SEV17.TextChanged, txtCost_PPCom.TextChanged, txtCost_SEV18.TextChanged, txtCost_SEV05.TextChanged, txtCost_SEV06.TextChanged, txtCost_SEV15.TextChanged, txtCost_SEV16.TextChanged, txtCost_SEV14.TextChanged, txtCost_SEV13.TextChanged, txtCost_SEV12.TextChanged, txtCost_SEV11.TextChanged, txtCost_SEV10.TextChanged, txtCost_SEV09.TextChanged, txtCost_SEV08.TextChanged, txtCost_SEV07.TextChanged, txtCost_SEV02.TextChanged, txtCost_SEV01.TextChanged, txtCost_SEV01orf.TextChanged, txtCost_SEV10Uorf.TextChanged, txtCost_SEV10orf.TextChanged, txtCost_SEV19Uorf.TextChanged, txtCost_SEV18Uorf.TextChanged, txtCost_SEV17Uorf.TextChanged, txtCost_SEV16Uorf.TextChanged, txtCost_SEV15Uorf.TextChanged, txtCost_SEV14Uorf.TextChanged, txtCost_SEV13Uorf.TextChanged, txtCost_SEV12Uorf.TextChanged, txtCost_SEV11Uorf.TextChanged, txtCost_SEV09Uorf.TextChanged, txtCost_SEV08Uorf.TextChanged, txtCost_SEV07Uorf.TextChanged, txtCost_SEV06Uorf.TextChanged, txtCost_SEV05Uorf.TextChanged, txtCost_SEV04Uorf.TextChanged, txtCost_SEV03Uorf.TextChanged, txtCost_SEV02Uorf.TextChanged, txtCost_SEV01Uorf.TextChanged, txtCost_SEV19orf.TextChanged, txtCost_SEV17orf.TextChanged, txtCost_PPComorf.TextChanged, txtCost_SEV18orf.TextChanged, txtCost_SEV03orf.TextChanged, txtCost_SEV04orf.TextChanged, txtCost_SEV05orf.TextChanged, txtCost_SEV06orf.TextChanged, txtCost_SEV15orf.TextChanged, txtCost_SEV16orf.TextChanged, txtCost_SEV14orf.TextChanged, txtCost_SEV13orf.TextChanged, txtCost_SEV12orf.TextChanged, txtCost_SEV11orf.TextChanged, txtCost_SEV09orf.TextChanged, txtCost_SEV08orf.TextChanged, txtCost_SEV07orf.TextChanged, txtCost_SEV02orf.TextChanged, txtCost_SEV03.TextChanged, txtCost_SEV04.TextChanged, txtCost_SEV03U.TextChanged, txtCost_SEV04U.TextChanged
        CalculateServiceCost()
        CheckAttachment()
    End Sub
#End Region

    ''' <summary>
    ''' A second handler on cmdAdd.Click that switches the form into OP mode. Its order relative to
    ''' any other cmdAdd handler follows how the handlers are attached.
    ''' </summary>
    Private Sub cmdAdd_Click2(sender As Object, e As EventArgs) Handles cmdAdd.Click

        SetOPMode()

    End Sub

    ''' <summary>
    ''' Cancel resets the form to OP mode and then disables the per-service lookup buttons, so they
    ''' stay off until something re-enables them.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        SetOPMode()

        '////// but Add /////////
        cmdFindIcu.Enabled = False
        cmdFindDrug.Enabled = False
        pnlDrugF7.Enabled = False
        cmdFindInstrument.Enabled = False
        cmdFindMedsup.Enabled = False
        cmdFindOth.Enabled = False
        cmdSev7.Enabled = False
        cmdSev12.Enabled = False
        cmdSev15.Enabled = False
    End Sub
    ''' <summary>
    ''' Override of the PatientForm hook that disables the data-entry panels, including both
    ''' service-cost panels. Errors are ignored.
    ''' </summary>
    Public Overrides Sub LockCtrl()
        Try
            PanelF1.Enabled = False
            PanelData.Enabled = False
            PanelHmain.Enabled = False
            PanelType.Enabled = False
            PanelICD10.Enabled = False
            PanelICDCM.Enabled = False
            PanelHC.Enabled = False
            pnlTabCA.Enabled = False
            PanelPPCOM.Enabled = False
            PanelServiceCost.Enabled = False
            PanelServiceCostorf.Enabled = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Re-enables the entry panels. It does not directly re-enable PanelHC, pnlTabCA,
    ''' PanelServiceCost or PanelServiceCostorf, which LockCtrl disabled.
    ''' </summary>
    Public Overrides Sub UnLockCtrl()
        Dim select_date As String = ""
        Try
            PanelF1.Enabled = True
            PanelData.Enabled = True
            PanelHmain.Enabled = True
            PanelType.Enabled = True
            PanelICD10.Enabled = True
            PanelICDCM.Enabled = True
            ' This is an ordinal string comparison against a fixed value, so it relies on
            ' DateofStr returning fixed-width digit strings. An empty admit date gives "", which
            ' sorts lower, so PPCom stays disabled.
            If clsFunction.DateofStr(dateAdmit.Text) < "25611001" Then
                PanelPPCOM.Enabled = False
            Else
                PanelPPCOM.Enabled = True
            End If
            ' With no admit date, the project list is filtered using the saved date Lc_DateSave
            ' instead.
            If dateAdmit.Text = "" Then
                select_date = clsFunction.DateofStr(Lc_DateSave)
                filterProjectcode(cboProjects, cboMainInscl.Right_id, select_date)
            End If
            CheckPAGE_edit()

            txtCaFormula.Enabled = True
            btnCaAdd.Enabled = True
            btnCaDel.Enabled = True
            btnCASearch.Enabled = True
            btnCaEdit.Text = "      แก้ไข"

        Catch ex As Exception

        End Try
    End Sub
    'Quick Nav
    Private Sub ExplorerBar1_ItemClick(sender As Object, e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles ExplorerBar1.ItemClick
        ' Each menu key opens a search dialog. The dialog reports the pick through
        ' ClsVariableShare, and a record is loaded only if that shared state shows a completed
        ' search. Item1 does nothing.
        Try
            With ExplorerBar1
                Select Case .SelectedItem.Key
                    Case "Item1"
                    Case "Item2"
                        ' DiscardConfirm must return True before any dialog opens, so that unsaved
                        ' edits are not lost silently.
                        If Not DiscardConfirm() Then Exit Sub
                        ' The current claim number is kept so it can be restored if the dialog
                        ' closes without a usable pick.
                        Dim WinApp_ClaimNo As String = ClsVariableShare.WinApp_ClaimNo
                        Dim frmQuickNav As New frmSearchDataOPDandIPD
                        frmQuickNav.SetPERSON_TYPE = "1"
                        frmQuickNav.ShowDialog()
                        ' All three conditions are needed: a claim number, a person id and the
                        ' Search flag that marks a completed search.
                        If ClsVariableShare.WinApp_ClaimNo <> "" And ClsVariableShare.WinApp_Pid <> "" And ClsVariableShare.WinApp_Search Then
                            SearchReg(ClsVariableShare.WinApp_ClaimNo)
                            ' The flag is cleared right after use so that a later dialog cannot
                            ' reuse a stale pick.
                            ClsVariableShare.WinApp_Search = False
                            Lc_DS = ClsVariableShare.WinApp_DSForQuickNav
                            Lc_CurrentRow = ClsVariableShare.WinApp_SelectedRow
                            Lc_QuickNavType = "OPD"
                            lblRowCount.Text = Lc_DS.Rows.Count
                            ' Lc_CurrentRow is zero-based, so row 0 shows as "1".
                            lblCurrentRow.Text = Lc_CurrentRow + 1
                            If cboMainInscl.SelectedItem IsNot Nothing Then
                                ' Splits the right's text onto two lines after its third
                                ' character. If the text is shorter than 3 characters, Insert
                                ' throws and the catch shows the message.
                                lblSelectedMaininscl.Text = cboMainInscl.SelectedItem.ToString.Insert(3, vbNewLine)
                            End If
                        Else
                            ' No usable pick was made, so the shared claim number is put back to
                            ' its value before the dialog opened.
                            ClsVariableShare.WinApp_ClaimNo = WinApp_ClaimNo
                        End If
                    Case "Item12", "Item12R"
                        If Not DiscardConfirm() Then Exit Sub
                        Dim frmQuickNav As New frmSearchData12Files
                        frmQuickNav.SetPERSON_TYPE = "1"
                        frmQuickNav.SetSVC_TYPE = ""
                        ' Item12R passes different person and service type values to the 12-file
                        ' search than Item12 does.
                        If .SelectedItem.Key = "Item12R" Then
                            frmQuickNav.SetPERSON_TYPE = "3"
                            frmQuickNav.SetSVC_TYPE = "9"
                        End If
                        frmQuickNav.ShowDialog()
                        ' Here only a 12-file id and the Search flag are checked, with no person
                        ' id.
                        If ClsVariableShare.WinApp_12FID <> "" And ClsVariableShare.WinApp_Search Then
                            search12F(ClsVariableShare.WinApp_12FID)
                            ClsVariableShare.WinApp_Search = False
                            Lc_DS = ClsVariableShare.WinApp_DSForQuickNav
                            Lc_CurrentRow = ClsVariableShare.WinApp_SelectedRow
                            Lc_QuickNavType = "12"
                            lblRowCount.Text = Lc_DS.Rows.Count
                            lblCurrentRow.Text = Lc_CurrentRow + 1
                            If cboMainInscl.SelectedItem IsNot Nothing Then
                                lblSelectedMaininscl.Text = cboMainInscl.SelectedItem.ToString.Insert(3, vbNewLine)
                            End If

                            ' checkORF is reset after a 12-file record loads.
                            checkORF = False
                        End If
                    Case "Item18"
                        If Not DiscardConfirm() Then Exit Sub
                        Dim frmQuickNav As New frmSearchData18Files
                        frmQuickNav.ShowDialog()
                        ' The 18-file branch does not check or clear the Search flag. A non-empty
                        ' id alone triggers the load, using the other shared values as given.
                        If ClsVariableShare.WinApp_18FID <> "" Then
                            search18F(ClsVariableShare.WinApp_18FID, ClsVariableShare.WinApp_18PID, ClsVariableShare.WinApp_18HN, ClsVariableShare.WinApp_18FDateADM, ClsVariableShare.WinApp_18FSEQ)
                        End If
                End Select
            End With
        Catch ex As Exception
            ' Unlike the cost handlers, errors from navigation are shown to the user.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
