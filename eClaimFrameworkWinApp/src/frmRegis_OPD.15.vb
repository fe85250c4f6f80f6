' Recalculates the outpatient registration form's service-cost text boxes and reconfigures its
' controls when the main insurance right changes. reCalculate runs each calculator form without
' showing it: it calls loaddata, then update_serviceitem, then Close. Each run leaves its totals
' in EclaimModule.Reg, and those totals are copied into the matching txtCost boxes straight away.
' Changing cboMainInscl clears the cached item tables (dtDrug, dtSev6 and the others), reapplies
' the layout for the right through setFormByMaininscl and EnableControlByMaininscl, reloads cboAE
' and zeroes the costs. The cmdSevNVisible helpers pair each calculator button's visibility with
' whether its cost boxes can be typed into. The sev1315, sev67 and sev8 flags gate when the
' date-based switches act.
Imports System.IO.StringReader
Imports System.Data.SqlClient
Imports _eClaim.Framework.DataAccess
Imports com.hitec.DRG
Imports _eClaim.Framework
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.SqlMySql
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.BusinessEntity
Imports System.Drawing

Partial Public Class frmRegis_OPD
    Inherits PatientForm

#Region "Cal Kidney Cost"

    Private Sub reCalculate()
        ' Two paths. The referral path runs when the cboAE text starts with "OP Refer" or the
        ' referral cost panel is enabled; it fills the boxes ending in "orf" and runs every
        ' calculator it uses unconditionally. Otherwise only the plain boxes are filled, and only
        ' for calculators whose button is visible.
        If Me.cboAE.SelectedItem.ToString.StartsWith("OP Refer") Or Me.PanelServiceCostorf.Enabled Then
            ' The copy from EclaimModule.Reg must follow update_serviceitem, because that call is
            ' where the calculator writes its totals. This single run supplies every SEV05 to
            ' SEV14 pair copied below.
            Dim frmspecial As New frmCalculateSpecialDiag
            frmspecial.loaddata()
            frmspecial.updateServiceitem()
            frmspecial.Close()
            'Ins_refer
            txtCost_SEV05orf.Text = EclaimModule.Reg.SEV05
            txtCost_SEV05Uorf.Text = EclaimModule.Reg.SEV05U
            txtCost_SEV06orf.Text = EclaimModule.Reg.SEV06
            txtCost_SEV06Uorf.Text = EclaimModule.Reg.SEV06U
            txtCost_SEV07orf.Text = EclaimModule.Reg.SEV07
            txtCost_SEV07Uorf.Text = EclaimModule.Reg.SEV07U
            txtCost_SEV08orf.Text = EclaimModule.Reg.SEV08
            txtCost_SEV08Uorf.Text = EclaimModule.Reg.SEV08U
            txtCost_SEV09orf.Text = EclaimModule.Reg.SEV09
            txtCost_SEV09Uorf.Text = EclaimModule.Reg.SEV09U
            txtCost_SEV10orf.Text = EclaimModule.Reg.SEV10
            txtCost_SEV10Uorf.Text = EclaimModule.Reg.SEV10U
            txtCost_SEV11orf.Text = EclaimModule.Reg.SEV11
            txtCost_SEV11Uorf.Text = EclaimModule.Reg.SEV11U
            txtCost_SEV12orf.Text = EclaimModule.Reg.SEV12
            txtCost_SEV12Uorf.Text = EclaimModule.Reg.SEV12U
            txtCost_SEV13orf.Text = EclaimModule.Reg.SEV13
            txtCost_SEV13Uorf.Text = EclaimModule.Reg.SEV13U
            txtCost_SEV14orf.Text = EclaimModule.Reg.SEV14
            txtCost_SEV14Uorf.Text = EclaimModule.Reg.SEV14U

            ' The instrument, other-service and drug calculators run after the special-diagnosis
            ' one, so the values for SEV02, SEV19, SEV03 and SEV04 come from their own runs.
            Dim fm2_cal As New frmCalculateInstrument
            fm2_cal.loaddata()
            fm2_cal.update_serviceitem()
            fm2_cal.Close()
            'Ins
            txtCost_SEV02orf.Text = EclaimModule.Reg.SEV02
            txtCost_SEV02Uorf.Text = EclaimModule.Reg.SEV02U

            Dim fm3_cal As New frmCalculateSeviceOth
            fm3_cal.loadData()
            fm3_cal.update_serviceItem()
            fm3_cal.Close()
            'Oth
            txtCost_SEV19orf.Text = EclaimModule.Reg.SEV19
            txtCost_SEV19Uorf.Text = EclaimModule.Reg.SEV19U


            Dim fm4_cal As New frmDrugCatalog
            fm4_cal.loadData()
            fm4_cal.update_serviceItem()
            fm4_cal.Close()
            'Dru
            txtCost_SEV03orf.Text = EclaimModule.Reg.SEV03
            txtCost_SEV03Uorf.Text = EclaimModule.Reg.SEV03U
            txtCost_SEV04orf.Text = EclaimModule.Reg.SEV04
            txtCost_SEV04Uorf.Text = EclaimModule.Reg.SEV04U
        Else

            ' Non-referral path: the instrument and other-service calculators always run, and the
            ' rest depend on which calculator buttons setFormByMaininscl and the ControlSev
            ' helpers left visible.
            Dim fm2_cal As New frmCalculateInstrument
            fm2_cal.loaddata()
            fm2_cal.update_serviceitem()
            fm2_cal.Close()
            'Ins
            txtCost_SEV02.Text = EclaimModule.Reg.SEV02
            txtCost_SEV02U.Text = EclaimModule.Reg.SEV02U

            Dim fm3_cal As New frmCalculateSeviceOth
            fm3_cal.loadData()
            fm3_cal.update_serviceItem()
            fm3_cal.Close()
            'Oth
            txtCost_SEV19.Text = EclaimModule.Reg.SEV19
            txtCost_SEV19U.Text = EclaimModule.Reg.SEV19U
                ' Drug totals are not copied here; UpdateDrugCost runs after the drug calculator
                ' has refreshed EclaimModule.Reg.
                If cmdFindDrug.Visible = True Then
                    ' 4 Dru
                    Dim fm4_cal As New frmDrugCatalog
                    fm4_cal.loadData()
                    fm4_cal.update_serviceItem()
                    fm4_cal.Close()

                    UpdateDrugCost()
                End If

            'Ins_ICU
            If cmdFindIcu.Visible = True Then
                Dim fm1_cal As New frmCalculateICU
                fm1_cal.loaddata()
                fm1_cal.update_serviceitem()
                fm1_cal.Close()
                ' The boxes are overwritten only when either total differs from "0.00" as text.
                ' For example, SEV01 = "0.00" and SEV01U = "0.00" leave whatever is already in the
                ' boxes, which keeps a hand-entered amount when the boxes are editable for UCS or
                ' SSS. A total of "0" would still count as different from "0.00" and be copied.
                If EclaimModule.Reg.SEV01 <> "0.00" Or EclaimModule.Reg.SEV01U <> "0.00" Then
                    txtCost_SEV01.Text = EclaimModule.Reg.SEV01
                    txtCost_SEV01U.Text = EclaimModule.Reg.SEV01U
                End If

            End If

            'Ins_MedSup
            If cmdFindMedsup.Visible = True Then
                Dim fm5_cal As New frmCalculateMedSupply
                fm5_cal.loaddata()
                fm5_cal.update_serviceitem()
                fm5_cal.Close()
                txtCost_SEV05.Text = EclaimModule.Reg.SEV05
                txtCost_SEV05U.Text = EclaimModule.Reg.SEV05U
            End If

            'Ins_MS2
            If cmdSev6.Visible = True Then
                Dim fm6_cal As New frmCalSev6
                fm6_cal.loaddata()
                fm6_cal.update_serviceitem()
                fm6_cal.Close()
                txtCost_SEV06.Text = EclaimModule.Reg.SEV06
                txtCost_SEV06U.Text = EclaimModule.Reg.SEV06U
            End If

            'Ins_MS3
            If cmdSev7.Visible = True Then
                Dim fm7_cal As New frmCalSev7
                fm7_cal.loaddata()
                fm7_cal.update_serviceitem()
                fm7_cal.Close()
                ' Same text comparison as for SEV01: both totals equal to "0.00" leave the boxes
                ' unchanged. cmdSev7Visible makes these boxes editable for UCS and SSS even while
                ' the button is shown.
                If EclaimModule.Reg.SEV07 <> "0.00" Or EclaimModule.Reg.SEV07U <> "0.00" Then
                    txtCost_SEV07.Text = EclaimModule.Reg.SEV07
                    txtCost_SEV07U.Text = EclaimModule.Reg.SEV07U
                End If

            End If

            'Ins_MS4
            If cmdSev8.Visible = True Then
                Dim fm8_cal As New frmCalSev8
                fm8_cal.loaddata()
                fm8_cal.update_serviceitem()
                fm8_cal.Close()
                txtCost_SEV08.Text = EclaimModule.Reg.SEV08
                txtCost_SEV08U.Text = EclaimModule.Reg.SEV08U
            End If

            'Org
            If cmdSev12.Visible = True Then
                Dim fm12_cal As New frmCalSev12
                fm12_cal.loaddata()
                fm12_cal.update_serviceitem()
                fm12_cal.Close()
                txtCost_SEV12.Text = EclaimModule.Reg.SEV12
                txtCost_SEV12U.Text = EclaimModule.Reg.SEV12U
            End If

            'Instrument
            If cmdSev13.Visible = True Then
                Dim fm13_cal As New frmSev13
                fm13_cal.loaddata()
                fm13_cal.update_serviceitem()
                fm13_cal.Close()
                txtCost_SEV13.Text = EclaimModule.Reg.SEV13
                txtCost_SEV13U.Text = EclaimModule.Reg.SEV13U
            End If
            'Kidney
            If cmdSev15.Visible = True Then
                Dim fm15_cal As New frmSev15
                fm15_cal.loaddata()
                fm15_cal.update_serviceitem()
                fm15_cal.Close()
                ' Kidney totals follow the same rule: they are copied only when at least one
                ' differs from the exact text "0.00".
                If EclaimModule.Reg.SEV15 <> "0.00" Or EclaimModule.Reg.SEV15U <> "0.00" Then
                    txtCost_SEV15.Text = EclaimModule.Reg.SEV15
                    txtCost_SEV15U.Text = EclaimModule.Reg.SEV15U
                End If
        End If
        End If

        ' These three run on both paths and only after every box has been refreshed, so they work
        ' from the new values.
        calculate_opheart()
        CalCaCost()
        CalculateServiceCost()
    End Sub
