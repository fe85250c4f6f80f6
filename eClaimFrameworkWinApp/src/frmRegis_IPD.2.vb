' Registers inpatient claims on a patient form, extending the shared PatientForm with inpatient
' lookups, navigation and checks. The constructor fills the discharge arrays and attaches key
' filters, and Load points the data layer at the configured database, stops if no service unit is
' configured, then fills lookup combos and list columns. Load also locks the input panels and
' builds a Buddhist-era save date, which both Load and UnLockCtrl use to filter project codes. The
' Overrides clear and toggle the panels and drop cached service tables between records. Key
' handlers turn arrow and Enter keys into Tab moves, and ValidateFormIP adds inpatient checks
' after ValidateForm.
Imports System.Data
Imports System.Data.SqlClient

Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Common

Partial Public Class frmRegis_IPD
    Inherits WinApp.PatientForm

    ''' <summary>
    ''' These fields are set before InitializeComponent, so they already hold values while the
    ''' designer builds the controls.
    ''' </summary>
    Sub New()
        checkClear = True
        Me.frmValidateResult = New frmValidateResult()
        ' Each non-blank entry begins with its own index, so a discharge code can be used directly
        ' as an array index.
        arrDischs = New String() {"", "1 Complete Recovery", "2 Improved", "3 Not Improved", "4 Normal delivery", "5 Undelivery", "6 Normal child d/c w mother", "7 Normal child d/c separately", "8 Stillbirth", "9 Dead"}
        ' Indexes 6 and 7 are left blank so that codes 8 and 9 still sit at their matching
        ' positions.
        arrDischt = New String() {"", "1 With Approval", "2 Against Advice", "3 Escape", "4 Transfer", "5 Other", "", "", "8 Dead Autopsy", "9 Dead non Autopsy"}
        ServiceTypeChangeRefuse = False
        color1 = System.Drawing.Color.FromArgb(255, 220, 220)

        ' การเรียกใช้นี้มีความจำเป็นสำหรับตัวออกแบบฟอร์ม
        InitializeComponent()
        ' FormType is set after InitializeComponent, so the base form treats this form as the
        ' inpatient type.
        FormType = PatientForm.patient_type.IP

        ' The shared KeyPress filter is attached here in code rather than through Handles, so it
        ' runs on the three name boxes alongside any designer handlers.
        AddHandler txtFname.KeyPress, AddressOf _eClaim.Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
        AddHandler txtLname.KeyPress, AddressOf _eClaim.Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
        AddHandler txtOwnName.KeyPress, AddressOf _eClaim.Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress

    End Sub

    Private Sub frmRegis_IPD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataSet = Nothing
        Try
            dvgDisplayHmain.BringToFront()
            dvgDisplayHcode.BringToFront()
            pnlSSS.BringToFront()
            pnlNewRightInfo.SendToBack()

            ' The database type and path must be set before any ClsBusiness call below, and the
            ' status is always forced to "StandAlone".
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            ' If the lookup returns Nothing, loading simply continues. If it returns zero rows,
            ' the form warns, closes and opens the configuration dialog, and Exit Sub stops the
            ' combos from being filled on a closing form.
            dt = ClsBusiness.Lc_Business.ConfigHcode
            If Not (dt) Is Nothing Then
                If dt.Tables(0).Rows.Count <> 0 Then
                    ' Only the first row is used, and the label shows the unit name followed by
                    ' its province.
                    lblHcodeName.Text = dt.Tables(0).Rows(0).Item("hcodename").ToString & "  จังหวัด : " & dt.Tables(0).Rows(0).Item("province_name").ToString
                    ClsVariableShare.WinApp_HCode = dt.Tables(0).Rows(0).Item("hcodename").ToString
                    Lc_HCodeName = dt.Tables(0).Rows(0).Item("hcodename").ToString
                Else
                    Windows.Forms.MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Dim fc As New frmConfigHmain
                    fc.ShowDialog()
                    Exit Sub
                End If
            End If

            cboHtype.DataSource = ContractType.getList
            cboHtype.ValueMember = "value"
            cboHtype.DisplayMember = "name"

            ' The notice options are built in memory with string values "1" to "6" rather than
            ' read from the database.
            Dim dtAeNotice As New DataTable
            dtAeNotice.Columns.Add("value")
            dtAeNotice.Columns.Add("name")
            dtAeNotice.Rows.Add("1", "แจ้ง เคลื่อนย้ายไม่ได้")
            dtAeNotice.Rows.Add("2", "แจ้ง เคลื่อนย้ายได้รับกลับ")
            dtAeNotice.Rows.Add("3", "แจ้ง เคลื่อนย้ายได้ไม่รับกลับ")
            dtAeNotice.Rows.Add("4", "แจ้ง ผู้ประกันตนปฏิเสธกลับ")
            dtAeNotice.Rows.Add("5", "ไม่แจ้ง")
            dtAeNotice.Rows.Add("6", "ผู้ประกันตนจ่ายเงินเอง")
            cboAeStatus.DataSource = dtAeNotice
            cboAeStatus.ValueMember = "value"
            cboAeStatus.DisplayMember = "name"

            ' The ICD-10 set is loaded only while the field is still Nothing, so later loads reuse
            ' the cached table.
            If icd10DS Is Nothing Then
                icd10DS = ClsBusiness.Lc_Business.LoadTableICD101()
            End If
            Lc_ICD10DV.Table = icd10DS.Tables(0)

            dt = ClsBusiness.Lc_Business.LkTableTITLES()
            If Not (dt.Tables(0).Rows.Count = 0) Then
                Dim Lc_I As Integer
                For Lc_I = 0 To dt.Tables(0).Rows.Count - 1
                    ' Replace strips every "0" character from the name, so a value such as "A0B"
                    ' appears as "AB" in the list.
                    cboTitle_Name.Items.Add(Replace(dt.Tables(0).Rows(Lc_I)("name1").ToString, "0", ""))
                Next
            End If
            ' dt is disposed and then reused for the next lookup.
            dt.Dispose()

            'ประเภทผู้ป่วย ผู้ใหญ่ เด็ก ทารก แรกเกิด
            dt = ClsBusiness.Lc_Business.LkTableOccs()
            If Not (dt.Tables(0).Rows.Count = 0) Then
                Dim Lc_I As Integer
                For Lc_I = 0 To dt.Tables(0).Rows.Count - 1
                    cboOccupa.Items.Add(dt.Tables(0).Rows(Lc_I)("name1").ToString)
                Next
                cboOccupa.SelectedIndex = 0
            End If
            dt.Dispose()

            Dim dtLeukemiaType As DataTable = ClsBusiness.Lc_Business.LkTableLLType(True)
            ' A blank row is inserted at index 0, so SelectedIndex 0 means no leukemia type.
            ' ValidateFormIP depends on this through its "> 0" and "< 1" tests.
            Dim drLt As DataRow = dtLeukemiaType.NewRow()
            drLt(0) = ""
            drLt(1) = ""
            dtLeukemiaType.Rows.InsertAt(drLt, 0)
            cboLeukemiaType.DisplayMember = "LL_NAME"
            cboLeukemiaType.ValueMember = "LL_TYPE"
            cboLeukemiaType.DataSource = dtLeukemiaType


            With lsvICD101List
                .Columns.Add("รหัสโรครอง", 200, HorizontalAlignment.Left)
                .Columns.Add("รายละเอียด", 200, HorizontalAlignment.Left)
                .Columns.Add("ประเภทโรครอง", 150, HorizontalAlignment.Left)
                .Columns.Add("รหัสแพทย์รักษา", 150, HorizontalAlignment.Left)
                .Columns.Add("วันที่และเวลา", 150, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With

            With lsvICDCMList
                .Columns.Add("รหัสผ่าตัดหัตถการ", 200, HorizontalAlignment.Left)
                .Columns.Add("รายละเอียด", 200, HorizontalAlignment.Left)
                .Columns.Add("รหัสแพทย์การผ่าตัด", 150, HorizontalAlignment.Left)
                .Columns.Add("วันที่และเวลา", 150, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With

            'Add Code 20060515
            LockCtrl()
            ' The year is checked as the four characters at position 7. A Gregorian year is below
            ' 2500, so 543 is added: 15/06/2024 becomes "15/06/2567". Because + binds tighter than
            ' &, the year is added before it is joined to the text.
            Lc_DateSave = Format(Date.Today, "dd/MM/yyyy")
            If Mid(Lc_DateSave, 7, 4) < 2500 Then
                Lc_DateSave = Format(Date.Today, "dd/MM/") & Date.Today.Year + 543
            End If

            Dim Lc_DateSaveX As String
            Lc_DateSaveX = clsFunction.DateofStr(Lc_DateSave)

            ' Project codes are filtered by the current main right and the converted save date,
            ' before any admit date exists.
            Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, Lc_DateSaveX)

            'End Add Code 20060515
            TabControl1.SelectedIndex = 0
            cboOccupa.SelectedIndex = 0
            txtHN.Focus()

            DisplayDataSummary()

            lblCurrentRow.Text = ""
            lblRowCount.Text = ""

            ' The handler is called with Nothing arguments to apply the initial right selection,
            ' and only then is the combo shared with GovBox1.
            cboMainInscl_SelectionChangeCommitted(Nothing, Nothing)
            GovBox1.cboMaininscl = cboMainInscl


        Catch ex As Exception
            ' Any failure during loading is shown with the full exception text. The controls
            ' filled up to that point stay as they are.
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally


        End Try
    End Sub

#Region "Control Funciton"

    ''' <summary>
    ''' Resets every data panel, then drops the cached list items, service tables, attachment and
    ''' Reg so the next record starts empty. Any exception is swallowed.
    ''' </summary>
    Public Overrides Sub CleardataControl()
        Try
            'Clear Data 
            Helper.ClearControl(PanelData)
            Helper.ClearControl(PanelHmain)
            Helper.ClearControl(pnlSSS)
            Helper.ClearControl(PanelType)
            Helper.ClearControl(PanelICD10)
            Helper.ClearControl(PanelICDCM)
            Helper.ClearControl(PanelAE)
            Helper.ClearControl(PanelAE_1)
            Helper.ClearControl(PanelAE_2)
            Helper.ClearControl(PanelAE_3)
            Helper.ClearControl(panelAeSS)
            Helper.ClearControl(PanelServiceItem)
            Helper.ClearControl(PanelServiceCost1)
            Helper.ClearControl(PanelServiceCost3)
            Helper.ClearControl(PanelServiceCost4)
            Helper.ClearControl(panelLL)
            Helper.ClearControl(panelCA1)
            Helper.ClearControl(panelCA2)

            lviLeaveDay = Nothing
            lviInstrument = Nothing
            lviServiceOth = Nothing

            dtIcu = Nothing
            dtDrug = Nothing
            dtMedSup = Nothing
            dtSev12 = Nothing
            dtSev13 = Nothing
            dtSev15 = Nothing
            dtSev6 = Nothing
            dtSev7 = Nothing
            dtSev8 = Nothing
            attachment = Nothing

            Reg = Nothing
            cmdDisplayValidationResult.Hide()
            pnlAppeal.Hide()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Disables the input panels and the two HC cost boxes until UnLockCtrl runs. Errors are
    ''' ignored.
    ''' </summary>
    Public Overrides Sub LockCtrl()
        Try
            PanelF1.Enabled = False
            PanelData.Enabled = False
            PanelHmain.Enabled = False
            PanelType.Enabled = False
            PanelICD10.Enabled = False
            PanelICDCM.Enabled = False
            PanelAE.Enabled = False
            PanelServiceItem.Enabled = False
            panelLL.Enabled = False
            panelCA1.Enabled = False
            panelCA2.Enabled = False
            txtCost_HC02.Enabled = False
            txtCost_HC03.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables the panels, the find buttons and the service buttons one by one.
    ''' </summary>
    Public Overrides Sub UnLockCtrl()
        Dim Lc_DateSaveX As String = ""
        Try
            txtCost_HC02.Enabled = True
            txtCost_HC03.Enabled = True
            PanelF1.Enabled = True
            PanelData.Enabled = True
            PanelHmain.Enabled = True
            PanelType.Enabled = True
            PanelICD10.Enabled = True
            PanelICDCM.Enabled = True
            PanelAE.Enabled = True
            PanelServiceItem.Enabled = True
            cmdFindIcu.Enabled = True
            cmdFindDrug.Enabled = True
            pnlDrugF7.Enabled = True
            cmdFindInstrument.Enabled = True
            cmdFindMedsup.Enabled = True
            cmdFindOth.Enabled = True
            cmdSev7.Enabled = True
            cmdSev6.Enabled = True
            cmdSev8.Enabled = True
            cmdSev12.Enabled = True
            cmdSev13.Enabled = True
            cmdSev15.Enabled = True
            ' Only when no admit date is entered are the project codes filtered again against the
            ' save date built in Load.
            If dateAdmit.Text = "" Then
                Lc_DateSaveX = clsFunction.DateofStr(Lc_DateSave)
                Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, Lc_DateSaveX)

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Up moves focus back with Shift+Tab. Other keys pass through unchanged.
    ''' </summary>
    Private Sub form_control_Search(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHmain.KeyDown, txtHmainRef.KeyDown, txtHmainRece.KeyDown, txtDoctorCode_ICDCM.KeyDown, txtDoctorCode_ICD10_2.KeyDown, txtICDCM.KeyDown, txtICD10_2.KeyDown, txtICD10_1.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter is consumed and sent on as Tab. Controls that also appear in the other handlers, such
    ''' as txtTimeDsc, get both behaviours.
    ''' </summary>
    Private Sub UseEnterAsTab(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles chkAEtype_V.KeyDown, chkAEtype_O.KeyDown, txtTimeDsc.KeyDown, cboOccupa.KeyDown, ChkEmergency.KeyDown, cboProjects.KeyDown _
        , txtClaimCode.KeyDown, txtReferCode.KeyDown, cboNation.KeyDown, cboIdType.KeyDown, txtTimeAdmit.KeyDown, txtTimeICD10.KeyDown, DateICDCM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub form_control_Vertical(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles lsvICDCMList.KeyDown, lsvICD101List.KeyDown, cmdSave.KeyDown, cmdEdit.KeyDown, cmdCancel.KeyDown, cmdDel_ICDCM.KeyDown, cmdDel_ICD101.KeyDown, cmdAdd_ICDCM.KeyDown, cmdAdd_ICD101.KeyDown _
        , cmdAdd.KeyDown, dateAdmit.KeyDown, txtHmainNameRece.KeyDown, txtHmainName.KeyDown, txtICDCM_Exten.KeyDown, cmdCalLos.KeyDown, rdDEMAND_CLAIM_IPD_1.KeyDown, txtTimeICDCM.KeyDown, rdDEMAND_CLAIM_IPD_3.KeyDown, rdDEMAND_CLAIM_IPD_2.KeyDown, rdUUC1.KeyDown, rdUUC2.KeyDown, dateBirth.KeyDown, txtTimeDsc.KeyDown, dateDsc.KeyDown, txtKgm.KeyDown, DateAEdate.KeyDown _
        , txtAEtime.KeyDown, txtAN.KeyDown, chkRef_1.KeyDown, chkRef_2.KeyDown, chkRef_3.KeyDown, chkRef_7.KeyDown, chkRef_6.KeyDown, chkRef_5.KeyDown, chkRef_4.KeyDown, chkRef_8.KeyDown, rdDetailsCost.KeyDown, rdTotalCost.KeyDown, DateICD10.KeyDown, DateICDCM.KeyDown, txtYear.KeyDown, txtID_Card.KeyDown, txtFname.KeyDown, txtLname.KeyDown, txtTimeICD10.KeyDown

        ' Up and Down are mapped to Shift+Tab and Tab, and Handled stops the control's own arrow
        ' action.
        Select Case e.KeyCode
            Case Keys.Up
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.Down
                e.Handled = True
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub form_control_Horizontal(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles cboOccupa.KeyDown, cboStatus.KeyDown, cboTitle_Name.KeyDown, cboTypeICD.KeyDown, cboSVCTYPE.KeyDown, cboNation.KeyDown, cboDISCHS.KeyDown, cboDISCHT.KeyDown, txtDocno.KeyDown

        ' Left and Right move focus instead of moving the caret or changing the selected item.
        Select Case e.KeyCode
            Case Keys.Left
                e.Handled = True
                SendKeys.Send("+{TAB}")
            Case Keys.Right
                e.Handled = True
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    ''' <summary>
    ''' F1 to F5 select tabs 0 to 4 and focus that tab's first field, except F4, which only switches
    ''' tabs. Ctrl shortcuts are checked after that.
    ''' </summary>
    Private Sub TabControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown
        Select Case e.KeyValue
            Case Keys.F1
                TabControl1.SelectedIndex = 0
                txtHN.Focus()
                txtHN.SelectAll()
            Case Keys.F2
                TabControl1.SelectedIndex = 1
                txtICD10_1.Focus()
                txtICD10_1.SelectAll()
            Case Keys.F3
                TabControl1.SelectedIndex = 2
                txtICDCM.Focus()
                txtICDCM.SelectAll()
            Case Keys.F4
                TabControl1.SelectedIndex = 3
            Case Keys.F5
                TabControl1.SelectedIndex = 4
                txtCost_SEV01.Focus()
                txtCost_SEV01.SelectAll()
        End Select
        If e.Control Then
            Select Case (e.KeyCode)
                Case Keys.S
                    ' Ctrl+S saves only while the Save button is enabled. Ctrl+N runs the same
                    ' path as clicking Add.
                    If cmdSave.Enabled = True Then
                        Save()
                    End If
                Case Keys.N
                    cmdAdd_Click(cmdAdd, New System.EventArgs())

                Case Keys.T
                    ' Only when ProgrammmerVersion is set, Ctrl+T fills ID, HN and AN with one
                    ' generated value, and Ctrl+D resets the save mode to "add" with an empty
                    ' claim number.
                    If ProgrammmerVersion Then
                        txtID_Card.Text = clsFunction.GenPid()
                        txtHN.Text = txtID_Card.Text
                        txtAN.Text = txtID_Card.Text
                    End If
                Case Keys.D
                    If ProgrammmerVersion Then
                        ClsVariableShare.WinApp_ModeSave = "add"
                        ClsVariableShare.WinApp_ClaimNo = ""
                    End If


            End Select
        End If
    End Sub


    Private Sub IntegerTextboxControl(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtICDCM_Exten.KeyPress, txtYear.KeyPress, txtLeaveDay.KeyPress
        ' Only the digits 0 to 9 and backspace (code 8) are accepted. Every other character,
        ' including other control keys, is discarded.
        Dim charAll As Integer = Asc(e.KeyChar)
        If (charAll < Asc("0")) OrElse (charAll > Asc("9")) Then
            If charAll <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts only rows where PERSON_TYPE is '2'. A STATUS of "0" goes to the new-data label, while
    ''' "2" and "3" are added together, so counts of 5 and 3 show 8. On any error the labels keep
    ''' their old text.
    ''' </summary>
    Private Sub DisplayDataSummary()
        Try
            Dim Lc_Dt As DataTable = ClsBusiness.Lc_Business.CountAll.Tables(0)
            Dim Lc_CountCData As Integer = 0
            For Each dr As DataRow In Lc_Dt.Select("PERSON_TYPE = '2'")
                If dr("STATUS").ToString = "0" Then
                    lblCountNewData.Text = dr("CountOfSTATUS").ToString
                End If
                If dr("STATUS").ToString = "2" Then
                    Lc_CountCData += clsFunction.CastInt(dr("CountOfSTATUS").ToString)
                End If
                If dr("STATUS").ToString = "3" Then
                    Lc_CountCData += clsFunction.CastInt(dr("CountOfSTATUS").ToString)
                End If
            Next
            lblCountCData.Text = Lc_CountCData
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: shared ValidateForm, then AN, discharge date, discharge time,
    ''' then project and leukemia consistency. Each failed check returns False on the first problem,
    ''' and reg is passed ByRef to ValidateForm.
    ''' </summary>
    Private Function ValidateFormIP(ByRef reg As RegisterData) As Boolean
        Dim Lc_ret As Boolean = False

        ' When the shared checks fail, ValidateForm is left to report the problem, and this
        ' function just returns False.
        If Not (ValidateForm(reg)) Then
            Lc_ret = False
            Exit Function
        ElseIf reg.AN = "" Then
            MessageBox.Show("กรุณากรอกเลขที่ AN", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtAN.Focus()
            txtAN.SelectAll()
            Exit Function
        End If

        If reg.DATEDSC = "" Then
            MessageBox.Show("กรุณากรอกวันที่จำหน่าย", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            dateDsc.Focus()
            Exit Function
        End If

        If reg.TIMEDSC = "" Then
            MessageBox.Show("กรุณากรอกเวลาที่จำหน่าย", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtTimeDsc.Focus()
            txtTimeDsc.SelectAll()
            Exit Function
        End If

        ' A chosen leukemia type requires a project code starting with "DML", and such a project
        ' requires a chosen type. Either mismatch opens the combo that needs changing on its own
        ' tab. Because And does not short-circuit, both conditions are always evaluated.
        If cboLeukemiaType.SelectedIndex > 0 And Not cboProjects.Text.StartsWith("DML") Then
            MessageBox.Show("กรอกรายการ Lymphoma/Leukemia แต่ไม่ได้เลือกรหัสโครงการพิเศษ DMLP54/DMLL54", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.SelectedIndex = 0
            cboProjects.Focus()
            cboProjects.DroppedDown = True
            Return False
        ElseIf cboProjects.Text.StartsWith("DML") And cboLeukemiaType.SelectedIndex < 1 Then
            MessageBox.Show("เลือกรหัสโครงการพิเศษ DMLP54/DMLL54 แต่ไม่ได้เลือกรายการ Lymphoma/Leukemia", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TabControl1.SelectedIndex = 3
            cboLeukemiaType.Focus()
            cboLeukemiaType.DroppedDown = True
            Return False
        Else
            ' True is returned only when every earlier check has passed.
            Lc_ret = True
        End If


        Return Lc_ret
    End Function
#End Region



End Class
