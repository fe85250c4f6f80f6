' Partial frmRegis_IPD logic that switches the inpatient claim form to match the selected main
' right and discharge date, opens the cost-detail dialogs and recomputes the service cost boxes.
' The calculator dialogs and this form exchange amounts through the shared Reg object: a click
' handler copies the boxes into Reg, shows a dialog, then copies Reg back; ReCalculate runs each
' dialog headlessly and does the same. Changing the main right clears the cached detail tables,
' runs setFormByMaininscl (which first calls EnableControlByMaininscl), zeroes the cost boxes and
' then applies date cutoffs that override some button states. The read-only state of certain cost
' boxes doubles as the memory of which detail sections are currently switched on.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business


Partial Public Class frmRegis_IPD
    Inherits PatientForm


    ''' <summary>
    ''' Refreshes every cost section by running each calculator without showing it: loaddata, then
    ''' update_serviceitem, then Close, then the totals are read back from Reg. Only sections whose
    ''' find button is visible are recalculated, apart from the instrument and other-service
    ''' calculators, which always run. CalculateServiceCost comes last so the grand total includes
    ''' every box refreshed here.
    ''' </summary>
    Private Sub ReCalculate()

        'SEV02 1.Cal ยา
        'SEV02U 
        Dim oCal As New frmCalculateInstrument
        ' The calculator is unlimited for right id "SSI" or for any project whose text starts with
        ' "SSAE72"; VB's Or evaluates both sides.
        If cboMainInscl.Right_id = "SSI" Or cboProjects.Text.StartsWith("SSAE72") Then
            oCal.Unlimited = True
        End If
        oCal.loaddata()
        oCal.update_serviceitem()
        oCal.Close()
        txtCost_SEV02.Text = Reg.SEV02
        txtCost_SEV02U.Text = Reg.SEV02U

        Dim oSev19 As New frmCalculateSeviceOth()
        oSev19.loadData()
        oSev19.update_serviceItem()
        oSev19.Close()
        txtCost_SEV19.Text = Reg.SEV19
        txtCost_SEV19U.Text = Reg.SEV19U

        'SEV03 2.ยามะเร็ง
        'SEV03U
        If cmdFindDrug.Visible Then
            Dim frmDrug As New frmDrugCatalog()
            frmDrug.loadData()
            frmDrug.update_serviceItem()
            frmDrug.Close()
            UpdateDrugCost()
        End If

        'SEV01 7.ICU
        'SEV01U
        If cmdFindIcu.Visible Then
            Dim oIcu As New frmCalculateICU
            oIcu.loaddata()
            oIcu.update_serviceitem()
            oIcu.Close()

            ' Reg.SEV01 is compared as a string, so only the exact text "0.00" counts as empty;
            ' when both are "0.00" the boxes keep what they held, which keeps a typed ICU amount
            ' for rights where these boxes are editable.
            If Reg.SEV01 <> "0.00" Or Reg.SEV01U <> "0.00" Then
                txtCost_SEV01.Text = Reg.SEV01
                txtCost_SEV01U.Text = Reg.SEV01U
            End If
        End If

        'SEV05 8.เวชภัณฑ์
        'SEV05U
        If cmdFindMedsup.Visible Then
            Dim frmMedSup As New frmCalculateMedSupply()
            frmMedSup.loaddata()
            frmMedSup.update_serviceitem()
            frmMedSup.Close()
            txtCost_SEV05.Text = Reg.SEV05
            txtCost_SEV05U.Text = Reg.SEV05U
        End If

        'SEV07 9.เลือดรายใหม่
        'SEV07U
        If cmdSev7.Visible Then
            Dim oSev7 As New frmCalSev7
            oSev7.loaddata()
            oSev7.update_serviceitem()
            oSev7.Close()

            ' Same rule as the ICU section: the boxes are overwritten only when the calculator
            ' produced something other than the exact text "0.00".
            If Reg.SEV07 <> "0.00" Or Reg.SEV07U <> "0.00" Then
                txtCost_SEV07.Text = Reg.SEV07
                txtCost_SEV07U.Text = Reg.SEV07U
            End If
        End If

        'SEV12 11.วัสดุซ่อมเครื่อง
        'SEV12U
        If cmdSev12.Visible Then
            Dim osev12 As New frmCalSev12
            osev12.loaddata()
            osev12.update_serviceitem()
            osev12.Close()
            txtCost_SEV12.Text = Reg.SEV12
            txtCost_SEV12U.Text = Reg.SEV12U
        End If

        'SEV13 13.ส่วนต่าง ที่รพ.ประกาศเพิ่มเติม
        'SEV13U
        If cmdSev13.Visible Then
            Dim oSev13 As New frmSev13
            oSev13.loaddata()
            oSev13.update_serviceitem()
            oSev13.Close()
            txtCost_SEV13.Text = Reg.SEV13
            txtCost_SEV13U.Text = Reg.SEV13U
        End If

        'SEV15 14.ค่าห้องผ่าตัด
        'SEV15U
        If cmdSev15.Visible Then
            Dim osev15 As New frmSev15
            osev15.loaddata()
            osev15.update_serviceitem()
            osev15.Close()
            txtCost_SEV15.Text = Reg.SEV15
            txtCost_SEV15U.Text = Reg.SEV15U
        End If

        CalculateServiceCost()

    End Sub

    ''' <summary>
    ''' Leaving the discharge date re-runs its validation, since the visible sections and cutoffs
    ''' below depend on that date.
    ''' </summary>
    Private Sub dateDsc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateDsc.Leave
        validate_DateDsc()
    End Sub

    Private Sub cmdFindDrug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindDrug.Click
        Try
            ' An empty result from DateofStr means no usable discharge date, and the drug dialog
            ' needs one, so the click stops here with a prompt.
            If clsFunction.DateofStr(dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่จำหน่าย")
                Exit Sub
            End If

            ' Current box values go into Reg first so the dialog opens with the amounts already on
            ' the form, including the SEV04 pair that is not shown in these boxes elsewhere here.
            Reg.SEV03 = txtCost_SEV03.Text
            Reg.SEV03U = txtCost_SEV03U.Text
            Reg.SEV04 = txtCost_SEV04.Text
            Reg.SEV04U = txtCost_SEV04U.Text

            Dim frmdrug As New frmDrugCatalog
            frmdrug.maininscl = cboMainInscl.Right_id
            frmdrug.PersonType = "I"
            ' The dialog is read-only whenever the form's Save button is disabled.
            frmdrug.ReadonlyMode = Not cmdSave.Enabled
            ' The drug dialog and the ICU dialog get the control's Text (dd/MM/yyyy); the supply
            ' dialog gets the DateofStr string.
            frmdrug.gdate = dateDsc.Text
            frmdrug.ShowDialog()
            ' UpdateDrugCost is called before Dispose, reading the amounts the dialog left in Reg
            ' back into the form.
            UpdateDrugCost()
            frmdrug.Dispose()

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Despite its name this runs on SelectedIndexChanged, so it fires on every index change,
    ''' including programmatic ones.
    ''' </summary>
    Private Sub cboMainInscl_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMainInscl.SelectedIndexChanged
        ' Cached detail rows from the previous right are dropped so items priced under one right
        ' are not carried into a claim under another.
        lviInstrument = Nothing
        dtDrug = Nothing
        dtMedSup = Nothing
        dtIcu = Nothing
        dtSev12 = Nothing
        dtSev13 = Nothing
        dtSev15 = Nothing
        dtSev6 = Nothing
        dtSev7 = Nothing
        dtSev8 = Nothing
        lviServiceOth = Nothing


        setFormByMaininscl()

        If cboMainInscl.SelectedItem IsNot Nothing Then
            ' Insert at index 3 puts a line break after the first three characters, so an item
            ' text "ABCDEF" shows as "ABC" over "DEF"; the text must have at least three
            ' characters or Insert throws.
            lblSelectedMaininscl.Text = cboMainInscl.SelectedItem.ToString.Insert(3, vbNewLine)
        End If

        If cboMainInscl.Right_main = "C" Then
            pnlNewRightInfo.Enabled = True
            txtHmainName.Clear()
            txtProvinceHmain.Clear()
            txtHmainZone.Clear()
            ChangeServiceType(False)
            rdDetailsCost.Checked = True
            rdTotalCost.Enabled = False
        Else
            pnlNewRightInfo.Enabled = False
            ClearControl(pnlNewRightInfo)
        End If

        ' All listed cost pairs restart at "0.00" because the cached detail tables behind them
        ' were just cleared.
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
        txtCost_SEV13.Text = "0.00"
        txtCost_SEV13U.Text = "0.00"
        txtCost_SEV15.Text = "0.00"
        txtCost_SEV15U.Text = "0.00"
        txtCost_SEV19.Text = "0.00"
        txtCost_SEV19U.Text = "0.00"

        ' The project list is filtered by the admit date, or by Lc_DateSave when the admit box is
        ' empty, so the first assignment from the discharge date is always replaced.
        Dim pDateCheck As String = clsFunction.DateofStr(dateDsc.Text)
        If dateAdmit.Text = "" Then
            pDateCheck = clsFunction.DateofStr(Lc_DateSave)
        Else
            pDateCheck = clsFunction.DateofStr(dateAdmit.Text)
        End If
        filterProjectcode(cboProjects, cboMainInscl.Right_id, pDateCheck)
        filterRelateInscl()

        ' This is a substring test on the literal "OFC,LGO", so "OFC" and "LGO" match, and so does
        ' any fragment of that text, such as "GO" or an empty id.
        If "OFC,LGO".Contains(cboMainInscl.Right_id) Then
            If ExplorerBar1.Groups.Count > 0 Then
                ExplorerBar1.Groups(1).Items(0).Enabled = False
                ExplorerBar1.Groups(1).Items(1).Enabled = False
            End If

        Else
            If ExplorerBar1.Groups.Count > 0 Then
                ExplorerBar1.Groups(1).Items(0).Enabled = True
                ExplorerBar1.Groups(1).Items(1).Enabled = True
            End If

        End If
        '2563 อนุโลมเบิกข้าว Main UCS ควบคุม 2 ตัวแรก การส่งออก 02,03,04 เบิกได้
        If cboMainInscl.Right_id = "UCS" Then
            ' These cutoff checks compare strings; an empty DateofStr result sorts below any
            ' cutoff, so a missing discharge date takes the Else branch.
            If clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                ' Runs after setFormByMaininscl, so for UCS this date-based choice replaces
                ' whatever ICU button state that method set.
                cmdFindIcuVisible(True)
            Else
                cmdFindIcuVisible(False)
            End If
        End If
        '2563 อนุโลมเบิกข้าว Main SSS ไม่ควบคุม 2 ตัวแรก การส่งออก 02,03,04 เบิกได้
        If cboMainInscl.Right_id = "SSS" Then
            If clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                ' For SSS this likewise replaces the drug button state set by setFormByMaininscl
                ' after it has run.
                cmdFindDrugVisible(True)
            Else
                cmdFindDrugVisible(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets button visibility, labels, panels and lookup lists by main-right group: "C", "S" or any
    ''' other value. A second pass keyed on the right id starting with "S" then re-forces SEV06,
    ''' SEV07 and SEV08 and the SSS panel. Finally the service-type list is rebuilt from
    ''' CheckTableDEMAND_IPD for the discharge date and right, and the ID-type and appeal-reason
    ''' lists are reloaded.
    ''' </summary>
    Public Overrides Sub setFormByMaininscl()
        Me.EnableControlByMaininscl()
        If cboMainInscl.Right_main = "C" Then
            txtHmain.Clear()
            txtHmainName.Clear()
            txtProvinceHmain.Clear()
            txtHmainZone.Clear()

            cmdFindIcuVisible(True)
            cmdFindDrugVisible(True)
            cmdFindMedsupVisible(True)
            ' ControlSev1315 and ControlSev67 are gated on the discharge date and on whether their
            ' sections are already on, so calling them here only toggles sections when the date
            ' crossed a cutoff.
            ControlSev1315()
            'cmdSev6/7 แสดงเฉพาะ 25611001 เป็นอย่างน้อย จึงเรียกใช้ ฟังก์ชั่น
            ControlSev67()
            hmainProvVisible(True)
        ElseIf cboMainInscl.Right_main = "S" Then
            ClearControl(pnlNewRightInfo)
            cmdSev7Visible(True)
            cmdSev6Visible(False)
            cmdSev8Visible(False)
            cmdFindIcuVisible(True)
            cmdFindDrugVisible(False)
            cmdFindMedsupVisible(False)
            cmdSev13Visible(False)

            cmdSev15Visible(False)
            hmainProvVisible(False)
            ' For the "S" group the main-unit box is filled with a default instead of being left
            ' for the user.
            setDefaultHmain_Hcode()
        Else
            ClearControl(pnlNewRightInfo)
            cmdSev7Visible(True)
            cmdSev6Visible(False)
            cmdSev8Visible(False)

            '2563 อนุโลมเบิกข้าว Main UCS ควบคุม 2 ตัวแรก การส่งออก 02,03,04 เบิกได้
            If clsFunction.DateofStr(dateDsc.Text) >= "25630302" Then
                cmdFindIcuVisible(True)
            Else
                cmdFindIcuVisible(False)
            End If
            cmdFindDrugVisible(True)
            cmdFindMedsupVisible(False)
            cmdSev13Visible(False)
            If clsFunction.DateofStr(dateDsc.Text) >= "25631001" Then
                cmdSev15Visible(True)
            Else
                cmdSev15Visible(False)
            End If
            hmainProvVisible(True)

        End If

        ' This keys on the right id, not Right_main, so it applies on top of whichever group
        ' branch ran above and always leaves SEV07 shown and SEV06 and SEV08 hidden for these
        ' rights.
        If cboMainInscl.Right_id.StartsWith("S") Then
            pnlSSS.Show()
            cmdSev7Visible(True)
            cmdSev6Visible(False)
            cmdSev8Visible(False)

            TabPage5.Text = "AE,RF,CA (F4)"
            lblHmain.Text = "สถานพยาบาลหลัก :"
            lblHosConfig.Text = "สถานพยาบาลที่บันทึกข้อมูล :"
            panelAeSS.Visible = True
        Else
            pnlSSS.Hide()
            TabPage5.Text = "AE,RF,LL (F4)"
            lblHmain.Text = "หน่วยบริการหลัก :"
            lblHosConfig.Text = "หน่วยบริการที่รักษา :"
            panelAeSS.Visible = False
        End If

        Checksev12()

        ' Clearing first means the list holds only service types valid for the current date and
        ' right; each entry is "svctype name", and the first one ends up selected whenever rows
        ' came back.
        cboSVCTYPE.Items.Clear()
        Dim pDateCheck As String = clsFunction.DateofStr(dateDsc.Text)
        Dim pRight As String = cboMainInscl.Right_id
        Dim dt As DataTable = ClsBusiness.Lc_Business.CheckTableDEMAND_IPD("", pDateCheck, pRight)
        If dt.Rows.Count <> 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                cboSVCTYPE.Items.Add(dt.Rows(i)("svctype").ToString & " " & dt.Rows(i)("name").ToString)
                cboSVCTYPE.SelectedIndex = 0
            Next
        End If

        filterIdType(cboMainInscl.Right_id)
        LoadAppealReason()

    End Sub

    ''' <summary>
    ''' Switches the SEV13 and SEV15 sections on or off as the discharge date crosses the cutoffs.
    ''' sev1315 records whether they are currently on, so the first block acts only when the date is
    ''' at or past the cutoff and they are off, and the second only when the date is before it and
    ''' they are on. Any toggle zeroes both box pairs; turning them off also drops their cached
    ''' tables.
    ''' </summary>
    Private Sub ControlSev1315()

        If (clsFunction.DateofStr(dateDsc.Text) >= "25591001" And Not sev1315) Then

            If cboMainInscl.Right_main = "C" Then
                cmdSev13Visible(True)
                cmdSev15Visible(True)
                txtCost_SEV13.Text = "0.00"
                txtCost_SEV13U.Text = "0.00"
                txtCost_SEV15.Text = "0.00"
                txtCost_SEV15U.Text = "0.00"
            Else

                ' Outside group "C", only UCS at or past the later cutoff gets SEV15 without
                ' SEV13; every other right hides both.
                If cboMainInscl.Right_id = "UCS" And clsFunction.DateofStr(dateDsc.Text) >= "25631001" Then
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
        End If

        If clsFunction.DateofStr(dateDsc.Text) < "25591001" And sev1315 Then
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
    ''' Same gating as ControlSev1315, but the "C" branch leaves the boxes alone and the UCS branch
    ''' zeroes only SEV13, so an already entered SEV15 amount survives a date change there.
    ''' </summary>
    Private Sub ControlSev1315_date()

        If (clsFunction.DateofStr(dateDsc.Text) >= "25591001" And Not sev1315) Then

            If cboMainInscl.Right_main = "C" Then
                cmdSev13Visible(True)
                cmdSev15Visible(True)
            Else

                If cboMainInscl.Right_id = "UCS" And clsFunction.DateofStr(dateDsc.Text) >= "25631001" Then
                    cmdSev13Visible(False)
                    cmdSev15Visible(True)
                    txtCost_SEV13.Text = "0.00"
                    txtCost_SEV13U.Text = "0.00"
                Else
                    cmdSev13Visible(False)
                    cmdSev15Visible(False)
                    txtCost_SEV13.Text = "0.00"
                    txtCost_SEV13U.Text = "0.00"
                    txtCost_SEV15.Text = "0.00"
                    txtCost_SEV15U.Text = "0.00"
                End If


            End If
        End If

        If clsFunction.DateofStr(dateDsc.Text) < "25591001" And sev1315 Then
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
    ''' Applies only to group "C". SEV06/SEV07 and SEV08 have separate cutoffs and separate
    ''' on-flags, so each pair toggles independently; turning a section off zeroes its boxes and
    ''' drops its cached table.
    ''' </summary>
    Private Sub ControlSev67()

        If cboMainInscl.Right_main = "C" Then
            If clsFunction.DateofStr(dateDsc.Text) >= "25611001" And Not sev67 Then
                cmdSev6Visible(True)
                cmdSev7Visible(True)
                txtCost_SEV06.Text = "0.00"
                txtCost_SEV06U.Text = "0.00"
                txtCost_SEV07.Text = "0.00"
                txtCost_SEV07U.Text = "0.00"
            ElseIf clsFunction.DateofStr(dateDsc.Text) < "25611001" And sev67 Then
                cmdSev6Visible(False)
                cmdSev7Visible(False)
                txtCost_SEV06.Text = "0.00"
                txtCost_SEV06U.Text = "0.00"
                txtCost_SEV07.Text = "0.00"
                txtCost_SEV07U.Text = "0.00"
                dtSev6 = Nothing
                dtSev7 = Nothing
            End If
            '2563
            If clsFunction.DateofStr(dateDsc.Text) >= "25631001" And Not sev8 Then
                cmdSev8Visible(True)
                txtCost_SEV08.Text = "0.00"
                txtCost_SEV08U.Text = "0.00"
            ElseIf clsFunction.DateofStr(dateDsc.Text) < "25631001" And sev8 Then
                cmdSev8Visible(False)
                txtCost_SEV08.Text = "0.00"
                txtCost_SEV08U.Text = "0.00"
                dtSev8 = Nothing
            End If

        End If
    End Sub

    ''' <summary>
    ''' Called first by setFormByMaininscl so the base enabled state is set before visibility is
    ''' adjusted. Only rights outside "C" and "S" may use the total-cost option, and the claim code
    ''' is disabled and cleared for ids starting with "S", which get the CA panels instead.
    ''' </summary>
    Public Overrides Sub EnableControlByMaininscl()
        If cboMainInscl.Right_main = "C" Then
            txtHmain.Enabled = False
            pnlNewRightInfo.Enabled = True
            rdTotalCost.Enabled = False
        ElseIf cboMainInscl.Right_main = "S" Then
            txtHmain.Enabled = True
            pnlNewRightInfo.Enabled = False
            rdTotalCost.Enabled = False
        Else
            txtHmain.Enabled = True
            pnlNewRightInfo.Enabled = False
            rdTotalCost.Enabled = True
        End If


        If cboMainInscl.Right_id.StartsWith("S") Then
            txtClaimCode.Enabled = False
            txtClaimCode.Clear()
            panelCA1.Enabled = True
            panelCA2.Enabled = True
        Else

            txtClaimCode.Enabled = True
            panelCA1.Enabled = False
            panelCA2.Enabled = False

        End If
        ' The LL panel is disabled for every right.
        panelLL.Enabled = False

    End Sub


    ''' <summary>
    ''' Handles the medical-supply button despite its name; same Reg round trip as the drug and ICU
    ''' handlers.
    ''' </summary>
    Private Sub cmdFindInstrument2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindMedsup.Click
        Try
            Reg.SEV05 = txtCost_SEV05.Text
            Reg.SEV05U = txtCost_SEV05U.Text
            Dim oMedsup As New frmCalculateMedSupply
            oMedsup.maininscl = cboMainInscl.Right_id
            oMedsup.DefaultUse = "1"
            oMedsup.ReadonlyMode = Not cmdSave.Enabled
            ' Unlike the drug and ICU dialogs, this dialog receives the DateofStr form of the
            ' discharge date, and this handler does not check for an empty date before opening.
            oMedsup.gdate = clsFunction.DateofStr(dateDsc.Text)
            oMedsup.ShowDialog()
            txtCost_SEV05.Text = Reg.SEV05
            txtCost_SEV05U.Text = Reg.SEV05U
            oMedsup.Dispose()

        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try

    End Sub


    ''' <summary>
    ''' Opens the ICU dialog only once a discharge date exists, passes the control's raw text as its
    ''' date, and copies SEV01 back from Reg afterwards.
    ''' </summary>
    Private Sub cmdFindIcu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindIcu.Click
        Try
            If clsFunction.DateofStr(dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่จำหน่าย")
                Exit Sub
            End If

            Reg.SEV01 = txtCost_SEV01.Text
            Reg.SEV01U = txtCost_SEV01U.Text

            Dim oIcu As New frmCalculateICU
            oIcu.maininscl = cboMainInscl.Right_id
            oIcu.gdate = dateDsc.Text
            oIcu.ReadonlyMode = Not cmdSave.Enabled
            oIcu.ShowDialog()

            txtCost_SEV01.Text = Reg.SEV01
            txtCost_SEV01U.Text = Reg.SEV01U
            oIcu.Dispose()


        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    Private Sub txtDocno_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDocno.Validated
        filterRelateInscl()
    End Sub

    'filter หน่วยร่วม
    Private Sub filterRelateInscl()
        ' A whitespace-only document number counts as empty and unbinds both insurer lists.
        If txtDocno.Text.Trim <> "" Then
            filterInscl(cboInscl, cboMainInscl.Right_id)
            Helper.filterRelateInscl(cboRelateInscl)
        Else
            cboInscl.DataSource = Nothing
            cboRelateInscl.DataSource = Nothing
        End If

    End Sub


    ''' <summary>
    ''' Re-entrancy guard for the HC02/HC03 pair, true only while one handler writes into the other
    ''' box.
    ''' </summary>
    Private mSyncingHC As Boolean

    ''' <summary>
    ''' HC02 and HC03 are exclusive, and HC mirrors whichever one was typed in. While one handler
    ''' resets the other box to "0.00", mSyncingHC makes the other box's handler do nothing.
    ''' </summary>
    Private Sub txtCost_HC02_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost_HC02.TextChanged
        If mSyncingHC Then Exit Sub
        mSyncingHC = True
        txtCost_HC03.Text = "0.00"
        mSyncingHC = False
        ' The flag is already cleared here, so HC's own updates are not suppressed. Typing
        ' "150.00" into HC02 sets HC03 to "0.00" (its handler exits at once) and HC to "150.00",
        ' then recomputes the totals.
        txtCost_HC.Text = txtCost_HC02.Text
        CalculateServiceCost()
    End Sub

    Private Sub txtCost_HC03_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost_HC03.TextChanged
        If mSyncingHC Then Exit Sub
        mSyncingHC = True
        txtCost_HC02.Text = "0.00"
        mSyncingHC = False
        txtCost_HC.Text = txtCost_HC03.Text
        CalculateServiceCost()
    End Sub

    ''' <summary>
    ''' A visible ICU button makes SEV01 editable only for UCS and SSS; for other rights the boxes
    ''' are read-only and grey, so only the dialog fills them. A hidden button leaves them editable
    ''' for direct entry.
    ''' </summary>
    Private Sub cmdFindIcuVisible(ByVal visible As Boolean)
        If visible Then
            cmdFindIcu.Show()
            If cboMainInscl.Right_id = "UCS" Or cboMainInscl.Right_id = "SSS" Then
                txtCost_SEV01.ReadOnly = False
                txtCost_SEV01U.ReadOnly = False
                txtCost_SEV01.BackColor = color1
                txtCost_SEV01U.BackColor = color1
            Else
                txtCost_SEV01.ReadOnly = True
                txtCost_SEV01U.ReadOnly = True
                txtCost_SEV01.BackColor = Drawing.Color.Gainsboro
                txtCost_SEV01U.BackColor = Drawing.Color.Gainsboro
            End If

        Else
            cmdFindIcu.Hide()

            txtCost_SEV01.ReadOnly = False
            txtCost_SEV01U.ReadOnly = False
            txtCost_SEV01.BackColor = color1
            txtCost_SEV01U.BackColor = color1
        End If
    End Sub

    ''' <summary>
    ''' The supply boxes are read-only whenever the dialog button is shown, so amounts come only
    ''' from the dialog; when it is hidden they can be typed in.
    ''' </summary>
    Private Sub cmdFindMedsupVisible(ByVal visible As Boolean)
        If visible Then
            cmdFindMedsup.Show()

            txtCost_SEV05.ReadOnly = True
            txtCost_SEV05U.ReadOnly = True
            txtCost_SEV05.BackColor = Drawing.Color.Gainsboro
            txtCost_SEV05U.BackColor = Drawing.Color.Gainsboro


        Else
            cmdFindMedsup.Hide()

            txtCost_SEV05.ReadOnly = False
            txtCost_SEV05U.ReadOnly = False
            txtCost_SEV05.BackColor = color1
            txtCost_SEV05U.BackColor = color1
        End If
    End Sub

    ''' <summary>
    ''' The SEV13 box's read-only state is used as the record of whether the SEV13/SEV15 sections
    ''' are on; ControlSev1315 and ControlSev1315_date read it to avoid toggling twice.
    ''' </summary>
    Public ReadOnly Property sev1315() As Boolean
        Get
            Return txtCost_SEV13.ReadOnly
        End Get
    End Property

    ''' <summary>
    ''' The SEV06 box's read-only state stands for whether the SEV06/SEV07 sections are on, as read
    ''' by ControlSev67.
    ''' </summary>
    Public ReadOnly Property sev67() As Boolean
        Get
            Return txtCost_SEV06.ReadOnly
        End Get
    End Property

    ''' <summary>
    ''' The SEV08 box's read-only state stands for whether the SEV08 section is on, as read by
    ''' ControlSev67.
    ''' </summary>
    Public ReadOnly Property sev8() As Boolean
        Get
            Return txtCost_SEV08.ReadOnly
        End Get
    End Property
End Class