#End Region

    ''' <summary>
    ''' Although the name says SelectionChangeCommitted, this handler is bound to
    ''' SelectedIndexChanged, so it also runs when the index is changed from code. The cached tables
    ''' are set to Nothing before the layout is rebuilt, so the calculators do not reuse items
    ''' gathered under the previous right.
    ''' </summary>
    Private Sub cboMainInscl_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMainInscl.SelectedIndexChanged
        Try

            CheckPAGE()
            dtDrug = Nothing
            dtMedSup = Nothing
            dtIcu = Nothing
            dtSev12 = Nothing
            dtSev13 = Nothing
            dtSev15 = Nothing
            dtSev6 = Nothing
            dtSev7 = Nothing
            dtSev8 = Nothing
            lviInstrument = Nothing
            lviServiceOth = Nothing

            setFormByMaininscl()
            clearCA()
            clearRAdio()

            ' Insert puts a line break after the third character. For example, a seven-character
            ' item "UCS xxx" becomes "UCS" on one line and " xxx" on the next. Text shorter than
            ' three characters would make Insert throw, and the Catch below would take over.
            If cboMainInscl.SelectedItem IsNot Nothing Then lblSelectedMaininscl.Text = cboMainInscl.SelectedItem.ToString.Insert(3, vbCrLf)

            ' Right_main "C" clears the panels for the other rights' sections so no values left
            ' from a previous right remain.
            If cboMainInscl.Right_main = "C" Then
                ClearControl(PanelHC)
                ClearControl(panelCA1)
                ClearControl(panelCA2)
                ClearControl(panelCA4)
                ClearControl(panelLL)
                ClearControl(pnlTabCA)
                ClearControl(PanelPPCOM)

            End If


            ' cboAE is refilled from LkTableDEMAND for the admit date and right id. Setting
            ' SelectedIndex inside the loop leaves it at 0 after the last row. An empty table
            ' leaves cboAE empty with no selection.
            Me.cboAE.Items.Clear()
            Dim dateAdmit1 As String = clsFunction.DateofStr(Me.dateAdmit.Text)
            Dim gender As String
            If txtSex.Text = "ชาย" Then
                gender = "1"
            Else
                gender = "2"
            End If
            Dim tb As DataTable = ClsBusiness.Lc_Business.LkTableDEMAND("", dateAdmit1, cboMainInscl.Right_id)
            If tb.Rows.Count <> 0 Then
                For i As Integer = 0 To tb.Rows.Count - 1
                    Me.cboAE.Items.Add(tb.Rows(i)("name").ToString)
                    cboAE.SelectedIndex = 0
                Next
            End If
            ' Each listed cost pair is reset to "0.00" so totals from the previous right are not
            ' carried over. Pairs not listed keep their text.
            txtCost_SEV01.Text = "0.00"
            txtCost_SEV01U.Text = "0.00"
            txtCost_SEV02.Text = "0.00"
            txtCost_SEV02U.Text = "0.00"
            txtCost_SEV03.Text = "0.00"
            txtCost_SEV03U.Text = "0.00"
            txtCost_SEV04.Text = "0.00"
            txtCost_SEV04U.Text = "0.00"
            txtCost_SEV05.Text = "0.00"
            txtCost_SEV05U.Text = "0.00"
            txtCost_SEV06.Text = "0.00"
            txtCost_SEV06U.Text = "0.00"
            txtCost_SEV07.Text = "0.00"
            txtCost_SEV07U.Text = "0.00"
            txtCost_SEV08.Text = "0.00"
            txtCost_SEV08U.Text = "0.00"
            txtCost_SEV12.Text = "0.00"
            txtCost_SEV12U.Text = "0.00"
            txtCost_SEV13.Text = "0.00"
            txtCost_SEV13U.Text = "0.00"
            txtCost_SEV15.Text = "0.00"
            txtCost_SEV15U.Text = "0.00"
            txtCost_SEV18.Text = "0.00"
            txtCost_SEV18U.Text = "0.00"
            txtCost_SEV19.Text = "0.00"
            txtCost_SEV19U.Text = "0.00"
            ' The admit date used for project filtering falls back to Lc_DateSave when the date
            ' box is empty.
            If dateAdmit.Text = "" Then
                dateAdmit1 = clsFunction.DateofStr(Lc_DateSave)
            Else
                dateAdmit1 = clsFunction.DateofStr(Me.dateAdmit.Text)
            End If
            filterProjectcode(cboProjects, cboMainInscl.Right_id, dateAdmit1)
            filterRelateInscl()

            ' SEV01 can be typed into only for UCS and SSS; for every other right it is read-only
            ' and shown in grey.
            If cboMainInscl.Right_id = "UCS" Or cboMainInscl.Right_id = "SSS" Then
                txtCost_SEV01.ReadOnly = False
                txtCost_SEV01U.ReadOnly = False
                txtCost_SEV01.BackColor = Me.color1
                txtCost_SEV01U.BackColor = Me.color1
            Else
                txtCost_SEV01.ReadOnly = True
                txtCost_SEV01U.ReadOnly = True
                txtCost_SEV01.BackColor = Color.Gainsboro
                txtCost_SEV01U.BackColor = Color.Gainsboro
            End If

            ' These run last so they see the reloaded cboAE and the layout from
            ' setFormByMaininscl. ControlSev1315 tests cboAE.SelectedIndex.
            ControlSev67()

            Checksev12()
            ControlSev1315()
            CheckANC()
        Catch ex As Exception
            ' Any exception shows its stack trace and ends the handler, so the steps after the
            ' failing one are skipped.
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' There are three layouts: Right_main "C", a Right_id starting with "S", and every other
    ''' right. EnableControlByMaininscl runs first to set panel enablement; the button visibility
    ''' below is applied after it.
    ''' </summary>
    Public Overrides Sub setFormByMaininscl()
        Try
            EnableControlByMaininscl()

            ' For "C", the main-facility fields are cleared and the ICU, drug and medical-supply
            ' buttons are enabled and shown. The date-driven SEV13, SEV15, SEV6 and SEV7 switches
            ' are applied at once.
            If cboMainInscl.Right_main = "C" Then

                cmdFindIcu.Enabled = True
                cmdFindDrug.Enabled = True
                cmdFindMedsup.Enabled = True

                txtHmain.Clear()
                txtHmainName.Clear()
                txtProvinceHmain.Clear()
                txtHmainZone.Clear()
                cmdFindIcu.Show()

                cmdFindIcu.Show()
                cmdFindDrugVisible(True)
                cmdFindMedsupVisible(True)
                ControlSev1315()
                ControlSev67()

                hmainProvVisible(True)

            ElseIf cboMainInscl.Right_id.StartsWith("S") Then

                ClearControl(pnlNewRightInfo)

                ' The date check is a string comparison, so it only orders correctly when
                ' DateofStr returns the same fixed-width digit form as the literal. For example,
                ' "25630301" sorts below "25630302", which hides the ICU and drug buttons.
                If DateofStr(dateAdmit.Text) < "25630302" Then
                    cmdFindIcuVisible(False)
                    cmdFindDrugVisible(False)
                Else
                    cmdFindIcuVisible(True)
                    cmdFindDrugVisible(True)
                End If
                cmdSev6Visible(False)
                cmdSev8Visible(False)
                cmdSev7Visible(True)
                cmdFindMedsupVisible(False)
                cmdSev13Visible(False)
                cmdSev15Visible(False)
                hmainProvVisible(False)
                setDefaultHmain_Hcode()

            Else

                ClearControl(pnlNewRightInfo)
                cmdSev7Visible(True)
                cmdSev6Visible(False)
                cmdSev8Visible(False)
                ' For rights that are neither "C" nor "S", the drug button is always shown. ICU
                ' and SEV15 each appear only from their own cut-off string onward.
                If DateofStr(dateAdmit.Text) < "25630302" Then
                    cmdFindIcuVisible(False)
                Else
                    cmdFindIcuVisible(True)
                End If
                cmdFindDrugVisible(True)
                cmdFindMedsupVisible(False)
                cmdSev13Visible(False)
                If DateofStr(dateAdmit.Text) < "25631001" Then
                    cmdSev15Visible(False)
                Else
                    cmdSev15Visible(True)
                End If

                hmainProvVisible(True)
            End If

            ' The "S" test is repeated after the three branches, so the SEV6 and SEV8 buttons end
            ' hidden for "S" rights. It also switches between pnlSSS and pnlNewRightInfo and sets
            ' the matching label texts.
            If cboMainInscl.Right_id.StartsWith("S") Then
                cmdSev6Visible(False)
                cmdSev8Visible(False)
                pnlSSS.Show()
                pnlNewRightInfo.Hide()
                lblHmain.Text = "สถานพยาบาลหลัก :"
                lblHosConfig.Text = "สถานพยาบาลที่บันทึกข้อมูล :"
            Else
                pnlSSS.Hide()
                pnlNewRightInfo.Show()
                lblHmain.Text = "หน่วยบริการหลัก :"
                lblHosConfig.Text = "หน่วยบริการที่รักษา :"
            End If

            Checksev12()
            filterIdType(cboMainInscl.Right_id)


            LoadAppealReason()
        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' This form keeps PanelPPCOM disabled whenever this override is called, including after
    ''' EnableControlByMaininscl has enabled it for the non-"C", non-"S" rights.
    ''' </summary>
    Public Overrides Sub setPanelPPCOM()
        Try
            PanelPPCOM.Enabled = False
        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' The sev1315 flag gates both blocks: the first acts only while it is False and the admit date
    ''' is on or after the cut-off, the second only while it is True and the date is before it. Each
    ''' acting branch zeroes the SEV13 and SEV15 boxes.
    ''' </summary>
    Private Sub ControlSev1315()

        If DateofStr(dateAdmit.Text) >= "25591001" And sev1315 = False Then
            If cboMainInscl.Right_main = "C" Then

                cmdSev13Visible(True)
                cmdSev15Visible(True)

                txtCost_SEV13.Text = "0.00"
                txtCost_SEV13U.Text = "0.00"
                txtCost_SEV15.Text = "0.00"
                txtCost_SEV15U.Text = "0.00"

            ElseIf cboMainInscl.Right_id = "UCS" And DateofStr(dateAdmit.Text) >= "25631001" And cboAE.SelectedIndex <> 4 And cboAE.SelectedIndex <> 5 And cboAE.SelectedIndex <> 6 Then
                cmdSev13Visible(False)
                cmdSev15Visible(True)

                txtCost_SEV13.Text = "0.00"
                txtCost_SEV13U.Text = "0.00"
                txtCost_SEV15.Text = "0.00"
                txtCost_SEV15U.Text = "0.00"


            Else
                cmdSev13Visible(False)
                cmdSev15Visible(False)

                txtCost_SEV13.Text = "0.00"
                txtCost_SEV13U.Text = "0.00"
                txtCost_SEV15.Text = "0.00"
                txtCost_SEV15U.Text = "0.00"

            End If
        End If
        ' Going back before the cut-off also drops the cached SEV13 and SEV15 tables, so their
        ' calculators start empty.
        If DateofStr(dateAdmit.Text) < "25591001" And sev1315 Then
            cmdSev13Visible(False)
            cmdSev15Visible(False)
            txtCost_SEV13.Text = "0.00"
            txtCost_SEV13U.Text = "0.00"
            txtCost_SEV15.Text = "0.00"
            txtCost_SEV15U.Text = "0.00"
            dtSev13 = Nothing
            dtSev15 = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Acts only for Right_main "C". SEV6 and SEV7 share one cut-off and the sev67 flag; SEV8 has a
    ''' later cut-off and its own sev8 flag. Each switch zeroes its boxes, and hiding also clears
    ''' the cached tables.
    ''' </summary>
    Private Sub ControlSev67()


        If cboMainInscl.Right_main = "C" Then
            If DateofStr(dateAdmit.Text) >= "25611001" And sev67 = False Then
                cmdSev6Visible(True)
                cmdSev7Visible(True)
                txtCost_SEV06.Text = "0.00"
                txtCost_SEV06U.Text = "0.00"
                txtCost_SEV07.Text = "0.00"
                txtCost_SEV07U.Text = "0.00"
            ElseIf DateofStr(dateAdmit.Text) < "25611001" And sev67 Then
                cmdSev6Visible(False)
                cmdSev7Visible(False)
                txtCost_SEV06.Text = "0.00"
                txtCost_SEV06U.Text = "0.00"
                txtCost_SEV07.Text = "0.00"
                txtCost_SEV07U.Text = "0.00"
                dtSev6 = Nothing
                dtSev7 = Nothing
            End If
            If DateofStr(dateAdmit.Text) >= "25631001" And sev8 = False Then
                cmdSev8Visible(True)

                txtCost_SEV08.Text = "0.00"
                txtCost_SEV08U.Text = "0.00"
            ElseIf DateofStr(dateAdmit.Text) < "25631001" And sev8 Then
                cmdSev8Visible(False)
                txtCost_SEV08.Text = "0.00"
                txtCost_SEV08U.Text = "0.00"
                dtSev8 = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the SEV7 button is shown, its boxes stay editable only for UCS and SSS and are grey and
    ''' read-only otherwise. When it is hidden, the boxes are always editable.
    ''' </summary>
    Private Sub cmdSev7Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev7.Show()
            If cboMainInscl.Right_id = "UCS" Or cboMainInscl.Right_id = "SSS" Then
                txtCost_SEV07.ReadOnly = False
                txtCost_SEV07U.ReadOnly = False
                txtCost_SEV07.BackColor = Me.color1
                txtCost_SEV07U.BackColor = Me.color1
            Else
                txtCost_SEV07.ReadOnly = True
                txtCost_SEV07U.ReadOnly = True
                txtCost_SEV07.BackColor = Color.Gainsboro
                txtCost_SEV07U.BackColor = Color.Gainsboro
            End If
        Else
            cmdSev7.Hide()
            txtCost_SEV07.ReadOnly = False
            txtCost_SEV07U.ReadOnly = False
            txtCost_SEV07.BackColor = Me.color1
            txtCost_SEV07U.BackColor = Me.color1

        End If

    End Sub


    ''' <summary>
    ''' Showing the SEV6 button makes its boxes read-only, so the amount comes from the calculator.
    ''' Hiding it lets the amount be typed in.
    ''' </summary>
    Private Sub cmdSev6Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev6.Show()

            txtCost_SEV06.ReadOnly = True
            txtCost_SEV06U.ReadOnly = True
            txtCost_SEV06.BackColor = Color.Gainsboro
            txtCost_SEV06U.BackColor = Color.Gainsboro

        Else
            cmdSev6.Hide()
            txtCost_SEV06.ReadOnly = False
            txtCost_SEV06U.ReadOnly = False
            txtCost_SEV06.BackColor = Me.color1
            txtCost_SEV06U.BackColor = Me.color1

        End If
    End Sub

    ''' <summary>
    ''' SEV8 follows the same rule as SEV6: button shown means read-only boxes, button hidden means
    ''' editable boxes.
    ''' </summary>
    Private Sub cmdSev8Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev8.Show()
            txtCost_SEV08.ReadOnly = True
            txtCost_SEV08U.ReadOnly = True
            txtCost_SEV08.BackColor = Color.Gainsboro
            txtCost_SEV08U.BackColor = Color.Gainsboro
        Else
            cmdSev8.Hide()
            txtCost_SEV08.ReadOnly = False
            txtCost_SEV08U.ReadOnly = False
            txtCost_SEV08.BackColor = Me.color1
            txtCost_SEV08U.BackColor = Me.color1

        End If

    End Sub

    ''' <summary>
    ''' The SEV12 boxes are editable whether or not the button is shown.
    ''' </summary>
    Private Sub cmdSev12Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev12.Show()
        Else
            cmdSev12.Hide()
        End If
        txtCost_SEV12.ReadOnly = False
        txtCost_SEV12U.ReadOnly = False
        txtCost_SEV12.BackColor = Me.color1
        txtCost_SEV12U.BackColor = Me.color1
    End Sub

    Public Overrides Sub EnableControlByMaininscl()


        ' For "C", the main-facility box, PanelHC and the CA tab are disabled and the new-right
        ' panel is enabled. The other branches reverse this and hide the SEV6 and SEV8 buttons.
        ' PanelPPCOM is enabled here only in the final branch.
        If cboMainInscl.Right_main = "C" Then

            txtHmain.Enabled = False
            pnlNewRightInfo.Enabled = True
            PanelHC.Enabled = False
            pnlTabCA.Enabled = False


        ElseIf cboMainInscl.Right_id.StartsWith("S") Then
            txtHmain.Enabled = True
            pnlNewRightInfo.Enabled = False
            PanelHC.Enabled = True
            panelLL.Enabled = False
            pnlTabCA.Enabled = True
            cmdSev6.Visible = False
            cmdSev8.Visible = False

        Else
            txtHmain.Enabled = True
            pnlNewRightInfo.Enabled = False
            PanelHC.Enabled = True
            panelLL.Enabled = False
            pnlTabCA.Enabled = True
            PanelPPCOM.Enabled = True
            cmdSev6.Visible = False
            cmdSev8.Visible = False
        End If

        ' The op-heart panel, panelCA4 and the CMV/HBOT controls are enabled for every right whose
        ' id does not start with "S".
        panelOpHeart.Enabled = Not cboMainInscl.Right_id.StartsWith("S")

        ' VB ranks "=" above Not, so Not applies to the whole comparison: CA1 and CA2 are disabled
        ' only for UCS.
        panelCA1.Enabled = (Not cboMainInscl.Right_id = "UCS")
        panelCA2.Enabled = (Not cboMainInscl.Right_id = "UCS")
        panelCA4.Enabled = Not cboMainInscl.Right_id.StartsWith("S")
        CMV_HBOTEnable(Not cboMainInscl.Right_id.StartsWith("S"))
    End Sub
End Class
