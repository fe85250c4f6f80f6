' Code-behind for the outpatient registration form, a PatientForm set to the OP patient type. The
' constructor wires input filters onto text boxes. The Load handler then sets up the data-access
' path, checks that the facility is configured, fills lookup combos and list columns, and builds
' the save date in the Buddhist-era year. CleardataControl resets every data panel and the
' per-claim tables between records. Small handlers check date and time entries on Enter, on
' LostFocus and on ValueChanged. The Loaded flag is set only when the Load handler has ended,
' whether it succeeded, failed or returned early.
Imports System.Data.OleDb
Imports _eClaim.Framework.BusinessEntity.EclaimDS
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Components
Imports System.Media
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common.clsFunction


Partial Public Class frmRegis_OPD
    Inherits PatientForm

    ''' <summary>
    ''' Reads and writes the _readonly field directly and changes no control state itself.
    ''' </summary>
    Public Property ReadonlyMode As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    ''' <summary>
    ''' InitializeComponent must run before the AddHandler calls, because the text boxes they attach
    ''' to do not exist until then.
    ''' </summary>
    Sub New()
        InitializeComponent()
        FormType = PatientForm.patient_type.OP
        AddHandler txtFname.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
        AddHandler txtLname.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
        AddHandler txtOwnName.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
        AddHandler txtCaFormula.TextChanged, AddressOf CustomEvent.txtFilterSqlChar_TextChanged
        AddHandler txtCARCode.TextChanged, AddressOf CustomEvent.txtFilterSqlChar_TextChanged

    End Sub

    ''' <summary>
    ''' Created together with the form, so one result window instance is reused for the form's
    ''' lifetime.
    ''' </summary>
    Dim frmValidateResult As New frmValidateResult
    Dim pp_head As String = ""
    Dim pp_detail As String = ""
    Dim CON_CHK_OPREFER As String = ""
    Dim oprefer_mode As String = ""
    Dim demand As String = ""
    Dim svctype As String = ""

    Dim checkClear As Boolean = True

    Dim checkORF As Boolean = False
    Dim check12file As Boolean = False
    Dim checkProjectcode As Boolean = False

    ''' <summary>
    ''' Paired orf/uorf flags for service groups 05, 06, 10, 13 and 14, all starting False.
    ''' </summary>
    Dim chk_sev05orf As Boolean = False
    Dim chk_sev05uorf As Boolean = False
    Dim chk_sev06orf As Boolean = False
    Dim chk_sev06uorf As Boolean = False
    Dim chk_sev10orf As Boolean = False
    Dim chk_sev10uorf As Boolean = False
    Dim chk_sev13orf As Boolean = False
    Dim chk_sev13uorf As Boolean = False
    Dim chk_sev14orf As Boolean = False
    Dim chk_sev14uorf As Boolean = False

    Dim check_ORF As Boolean = False

    ''' <summary>
    ''' CleardataControl swaps in a new empty dictionary rather than clearing this one.
    ''' </summary>
    Dim LabCol As New Dictionary(Of String, Control())
    ''' <summary>
    ''' Becomes True in the Finally block of the Load handler, so it is also True after a load that
    ''' threw or closed the form early.
    ''' </summary>
    Dim Loaded As Boolean = False

    Private _readonly As Boolean = False

    Dim opdseq As String = ""
    Dim color1 As Color = Color.FromArgb(255, 192, 128)
    Private Sub frmRegis_OPD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim dr As DataRow
        Dim dv As DataView
        Dim ds As DataSet = Nothing

        Try

            lblAttachOprefer.Text = ""
            dvgDisplayHmain.BringToFront()
            dvgDisplayHcode.BringToFront()
            dvgDisplayHmainRef.BringToFront()
            dvgDisplayHmainRece.BringToFront()
            dgvCaSearch.BringToFront()
            dgvRadioSearch.BringToFront()
            pnlSSS.BringToFront()
            pnlNewRightInfo.SendToBack()

            ' Two DataViews share the one dtHC_CA table, so a row goes to the CA grid or the radio
            ' grid depending only on whether its capcode is '-'.
            dtHC_CA = New EclaimDS.M_HC_CABREASTDataTable
            dv = New DataView(dtHC_CA)
            dv.RowFilter = "capcode <> '-'"
            dgvCAlist.DataSource = dv

            dv = New DataView(dtHC_CA)
            dv.RowFilter = "capcode = '-'"
            dgvRadioList.DataSource = dv


            CalCaCost()

            dtPPCom = New EclaimDS.M_PPCOMDataTable
            dgvPPCom.DataSource = dtPPCom


            ' The database type and path must be set before ConfigHcode, the first call to the
            ' business layer here.
            clsDataAccess.Lc_DataAcc.TypeDB = WinApp_DBType
            WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = WinApp_DBPath

            ds = ClsBusiness.Lc_Business.ConfigHcode()

            ' A Nothing dataset skips the facility check and loading continues, but an empty table
            ' closes this form and opens the configuration dialog modally.
            If Not ds Is Nothing Then
                If ds.Tables("Table1").Rows.Count <> 0 Then
                    lblHcodeName.Text = ds.Tables("Table1").Rows(0).Item("hcodename").ToString & "  จังหวัด : " & ds.Tables("Table1").Rows(0).Item("province_name").ToString
                    WinApp_HCode = ds.Tables("Table1").Rows(0).Item("hcodename").ToString
                    Lc_HCodeName = ds.Tables("Table1").Rows(0).Item("hcodename").ToString
                Else
                    MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                    Dim f As New frmConfigHmain
                    f.ShowDialog()
                    Return
                End If
            End If

            Dim dt As DataTable = ClsBusiness.Lc_Business.FnCAGroup("")
            cboCaGroup.DataSource = dt
            cboCaGroup.DisplayMember = "CAGNAME"
            cboCaGroup.ValueMember = "CAGCODE"
            cboCaGroup.Text = "-----------------------------ระบุชนิด CA-------------------------------------------------"

            ' The ICD-10 dataset is cached in EclaimModule, so only the first form that loads it
            ' pays for the query.
            If EclaimModule.icd10DS Is Nothing Then
                EclaimModule.icd10DS = ClsBusiness.Lc_Business.LoadTableICD101()
            End If

            Lc_ICD10DV.Table = EclaimModule.icd10DS.Tables(0)

            '*** Display Title Name
            ds = ClsBusiness.Lc_Business.LkTableTITLES
            Dim intc As Integer
            If ds.Tables("Table1").Rows.Count <> 0 Then
                For intc = 0 To ds.Tables("Table1").Rows.Count - 1
                    ' Replace strips every "0" character from the title name, wherever it occurs,
                    ' not just leading ones.
                    cboTitle_Name.Items.Add(Replace(ds.Tables("Table1").Rows(intc).Item("name1").ToString, "0", ""))
                Next intc
                cboTitle_Name.SelectedIndex = 0
            End If
            ds.Dispose()


            '*** Display Occupation
            ds = ClsBusiness.Lc_Business.LkTableOccs
            Dim inti As Integer
            If ds.Tables("Table1").Rows.Count <> 0 Then
                For inti = 0 To ds.Tables("Table1").Rows.Count - 1
                    cboOccupa.Items.Add(ds.Tables("Table1").Rows(inti).Item("name1").ToString)
                Next inti
                cboOccupa.SelectedIndex = 0
            End If
            ds.Dispose()

            Dim dtt As DataTable
            ' The PP lookup is filtered by the admit date text as it stands at load time.
            dtt = ClsBusiness.Lc_Business.LkTablePPComs(dateAdmit.Text, Nothing, Nothing, Nothing)
            Dim int1 As Integer
            If dtt.Rows.Count <> 0 Then
                For int1 = 0 To dtt.Rows.Count - 1
                    cboPPP.Items.Add(dtt.Rows(int1).Item("name1").ToString)
                Next int1
                cboPPP.SelectedIndex = 0
            End If
            dtt.Dispose()

            cboHtype.DataSource = ContractType.getList()
            cboHtype.ValueMember = "value"
            cboHtype.DisplayMember = "name"

            dtt = ClsBusiness.Lc_Business.LkTableLLType(False)
            ' A blank row is inserted at index 0 so the leukemia type combo offers an empty first
            ' choice. DataSource is assigned after the member names.
            dr = dtt.NewRow
            dr(0) = ""
            dr(1) = ""
            dtt.Rows.InsertAt(dr, 0)
            cboLeukemiaType.DisplayMember = "LL_NAME"
            cboLeukemiaType.ValueMember = "LL_TYPE"
            cboLeukemiaType.DataSource = dtt

            With lsvICD101List
                .Columns.Add("รหัสโรครอง", 200, HorizontalAlignment.Left)
                .Columns.Add("รายละเอียด", 200, HorizontalAlignment.Left)
                .Columns.Add("ประเภทโรครอง", 150, HorizontalAlignment.Left)
                .Columns.Add("รหัสแพทย์รักษา", 150, HorizontalAlignment.Left)
                .Columns.Add("วันที่และเวลา", 150, HorizontalAlignment.Left)

            End With
            With lsvICDCMList
                .Columns.Add("รหัสผ่าตัดหัตถการ", 200, HorizontalAlignment.Left)
                .Columns.Add("รายละเอียด", 200, HorizontalAlignment.Left)
                .Columns.Add("รหัสแพทย์การผ่าตัด", 150, HorizontalAlignment.Left)
                .Columns.Add("วันที่และเวลา", 150, HorizontalAlignment.Left)
            End With
            With lsvOPHeart
                .Columns.Add("รายการ", 100, HorizontalAlignment.Left)
                .Columns.Add("จำนวนเงิน", 100, HorizontalAlignment.Left)
            End With

            WinApp_ClaimNo = ""
            ' Under a Gregorian culture Format returns a Christian-era year, which then gets 543
            ' added. For example 15/03/2024 has year 2024, which is below 2500, so it becomes
            ' 15/03/2567. A year that is already Buddhist-era passes through unchanged.
            Lc_DateSave = Format(Date.Today, "dd/MM/yyyy")

            ' Mid with start 7 and length 4 takes the yyyy part of the dd/MM/yyyy text.
            If CDbl(Mid(Lc_DateSave, 7, 4)) < 2500 Then
                Lc_DateSave = Format(Date.Today, "dd/MM/") & (Date.Today.Year + 543)
            End If

            Dim str As String = DateofStr(Lc_DateSave)

            ' The project list is filtered by the current main right and the converted save date.
            Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, str)


            TabControl1.SelectedIndex = 0
            cboOccupa.SelectedIndex = 0
            txtHN.Focus()
            Call DisplayDataSummary()
            lblCurrentRow.Text = "" : lblRowCount.Text = ""
            dvgDisplayHmainRef.BringToFront()
            ' The selection handler is called directly with Nothing arguments so the settings that
            ' depend on the initial right are applied without user input.
            cboMainInscl_SelectionChangeCommitted(Nothing, Nothing)

            ' GovBox1 is handed the same right combo, so it reads the selection this form uses.
            GovBox1.cboMaininscl = cboMainInscl

            LockCtrl()

        Catch ex As Exception
            ' On failure the full exception text, stack included, is shown. Finally still marks
            ' the form as loaded.
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            Loaded = True
        End Try
    End Sub

    ''' <summary>
    ''' Any exception is swallowed, so a failure part way leaves the later panels and fields
    ''' uncleared.
    ''' </summary>
    Public Overrides Sub CleardataControl()
        Try
            Call Helper.ClearControl(PanelData)
            Call Helper.ClearControl(PanelHmain)
            Call Helper.ClearControl(pnlSSS)
            Call Helper.ClearControl(GroupBoxSubHmain_2)
            Call Helper.ClearControl(PanelType)
            Call Helper.ClearControl(PanelICD10)
            Call Helper.ClearControl(PanelICDCM)
            Call Helper.ClearControl(PanelHC)
            Call Helper.ClearControl(panelOpHeart)
            Call Helper.ClearControl(panelCA1)
            Call Helper.ClearControl(panelCA2)
            Call Helper.ClearControl(panelCA4)
            Call Helper.ClearControl(panelLL)
            Call Helper.ClearControl(pnlTabCA)

            Call Helper.ClearControl(PanelPPCOM)

            Call Helper.ClearControl(PanelServiceCost1)
            Call Helper.ClearControl(PanelServiceCost2)
            Call Helper.ClearControl(PanelServiceCost3)

            Call Helper.ClearControl(PanelServiceCost1orf)
            Call Helper.ClearControl(PanelServiceCost2orf)
            Call Helper.ClearControl(PanelServiceCost3orf)
            ' These two tables are cleared in place because grids stay bound to them through
            ' DataViews. The per-claim tables below are dropped by setting them to Nothing.
            dtHC_CA.Clear()
            dtPPCom.Clear()

            lviServiceOth = Nothing
            lviInstrument = Nothing
            Reg = Nothing
            dtIcu = Nothing
            dtDrug = Nothing
            dtMedSup = Nothing
            dtSev13 = Nothing
            dtSev15 = Nothing
            dtSev6 = Nothing
            dtSev12 = Nothing
            dtSev8 = Nothing
            dtSev7 = Nothing
            lviServiceDetail = Nothing
            attachment = Nothing

            LabCol = New Dictionary(Of String, Control())

            cmdDisplayValidationResult.Hide()

            pnlAppeal.Hide()
            lblAttachOprefer.Text = ""

            ' For the OFC right, cboAE is set to its second item after the clear.
            If cboMainInscl.Right_id = "OFC" Then cboAE.SelectedIndex = 1

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Reads the status counts for PERSON_TYPE '1'. Status 0 sets the new-data label, and statuses
    ''' 2 and 3 are summed. For example, rows (2, 5) and (3, 4) show 9. With no status 0 row, the
    ''' new-data label keeps its previous text. Errors leave both labels unchanged.
    ''' </summary>
    Private Sub DisplayDataSummary()
        Try
            Dim tb As DataTable = ClsBusiness.Lc_Business.CountAll.Tables(0)
            Dim iWaitProcess As Integer = 0
            For Each dr As DataRow In tb.Select("PERSON_TYPE = '1'")
                If dr("STATUS").ToString = "0" Then
                    lblCountNewData.Text = dr("CountOfSTATUS").ToString
                ElseIf dr("STATUS").ToString = "2" Then
                    iWaitProcess += CastInt(dr("CountOfSTATUS").ToString)
                ElseIf dr("STATUS").ToString = "3" Then
                    iWaitProcess += CastInt(dr("CountOfSTATUS").ToString)
                End If
            Next
            lblCountCData.Text = iWaitProcess
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Late-bound. Pressing Enter on an empty date warns using the control's Tag as the field name
    ''' and returns focus to it.
    ''' </summary>
    Private Sub ChkEmptyControlDate(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles dateAdmit.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender.text = "" Then
                MessageBox.Show("กรุณากรอก " & sender.tag & " ก่อน", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                sender.focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' FillZero pads the text before validation. An invalid time takes focus back and selects all
    ''' the text, so the entry can be retyped.
    ''' </summary>
    Private Sub TimeControl(ByVal sender As Object, ByVal e As EventArgs) _
    Handles txtTimeAdmit.LostFocus, txtTimeICD10.LostFocus, txtTimeICDCM.LostFocus
        sender.text = FillZero(sender.text)

        If IsValidTime(sender.text) = False Then
            sender.focus()
            Call sender.selectall()
        End If
    End Sub

    ''' <summary>
    ''' A null date is skipped. Characters 6 to 9 of the dd/MM/yyyy text are read as the year, and a
    ''' year below 2400 is taken as Christian-era. For example, 01/01/2024 gives 2024, which
    ''' triggers the warning, while 2567 passes. Text that is too short or not numeric raises an
    ''' exception, which is ignored.
    ''' </summary>
    Public Sub CalendarControl(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles dateBirth.ValueChanged, dateAdmit.ValueChanged, DateICD10.ValueChanged, DateChildDob.ValueChanged, _
    DateICDCM.ValueChanged, DateGnant.ValueChanged
        Try
            Dim cd As Janus.Windows.CalendarCombo.CalendarCombo = DirectCast(sender, Janus.Windows.CalendarCombo.CalendarCombo)
            If cd.IsNullDate Then Exit Sub
            If CInt(cd.Text.Substring(6, 4)) < 2400 Then
                MessageBox.Show("กรุณากรอกค่าปีเป็น พ.ศ.", "ตรวจสอบ")
                sender.focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
