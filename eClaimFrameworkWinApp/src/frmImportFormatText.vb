' Imports hospital claim records from two formatted-text sources into the claim database, using a
' form with a folder browser. The user picks a .txt or .dbf file from the list that the explorer
' tree fills. btnImport_Click resets the in-memory staging tables, parses the file with ImportIPD
' or ImportOPD, lists the parsed cases with displayData, and then either calls Insert at once or,
' when PreValidate has recorded problems, shows them and waits for Continue or Cancel. The parsers
' add one RegisterData per case to RegList and stage child rows in typed tables keyed by the
' case's AN. Insert joins them back by that key, writes each case under a new claim number and
' validates it.
Imports EclaimModule
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity.EclaimDS
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ExpTreeLib


Public Class frmImportFormatText
    ''' <summary>
    ''' These typed tables are in-memory staging areas that init recreates before every import. Each
    ''' child row carries the key of its case in ECLAIM_NO, not a real claim number: the AN for IPD,
    ''' or the zero-based source row index for OPD. Insert selects child rows by that key.
    ''' </summary>
    Private ServiceDT As M_SERVICEITEMDataTable
    Private InstrumentDT As M_INSTRUMENTDataTable
    Private ServOthDT As M_SERVICEOTHERDataTable
    Private DiagDT As M_DIAGNOSISDataTable
    Private ProcDT As M_PROCEDURESDataTable
    Private OpheartDT As M_HC_OPHEARTDataTable
    Private CabDT As M_HC_CABREASTDataTable
    Private hcDT As M_HCDataTable
    Private ppDT As M_PPCOMDataTable
    ''' <summary>
    ''' Holds one entry per case that passed the required-field and duplicate checks. Its order must
    ''' match the rows displayData adds to lsvResult, because Insert writes each outcome into
    ''' lsvResult.Items(j) by the same position.
    ''' </summary>
    Private RegList As List(Of RegisterData)
 
    ''' <summary>
    ''' Unit code copied from the shared settings at load; every parsed case gets it as HCODE.
    ''' </summary>
    Private hcode As String
    ''' <summary>
    ''' Title lookup table, given titlecode as its primary key at load so that ImportOPD can call
    ''' Rows.Find on it.
    ''' </summary>
    Private TitlesDT As DataTable
    ''' <summary>
    ''' Created in the signalled state, so WaitOne in AfterNodeSelect returns at once unless
    ''' something resets the event.
    ''' </summary>
    Private Shared Event1 As New System.Threading.ManualResetEvent(True)

    Private LastSelectedCSI As CShItem


    ''' <summary>
    ''' AfterNodeSelect compares each item's LastWriteTime with this value and shows an empty date
    ''' column when they match.
    ''' </summary>
    Private testTime As New DateTime(1, 1, 1, 0, 0, 0) ' for some reason a file with out period that shows 12:00AM on winxp shows 2/29/2000 12:00AM in .net

    ''' <summary>
    ''' Binds lv1 to the system image list, once for each value of the second argument, so that the
    ''' indexes returned by GetIconIndex resolve to icons.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Initialize the listview image lists to make use of the system image list.
        SystemImageListManager.SetListViewImageList(lv1, True, False)
        SystemImageListManager.SetListViewImageList(lv1, False, False)
    End Sub

    ''' <summary>
    ''' Re-applies the same two image-list bindings as the constructor whenever the list becomes
    ''' visible again.
    ''' </summary>
    Private Sub lv1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.VisibleChanged
        If lv1.Visible Then
            SystemImageListManager.SetListViewImageList(lv1, True, False)
            SystemImageListManager.SetListViewImageList(lv1, False, False)
        End If
    End Sub
    ''' <summary>
    ''' Without a configured unit code, the form closes and the settings dialog opens, so no import
    ''' can run with an empty HCODE. Otherwise the unit code and the title table are loaded once for
    ''' the life of the form.
    ''' </summary>
    Private Sub frmImportFormatText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ClsVariableShare.Win_HCODE = "" Then
            MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Dim frm As New frmConfigHmain
            frm.ShowDialog()
        Else
            hcode = ClsVariableShare.Win_HCODE
            TitlesDT = Lc_Business.LkTableTITLES().Tables(0)
            ' Rows.Find needs a primary key on the table, so without this line the title lookup in
            ' ImportOPD would throw.
            TitlesDT.PrimaryKey = New DataColumn() {TitlesDT.Columns("titlecode")}
        End If
    End Sub

    ''' <summary>
    ''' Discards all staged rows, cases and both result lists, so a new import never mixes with the
    ''' previous one; btnImport_Click calls it before parsing.
    ''' </summary>
    Private Sub init()
        ServiceDT = New M_SERVICEITEMDataTable
        InstrumentDT = New M_INSTRUMENTDataTable
        ServOthDT = New M_SERVICEOTHERDataTable
        DiagDT = New M_DIAGNOSISDataTable
        ProcDT = New M_PROCEDURESDataTable
        OpheartDT = New M_HC_OPHEARTDataTable
        CabDT = New M_HC_CABREASTDataTable
        hcDT = New M_HCDataTable
        ppDT = New M_PPCOMDataTable

        RegList = New List(Of RegisterData)
        lsvPrevalidate.Items.Clear()
        lsvResult.Items.Clear()
    End Sub
    ''' <summary>
    ''' The file path is the folder text in sbr1 plus the selected item's name, and the extension
    ''' picks the parser: .txt goes to ImportIPD and .dbf goes to ImportOPD. Parsing only stages
    ''' data; nothing reaches the database until Insert runs.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            init()
            lblProcess.Text = "Pre Import Process"
            lblProcess.Visible = True

            If lv1.SelectedItems.Count = 0 Then
                MessageBox.Show("กรุณาเลือกไฟล์ที่ต้องการ ")
                Return
            End If

            If IO.Path.GetExtension(sbr1.Text & "\" & lv1.SelectedItems(0).Text).ToLower = ".txt" Then
                ImportIPD(sbr1.Text & "\" & lv1.SelectedItems(0).Text)
            ElseIf IO.Path.GetExtension(sbr1.Text & "\" & lv1.SelectedItems(0).Text).ToLower = ".dbf" Then
                ImportOPD(sbr1.Text & "\" & lv1.SelectedItems(0).Text)
            Else
                MessageBox.Show("ไฟล์ไม่ถูกต้อง " & vbCrLf & _
                    "- เลือก .txt ไฟล์สำหรับ IPD Formatted Text" & vbCrLf & _
                    "- เลือก .dbf ไฟล์สำหรับ OPD Formatted Text")
                Return
            End If

            ' Must run before Insert, which appends its outcome to the lsvResult rows added here.
            displayData()

            ' An empty problem list means every record parsed cleanly, so writing starts at once.
            ' Otherwise the problem list is shown, and the user chooses Continue or Cancel.
            If lsvPrevalidate.Items.Count = 0 Then
                Insert()
            Else
                SetPreValidateFailScreen()
            End If
        Catch ex As System.Exception
            MessageBox.Show(clsFunction.ExceptionHelper(ex), "Exception")
        End Try
    End Sub
    ''' <summary>
    ''' Writes the cases already in RegList. Records reported by PreValidate were left out of
    ''' staging, so continuing imports everything else.
    ''' </summary>
    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Try
            SetImportScreen()
            Insert()
        Catch ex As System.Exception
            MessageBox.Show(clsFunction.ExceptionHelper(ex))
        End Try
    End Sub
    ''' <summary>
    ''' First tries the provider whose data source is the .dbf file itself, probing it with Open and
    ''' Close. If that throws, it falls back to Jet with the dBASE IV driver, whose data source is
    ''' the file's folder. Either way the connection is returned closed, and the caller queries the
    ''' table by the file name.
    ''' </summary>
    Public Function newDBFConnection(ByVal file As String) As OleDbConnection
        Try
            newDBFConnection = New OleDbConnection("Provider=VFPOLEDB;Data Source=" & file & _
                    ";Mode=Share Deny None;Extended Properties="""";User ID="""";Mask Password=False;Cache Authentication=False;Encrypt" & _
                    "Password=False;Collating Sequence=MACHINE;Exclusive=NO;DSN=""""")
            newDBFConnection.Open()
            newDBFConnection.Close()
        Catch vfp_ex As Exception
            newDBFConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.GetDirectoryName(file) & _
                    ";Extended Properties=DBASE IV;")
        End Try
    End Function

    ''' <summary>
    ''' Stages one outpatient case per row of the .dbf table: register fields, up to 12 diagnoses,
    ''' up to 12 procedures, up to 10 priced choices, home-care and transport rows, and two
    ''' service-item rows. Each row runs in its own Try, so a failing row is reported by HN and the
    ''' loop moves on.
    ''' </summary>
    Public Sub ImportOPD(ByVal file As String)
        Dim conn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim DT As OPDFormattedTextDataSet.OPDFormattedTextDataTable
        Dim dr As OPDFormattedTextDataSet.OPDFormattedTextRow = Nothing
        Dim iDiag As M_DIAGNOSISRow
        Dim iProc As M_PROCEDURESRow
        Dim iSevice As M_SERVICEITEMRow
        Dim iInst As M_INSTRUMENTRow
        Dim iOpheart As M_HC_OPHEARTRow
        Dim iCab As M_HC_CABREASTRow
        Dim ipp As M_PPCOMRow

        Dim reg As RegisterData
        Dim insdr As DataRow
        ' Per-row totals of CAB and OI choice costs. importHC records them as HC03 and HC06.
        Dim sumhc As Double
        Dim sumpp As Double
        sumhc = 0
        sumpp = 0
        Try
            conn = newDBFConnection(file)
            If conn Is Nothing Then
                Throw New Exception("ไม่สามารถสร้างการเชื่อมต่อ dbf ได้")
            End If

            ' The table is named after the file; for example, OPD01.dbf is queried as OPD01.
            da = New OleDbDataAdapter("Select * from " & IO.Path.GetFileNameWithoutExtension(file), conn)
            DT = New OPDFormattedTextDataSet.OPDFormattedTextDataTable
            da.Fill(DT)
            pgbRead.Maximum = DT.Rows.Count
            For i As Integer = 0 To DT.Rows.Count - 1
                Try
                    sumhc = 0
                    sumpp = 0
                    dr = DT.Rows(i)
                    reg = New RegisterData
                    ' ECLAIM_NO and AN both start as the row index i. AN keeps that value as the
                    ' join key for the child rows staged below under ECLAIM_NO = i, while
                    ' ECLAIM_NO is replaced a few steps later.
                    reg.ECLAIM_NO = i
                    reg.HCODE = hcode
                    reg.AN = i
                    reg.HN = dr.hn.Trim
                    reg.PID = dr.person_id.Trim
                    reg.IDTYPE = "1"
                    reg.PERSON_TYPE = "1"
                    ' Dates are stored as yyyyMMdd, and the time drops its colons, so 08:30
                    ' becomes 0830.
                    reg.DATEADM = dr.dateadm.ToString("yyyyMMdd")
                    reg.TIMEADM = dr.timeadm.Trim.Replace(":", "")
                    reg.HMAIN = dr.hospmain.Trim
                    reg.HMAIN_REFER_IN = dr.refer_in.Trim
                    ' Cause lists switch from commas to pipes, so 1,3 becomes 1|3.
                    reg.REFER_IN_CAUSE = dr.referincau.Trim.Replace(",", "|")
                    reg.HMAIN_REFER_OUT = dr.refer_out.Trim
                    reg.REFER_OUT_CAUSE = dr.referoutca.Trim.Replace(",", "|")
                    reg.SEX = dr.sex.Trim

                    ' check required field not null
                    If Not reg.IsImportable Then ' ไม่พบ required field 
                        ' Incomplete rows are reported and skipped before any child rows are
                        ' staged for them.
                        PreValidate(reg.HN, "", "", "ข้อมูลไม่สมบูรณ์")
                        Continue For
                    End If

                    ' A number starting with "edit" is taken to mean the case is already recorded,
                    ' so the row is reported as a duplicate and skipped.
                    reg.ECLAIM_NO = Lc_Business.AutoClaimNo(reg.HCODE, reg.HN, reg.DATEADM, reg.TIMEADM, reg.PERSON_TYPE, reg.PID, "", "")

                    If reg.ECLAIM_NO.StartsWith("edit") Then
                        PreValidate(reg.HN, "", "", "ข้อมูลซ้ำ")
                        Continue For
                    End If

                    ' A known title code is replaced by its name1 text with every "0" character
                    ' removed. An unknown code is kept as the raw text.
                    Dim title As DataRow = TitlesDT.Rows.Find(dr.titles.Trim)

                    If title Is Nothing Then
                        reg.TITLES = dr.titles.Trim
                    Else
                        reg.TITLES = title("name1").ToString.Replace("0", "")
                    End If

                    reg.FNAME = dr.name.Trim
                    reg.LNAME = dr.surename.Trim
                    If Not dr.IsdobNull Then
                        reg.DOB = dr.dob.ToString("yyyyMMdd")
                    End If
                    ' DOB stays unset when the source date is null, and age is computed from
                    ' whatever DOB holds and the admission date.
                    reg.AGE = clsFunction.CalculateAge(reg.DOB, reg.DATEADM)
                    If Not dr.IsweightNull Then
                        reg.WEIGHT = dr.weight
                    End If

                    reg.OCCUPA = dr.occupa.Trim
                    reg.PDX = dr.pdx.Trim
                    reg.PDX_NAME = Lc_Business.FnNameICD10(dr.pdx.Trim, Nothing)
                    reg.PDX_DRDX = dr.drdx.Trim
                    reg.PROJCODE = dr.projcode.Trim
                    reg.CLAIMCODE = dr.claimcode.Trim
                    ' Insert skips validation only when UUC is "2", so every OPD case set to "1"
                    ' here goes through newValidate.
                    reg.UUC = "1"

                    ' emertype "0" maps to A and "1" maps to E; any other value, including blank,
                    ' maps to N.
                    Select Case dr.emertype.Trim
                        Case "0"
                            reg.DEMAND_CLAIM_OPD = "A"
                        Case "1"
                            reg.DEMAND_CLAIM_OPD = "E"
                        Case Else
                            reg.DEMAND_CLAIM_OPD = "N"
                    End Select

                    ' A2 to A6 map to OFC, A7 maps to SSS, and blank, UC and AA to AK map to UCS.
                    ' Any other value leaves MAININSCL empty.
                    Select Case dr("INSCL").ToString
                        Case "A2", "A3", "A4", "A5", "A6"
                            reg.MAININSCL = "OFC"
                        Case "A7"
                            reg.MAININSCL = "SSS"
                        Case "", "UC", "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI", "AJ", "AK"
                            reg.MAININSCL = "UCS"
                        Case Else
                            reg.MAININSCL = ""
                    End Select


                    Dim sdx As String
                    Dim proc As String
                    Dim choice As String
                    ' Reads sdx1 to sdx12 and stops at the first blank column, so a blank sdx3
                    ' hides sdx4 onward. Codes with no ICD-10 name are reported and left out, but
                    ' the loop continues. SEQ keeps the column number, so a skipped code leaves a
                    ' gap.
                    For k As Integer = 1 To 12 'SDX MAX 12 record
                        sdx = dr("sdx" & k).ToString.Trim
                        If sdx <> String.Empty Then
                            iDiag = DiagDT.NewM_DIAGNOSISRow
                            iDiag.SDX1_NAME = Lc_Business.FnNameICD10(sdx, Nothing)
                            If iDiag.SDX1_NAME = String.Empty Then
                                PreValidate(dr.hn, "SDX", sdx, "ไม่พบรหัสในฐานข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                            Else
                                iDiag.ECLAIM_NO = i
                                iDiag.SDX1 = sdx
                                iDiag.SUBCLASS = dr("sdxtype" & k).ToString.Trim
                                ' sdxtype 1 becomes 2, 2 becomes 3, and anything else, including
                                ' blank, becomes 4. No secondary diagnosis ever gets "1", so
                                ' Insert keeps the PDX read from the pdx column.
                                If iDiag.SUBCLASS = "1" Then
                                    iDiag.SUBCLASS = "2"
                                ElseIf iDiag.SUBCLASS = "2" Then
                                    iDiag.SUBCLASS = "3"
                                Else
                                    iDiag.SUBCLASS = "4"
                                End If
                                iDiag.SEQ = k
                                iDiag.DRDX = dr.drdx.Trim
                                DiagDT.AddM_DIAGNOSISRow(iDiag)
                            End If

                        Else
                            Exit For
                        End If
                    Next

                    ' Same scan rule as diagnoses: proc1 to proc12, stopping at the first blank
                    ' column and skipping codes FnNameICDCM cannot name. DRPROC comes from drop_p.
                    For k As Integer = 1 To 12 ' PROC MAX 12 record
                        proc = dr("proc" & k).ToString.Trim
                        If proc <> String.Empty Then
                            iProc = ProcDT.NewM_PROCEDURESRow
                            iProc.PROC1_NAMES = Lc_Business.FnNameICDCM(proc, Nothing)
                            If iProc.PROC1_NAMES = String.Empty Then
                                PreValidate(dr.hn, "Proc", proc, "ไม่พบรหัสในฐานข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                            Else
                                iProc.ECLAIM_NO = i
                                iProc.PROC1 = proc
                                iProc.SEQ = k

                                iProc.DRPROC = dr.drop_p.Trim
                                ProcDT.AddM_PROCEDURESRow(iProc)
                            End If
                        Else
                            Exit For
                        End If
                    Next


                    ' choice1 to choice10 are routed by prefix: OI goes to the OPHEART table, CAB
                    ' goes to the CABREAST table, and anything else is priced as an instrument.
                    ' The scan stops at the first blank choice.
                    For k As Integer = 1 To 10 'INSTRU MAX 10 record 
                        choice = dr("choice" & k).ToString.Trim
                        If choice <> String.Empty Then

                            If dr("choice" & k).ToString.StartsWith("OI") Then
                                iOpheart = OpheartDT.NewM_HC_OPHEARTRow
                                iOpheart.ECLAIM_NO = i
                                iOpheart.OPHEART_NAME = choice
                                iOpheart.COST = dr("instruco" & k)
                                ' Each OI cost also accumulates into sumpp, which becomes the HC06
                                ' row.
                                sumpp += clsFunction.CastDbl(iOpheart.COST)
                                OpheartDT.AddM_HC_OPHEARTRow(iOpheart)
                            ElseIf choice.StartsWith("CAB") Then
                                iCab = CabDT.NewM_HC_CABREASTRow
                                iCab.ECLAIM_NO = i
                                iCab.CA_BREAST_NAME = choice
                                iCab.UNIT_CABREAST = dr("ninstru" & k)
                                iCab.RATE_CABREAST = dr("instruco" & k)
                                ' The cost is rate times units; for example, 3 units at 1000 gives
                                ' 3000, which is added to sumhc for the HC03 row.
                                iCab.COST = clsFunction.CastDbl(iCab.RATE_CABREAST) * clsFunction.CastDbl(iCab.UNIT_CABREAST)
                                sumhc += clsFunction.CastDbl(iCab.COST)
                                CabDT.AddM_HC_CABREASTRow(iCab)
                            Else
                                iInst = InstrumentDT.NewM_INSTRUMENTRow
                                iInst.ECLAIM_NO = i
                                iInst.CODE = choice

                                ' Looks the code up in the UCS list for the admission date. An
                                ' unknown code is reported, and the instrument is not staged.
                                insdr = Lc_Business.MapInst(iInst.CODE, "UCS", CStr(dr.dateadm))
                                If insdr Is Nothing Then

                                    PreValidate(dr.hn, "Instrument", iInst.CODE, "ไม่พบรหัสในฐานข้อมูล ข้อมูลจะไม่ถูกนำเข้า")
                                Else
                                    iInst.CODE &= " " & insdr("NAME")
                                    iInst.UNIT = insdr("UNIT")
                                    iInst.QTY = dr("ninstru" & k).ToString

                                    iInst.COST = insdr("COST")
                                    ' RATECOST is the database cost times quantity, and TOTPAY1 is
                                    ' the claimed unit price times quantity. Any excess moves to
                                    ' TOTCOPAY. For example, qty 2 at a database cost of 100 with
                                    ' a claimed price of 150 gives RATECOST 200 and TOTPAY1 300,
                                    ' which becomes TOTPAY1 200 and TOTCOPAY 100.
                                    iInst.RATECOST = clsFunction.CastDbl(iInst.COST) * clsFunction.CastDbl(iInst.QTY)
                                    iInst.TOTPAY1 = (clsFunction.CastDbl(iInst.QTY) * clsFunction.CastDbl(dr("instruco" & k).ToString))
                                    If iInst.TOTPAY1 > clsFunction.CastDbl(iInst.RATECOST) Then
                                        iInst.TOTCOPAY = clsFunction.CastDbl(iInst.TOTPAY1) - clsFunction.CastDbl(iInst.RATECOST)
                                        iInst.TOTPAY1 = iInst.RATECOST
                                    End If

                                    InstrumentDT.AddM_INSTRUMENTRow(iInst)
                                End If
                            End If
                        Else
                            Exit For
                        End If
                    Next
                    ' Both helpers run after the choice loop, because HC03 and HC06 need the sums
                    ' gathered there.
                    importHC(reg, dr, i, sumhc, sumpp)
                    importServiceOther(dr, i)


                    ' The type 0 row holds the charges from the file. Insert later overwrites its
                    ' SEV02 and SEV19 with instrument and service-other pay totals.
                    iSevice = ServiceDT.NewM_SERVICEITEMRow
                    iSevice.ECLAIM_NO = i
                    iSevice.SERVICETYPE = "0"

                    If Not dr.IsdrugchrgNull Then
                        iSevice.SEV04 = dr.drugchrg
                    End If

                    If Not dr.IslabchrgNull Then
                        iSevice.SEV07 = dr.labchrg
                    End If

                    If Not dr.IsxraychrgNull Then
                        iSevice.SEV08 = dr.xraychrg
                    End If

                    If Not dr.IsdiagchrgNull Then
                        iSevice.SEV09 = dr.diagchrg
                    End If

                    If Not dr.IsoperchrgNull Then   '8/5/2011
                        ' Operation and anaesthesia charges both add into SEV11; for example, 1000
                        ' and 400 give 1400.
                        iSevice.SEV11 += CType(dr.operchrg, Double)
                    End If

                    If Not dr.IsanaesthchrNull Then   '8/5/2011
                        iSevice.SEV11 += CType(dr.anaesthchr, Double)
                    End If

                    If Not dr.IstherapychrNull Then
                        iSevice.SEV12 = dr.therapychr
                    End If

                    If Not dr.IsrehabchrgNull Then
                        iSevice.SEV14 = dr.rehabchrg
                    End If

                    ServiceDT.AddM_SERVICEITEMRow(iSevice)

                    ' The empty type 1 row receives the copay totals in Insert.
                    iSevice = ServiceDT.NewM_SERVICEITEMRow
                    iSevice.ECLAIM_NO = i
                    iSevice.SERVICETYPE = "1"
                    ServiceDT.AddM_SERVICEITEMRow(iSevice)

                    ' A case joins RegList only after all its child rows are staged. If an
                    ' exception stops a row partway, rows already staged for it have no case in
                    ' RegList, so Insert never writes them.
                    RegList.Add(reg)

                    pgbRead.PerformStep()
                    ' Lets the progress bar repaint between rows.
                    Application.DoEvents()
                Catch ex As Exception
                    PreValidate(dr.hn, "Exception", ex.Message, "เกิดข้อผิดพลาดในการอ่านข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                End Try
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Stages home-care rows HC01 to HC08 for one OPD case, each only when its source amount is
    ''' positive. Every staged COST is added to reg.SUMS_HC, which Insert adds to the claim total.
    ''' </summary>
    Public Sub importHC(ByRef reg As RegisterData, ByRef dr As OPDFormattedTextDataSet.OPDFormattedTextRow, ByVal j As Integer, ByVal sumhc03 As Double, ByVal sumhc06 As Double)
        Dim ihc As M_HCRow
        If (Not dr.IshemovisitNull AndAlso dr.hemovisit > 0) Or (Not dr.IsperitovisiNull AndAlso dr.peritovisi > 0) Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC01"
            ' UNIT packs visits#cost for each of the two kinds, joined by a pipe. For example, 2
            ' hemo visits at 1500 with peritovisi 0 gives COST 3000 plus the second product.
            ihc.UNIT = dr("hemovisit").ToString & "#" & dr("hemocost").ToString & "|" & dr("peritovisi").ToString & "#" & dr("peritocost").ToString
            ihc.COST = clsFunction.CastDbl(dr("hemovisit").ToString) * clsFunction.CastDbl(dr("hemocost").ToString) + _
                clsFunction.CastDbl(dr("peritovisi").ToString) * clsFunction.CastDbl(dr("peritocost").ToString)

            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If
        ' HC02 takes chemo_chrg as a single amount with no unit breakdown.
        If Not dr.Ischemo_chrgNull AndAlso dr.chemo_chrg > 0 Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC02"
            ihc.UNIT = "-"
            ihc.COST = dr.chemo_chrg

            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If
        ' HC03 is the CAB choice total gathered by ImportOPD.
        If sumhc03 > 0 Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC03"
            ihc.UNIT = "-"
            ihc.COST = sumhc03
            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If
        If Not dr.IscryptochrgNull AndAlso dr.cryptochrg > 0 Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC04"
            ihc.UNIT = "-"
            ihc.COST = dr.cryptochrg
            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If
        ' HC05 stores cmvtype as its unit text.
        If Not dr.Isspecial2Null AndAlso dr.special2 > 0 Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC05"
            ihc.UNIT = dr.cmvtype
            ihc.COST = dr.special2
            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If

        ' HC06 is the OI choice total gathered by ImportOPD.
        If sumhc06 > 0 Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC06"
            ihc.UNIT = "-"
            ihc.COST = sumhc06
            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If

        If Not dr.IsmmtdvisitNull AndAlso dr.mmtdvisit > 0 Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC07"
            ' Stored as visits#cost with visits times cost as COST; for example, 10 visits at 50
            ' gives "10#50" and 500.
            ihc.UNIT = dr.mmtdvisit & "#" & dr.mmtdcost
            ihc.COST = clsFunction.CastDbl(dr.mmtdvisit) * clsFunction.CastDbl(dr.mmtdcost)
            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If

        ' Same visits#cost rule as HC07, using the hbot fields.
        If Not dr.IshbotvisitNull AndAlso dr.hbotvisit > 0 Then
            ihc = hcDT.NewM_HCRow
            ihc.ECLAIM_NO = j
            ihc.HC_ID = "HC08"
            ihc.UNIT = dr.hbotvisit & "#" & dr.hbotcost
            ihc.COST = clsFunction.CastDbl(dr.hbotvisit) * clsFunction.CastDbl(dr.hbotcost)
            hcDT.AddM_HCRow(ihc)
            reg.SUMS_HC = clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(ihc.COST)
        End If
    End Sub

    ''' <summary>
    ''' Turns the three transport charge columns into fixed-code service-other rows. Each row pays
    ''' up to its own cap, and any part above the cap becomes TOTCOPAY.
    ''' </summary>
    Public Sub importServiceOther(ByRef dr As OPDFormattedTextDataSet.OPDFormattedTextRow, ByVal j As Integer)
        Dim ISrOth As M_SERVICEOTHERRow
        ' S1801 pays the first 500 of transchrg; the part above 500 goes to the S1802 row instead
        ' of a copay here.
        If Not dr.IstranschrgNull AndAlso dr.transchrg > 0 Then
            ISrOth = ServOthDT.NewM_SERVICEOTHERRow
            ISrOth.ECLAIM_NO = j
            ISrOth.CODE = "S1801 ค่าพาหนะในการส่งต่อ อัตราไม่เกิน 500 บาทต่อครั้ง"
            ISrOth.UNIT = "ครั้งละ"
            ISrOth.COST = "500"
            ISrOth.QTY = "1"
            ISrOth.RATECOST = "500"
            If dr.transchrg > clsFunction.CastDbl(ISrOth.RATECOST) Then
                ISrOth.TOTPAY1 = ISrOth.RATECOST
            Else
                ISrOth.TOTPAY1 = dr.transchrg
            End If
            ServOthDT.AddM_SERVICEOTHERRow(ISrOth)

            ' The excess over 500 is paid at 4 per unit of distant. For example, transchrg 800
            ' with distant 50 gives RATECOST 200, so TOTPAY1 is 200 and TOTCOPAY is 100.
            If dr.transchrg > 500 Then

                ISrOth = ServOthDT.NewM_SERVICEOTHERRow
                ISrOth.ECLAIM_NO = j
                ISrOth.CODE = "S1802 ค่าพาหนะในการส่งต่อ ส่วนที่เกิน 500 บาท"
                ISrOth.UNIT = "กม.ละ"
                ISrOth.COST = "4"
                ISrOth.QTY = dr.distant
                ISrOth.RATECOST = clsFunction.CastDbl(ISrOth.QTY) * 4
                If (clsFunction.CastDbl(dr.transchrg) - 500) > clsFunction.CastDbl(ISrOth.RATECOST) Then
                    ISrOth.TOTPAY1 = ISrOth.RATECOST
                    ISrOth.TOTCOPAY = clsFunction.CastDbl(dr.transchrg) - 500 - clsFunction.CastDbl(ISrOth.RATECOST)
                Else
                    ISrOth.TOTPAY1 = clsFunction.CastDbl(dr.transchrg) - 500
                End If
                ServOthDT.AddM_SERVICEOTHERRow(ISrOth)
            End If

        End If
        ' The boat charge is capped at 5,000.00, and anything above that goes to TOTCOPAY.
        If Not dr.Istranschrg2Null AndAlso dr.transchrg2 > 0 Then
            ISrOth = ServOthDT.NewM_SERVICEOTHERRow
            ISrOth.ECLAIM_NO = j
            ISrOth.CODE = "S1803 ค่าเรือ/ค่าแพขนานยนต์ในการส่งต่อ"
            ISrOth.UNIT = "ครั้งละ"
            ISrOth.COST = "5,000.00"
            ISrOth.QTY = "1"
            ISrOth.RATECOST = "5,000.00"
            If dr.transchrg2 > clsFunction.CastDbl(ISrOth.RATECOST) Then
                ISrOth.TOTCOPAY = clsFunction.CastDbl(dr.transchrg2) - clsFunction.CastDbl(ISrOth.RATECOST)
                ISrOth.TOTPAY1 = ISrOth.RATECOST
            Else
                ISrOth.TOTPAY1 = dr.transchrg2
            End If
            ServOthDT.AddM_SERVICEOTHERRow(ISrOth)
        End If
        ' The helicopter charge is capped at 40,000.00, and anything above that goes to TOTCOPAY.
        If Not dr.Istranschrg3Null AndAlso dr.transchrg3 > 0 Then
            ISrOth = ServOthDT.NewM_SERVICEOTHERRow
            ISrOth.ECLAIM_NO = j
            ISrOth.CODE = "S1804 ค่าเฮลิคอปเตอร์ในการส่งต่อ"
            ISrOth.UNIT = "ครั้งละ"
            ISrOth.COST = "40,000.00"
            ISrOth.QTY = "1"
            ISrOth.RATECOST = "40,000.00"
            If dr.transchrg3 > clsFunction.CastDbl(ISrOth.RATECOST) Then
                ISrOth.TOTCOPAY = clsFunction.CastDbl(dr.transchrg3) - clsFunction.CastDbl(ISrOth.RATECOST)
                ISrOth.TOTPAY1 = ISrOth.RATECOST
            Else
                ISrOth.TOTPAY1 = dr.transchrg3
            End If
            ServOthDT.AddM_SERVICEOTHERRow(ISrOth)
        End If
    End Sub

    ''' <summary>
    ''' Reads the inpatient text file as blocks. Each &lt;IPADT header starts a run of five sections
    ''' that must appear in this order: IPADT, IPBILL, IPADDPAY, IPDX and IPOP. Each section ends
    ''' with a line starting "&lt;/".
    ''' </summary>
    Public Sub ImportIPD(ByVal file As String)
        Try

            Dim fileop As String = My.Computer.FileSystem.ReadAllText(file, System.Text.Encoding.Default)
            ' Splitting on LF leaves any CR at the end of each line. That is why the last field of
            ' every record is stripped of vbCr before use.
            Dim arr() As String = fileop.Split(vbLf)
            For i As Integer = 0 To arr.Length - 1
                ' Each reader returns with i on its section's closing line. Adding 2 skips that
                ' closing line and the next section's opening line, landing on the next section's
                ' first record.
                If arr(i).StartsWith("<IPADT") Then '' Start new provider data
                    i += 1
                    importIpadt(arr, i)
                    i += 2
                    importIPBILL(arr, i)
                    i += 2
                    importIPADDPAY(arr, i)
                    i += 2
                    importIPDX(arr, i)
                    i += 2
                    importIPOP(arr, i)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Consumes records up to the first line starting "&lt;/" and leaves line on that footer. A
    ''' section without a closing line runs past the array end, and the exception reaches
    ''' btnImport_Click.
    ''' </summary>
    Public Sub importIpadt(ByVal data() As String, ByRef line As Integer)
        Try
            While Not data(line).StartsWith("</") ''If This line is not isFooter(start with </) 
                Dim val() As String = data(line).Split("|")

                Dim newReg As New RegisterData()
                newReg.ReadFormattedText(val)
                newReg.HCODE = hcode

                If Not newReg.IsImportable Then ' ไม่พบ required field 
                    PreValidate(newReg.AN, "IPADT", "", "ข้อมูลไม่สมบูรณ์")
                    line += 1
                    Continue While
                End If

                newReg.ECLAIM_NO = Lc_Business.AutoClaimNo(newReg.HCODE, newReg.HN, newReg.DATEADM, newReg.TIMEADM, newReg.PERSON_TYPE, newReg.PID, "", "")

                If newReg.ECLAIM_NO.StartsWith("edit") Then
                    PreValidate(newReg.AN, "IPADT", "", "ข้อมูลซ้ำ")
                    line += 1
                    Continue While ' ข้อมูลซ้ำ
                End If

                ' Only cases kept here get service rows, so later IPBILL records for rejected ANs
                ' find no row and are skipped.
                RegList.Add(newReg)

                Dim iServ As M_SERVICEITEMRow
                iServ = ServiceDT.NewM_SERVICEITEMRow
                ' IPD service rows are keyed by AN, which the IPBILL records and Insert use to
                ' find them.
                iServ.ECLAIM_NO = newReg.AN
                iServ.HCODE = newReg.HCODE
                iServ.SERVICETYPE = "0"
                ServiceDT.AddM_SERVICEITEMRow(iServ)

                iServ = ServiceDT.NewM_SERVICEITEMRow
                iServ.ECLAIM_NO = newReg.AN
                iServ.HCODE = newReg.HCODE
                iServ.SERVICETYPE = "1"
                ServiceDT.AddM_SERVICEITEMRow(iServ)

                'New record was imported successfully
                line += 1
            End While

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the service-item rows created by importIpadt. Field 0 is the AN, field 1 is the charge
    ''' code, field 2 is the service type plus one, and field 3 is the amount.
    ''' </summary>
    Public Sub importIPBILL(ByVal data() As String, ByRef line As Integer)
        Try
            While Not data(line).StartsWith("</")
                Dim val() As String = data(line).Split("|")
                ' Field 2 minus one selects the row: 1 finds the type 0 row and 2 finds the type 1
                ' row. Records with no matching row are ignored.
                Dim iServItem As M_SERVICEITEMRow = ServiceDT.FindByECLAIM_NOSERVICETYPE(val(0), CType(val(2), Double) - 1)
                If iServItem Is Nothing Then
                    line += 1
                    Continue While
                End If
                val(3) = val(3).Replace(vbCr, "")

                ' Codes 1 to 9 and A to J map to SEV01 to SEV19, and K sets CHARGE_RULE. For
                ' example, AN1|B|1|250 sets SEV11 of the type 0 row to 250. Unknown codes change
                ' nothing.
                Select Case val(1)
                    Case "1"
                        iServItem.SEV01 = val(3)
                    Case "2"
                        iServItem.SEV02 = val(3)
                    Case "3"
                        iServItem.SEV03 = val(3)
                    Case "4"
                        iServItem.SEV04 = val(3)
                    Case "5"
                        iServItem.SEV05 = val(3)
                    Case "6"
                        iServItem.SEV06 = val(3)
                    Case "7"
                        iServItem.SEV07 = val(3)
                    Case "8"
                        iServItem.SEV08 = val(3)
                    Case "9"
                        iServItem.SEV09 = val(3)
                    Case "A"
                        iServItem.SEV10 = val(3)
                    Case "B"
                        iServItem.SEV11 = val(3)
                    Case "C"
                        iServItem.SEV12 = val(3)
                    Case "D"
                        iServItem.SEV13 = val(3)
                    Case "E"
                        iServItem.SEV14 = val(3)
                    Case "F"
                        iServItem.SEV15 = val(3)
                    Case "G"
                        iServItem.SEV16 = val(3)
                    Case "H"
                        iServItem.SEV17 = val(3)
                    Case "I"
                        iServItem.SEV18 = val(3)
                    Case "J"
                        iServItem.SEV19 = val(3)
                    Case "K"
                        iServItem.CHARGE_RULE = val(3)
                End Select
                line += 1
            End While

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Stages additional-payment items. Kind 2 is an instrument priced through MapInst, and kind J
    ''' is a service-other item priced through FnTableServiceOther; other kinds are ignored. Fields
    ''' 5 to 8 hold unit cost, quantity, pay and copay.
    ''' </summary>
    Public Sub importIPADDPAY(ByVal data() As String, ByRef line As Integer)
        Try

            While Not data(line).StartsWith("</")
                Dim val() As String = data(line).Split("|")

                If val(1) = "2" Then
                    Dim iReg As RegisterData
                    Dim caseReg As RegisterData = Nothing
                    ' Scans all cases, so if several share the AN, the last one in RegList
                    ' supplies the discharge date.
                    For Each iReg In RegList
                        If iReg.AN = val(0) Then
                            caseReg = iReg
                        End If
                    Next
                    If caseReg Is Nothing Then
                        line += 1
                        Continue While
                    End If

                    Dim insdr As DataRow
                    ' The lookup uses the UCS list, as the other items of this file do, and the
                    ' discharge date of this case.
                    insdr = Lc_Business.MapInst(val(2), "UCS", caseReg.DATEDSC)
                    If insdr Is Nothing Then
                        PreValidate(val(0), "IPADDPAY", val(2), "ไม่พบรหัสในฐานข้อมูล ข้อมูลจะไม่ถูกนำเข้า")
                        line += 1
                        Continue While
                    End If

                    Dim iInst As M_INSTRUMENTRow = InstrumentDT.NewM_INSTRUMENTRow
                    iInst.ECLAIM_NO = val(0)
                    iInst.CODE = val(2) & " " & insdr("NAME")
                    iInst.QTY = val(6)
                    iInst.UNIT = insdr("UNIT")
                    iInst.COST = val(5)
                    ' A unit cost that differs from the database is reported, but the item is
                    ' still imported at the database cost.
                    If clsFunction.CastDbl(iInst.COST) <> clsFunction.CastDbl(insdr("COST")) Then

                        PreValidate(iInst.ECLAIM_NO, "IPADDPAY", iInst.CODE, "ราคาไม่ตรงกับฐานข้อมูล ข้อมูลจะถูกนำเข้าโดยปรับราคาให้สัมพันธ์กับฐานข้อมูล")
                        iInst.COST = insdr("COST")
                    End If

                    ' Pay above RATECOST moves into the copay. For example, qty 2 at 100 gives
                    ' 200; pay 250 with copay 0 becomes pay 200 and copay 50.
                    iInst.RATECOST = clsFunction.CastDbl(iInst.QTY) * clsFunction.CastDbl(iInst.COST)
                    iInst.TOTPAY1 = val(7)
                    iInst.TOTCOPAY = val(8).Replace(vbCr, "")
                    If clsFunction.CastDbl(iInst.TOTPAY1) > clsFunction.CastDbl(iInst.RATECOST) Then
                        iInst.TOTCOPAY = clsFunction.CastDbl(iInst.TOTCOPAY) + (clsFunction.CastDbl(iInst.TOTPAY1) - clsFunction.CastDbl(iInst.RATECOST))
                        iInst.TOTPAY1 = iInst.RATECOST
                    End If
                    ' A blank copay field is stored as 0.00.
                    If iInst.TOTCOPAY = String.Empty Then iInst.TOTCOPAY = "0.00"

                    InstrumentDT.AddM_INSTRUMENTRow(iInst)

                ElseIf val(1) = "J" Then
                    ' Unlike the instrument branch, this branch does not check that the AN belongs
                    ' to a staged case.
                    Dim ds As DataSet = Lc_Business.FnTableServiceOther(val(2), "UCS", Nothing)

                    If ds.Tables(0).Rows.Count = 0 Then
                        PreValidate(val(0), "IPADDPAY", val(2), "ไม่พบรหัสในฐานข้อมูล ข้อมูลจะไม่ถูกนำเข้า")
                        line += 1
                        Continue While
                    End If

                    Dim iOth As M_SERVICEOTHERRow = ServOthDT.NewM_SERVICEOTHERRow
                    iOth.ECLAIM_NO = val(0)
                    iOth.CODE = val(2) & " " & ds.Tables(0).Rows(0).Item("NAME")
                    iOth.QTY = val(6)
                    iOth.UNIT = ds.Tables(0).Rows(0).Item("UNIT")
                    iOth.COST = val(5)
                    ' Same rule as instruments: a mismatched cost is reported, then replaced by
                    ' the database cost.
                    If clsFunction.CastDbl(iOth.COST) <> clsFunction.CastDbl(ds.Tables(0).Rows(0).Item("COST")) Then

                        PreValidate(iOth.ECLAIM_NO, "IPADDPAY", iOth.CODE, "ราคาไม่ตรงกับฐานข้อมูล ข้อมูลจะถูกนำเข้าโดยปรับราคาให้สัมพันธ์กับฐานข้อมูล")
                        iOth.COST = ds.Tables(0).Rows(0).Item("COST")
                    End If

                    iOth.RATECOST = clsFunction.CastDbl(iOth.QTY) * clsFunction.CastDbl(iOth.COST)
                    iOth.TOTPAY1 = val(7)
                    iOth.TOTCOPAY = val(8).Replace(vbCr, "")
                    If clsFunction.CastDbl(iOth.TOTPAY1) > clsFunction.CastDbl(iOth.RATECOST) Then
                        iOth.TOTCOPAY = clsFunction.CastDbl(iOth.TOTCOPAY) + (clsFunction.CastDbl(iOth.TOTPAY1) - clsFunction.CastDbl(iOth.RATECOST))
                        iOth.TOTPAY1 = iOth.RATECOST
                    End If

                    If iOth.TOTCOPAY = String.Empty Then iOth.TOTCOPAY = "0.00"

                    ServOthDT.AddM_SERVICEOTHERRow(iOth)

                End If
                line += 1
            End While

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Stages one diagnosis per record: AN, subclass, ICD-10 code and doctor. Codes with no ICD-10
    ''' name are reported and skipped.
    ''' </summary>
    Public Sub importIPDX(ByVal data() As String, ByRef line As Integer)
        Try
            While Not data(line).StartsWith("</")
                Dim val() As String = data(line).Split("|")
                Dim iDiag As M_DIAGNOSISRow = DiagDT.NewM_DIAGNOSISRow
                iDiag.ECLAIM_NO = val(0)
                iDiag._CLASS = "D"
                iDiag.SDX1 = val(2)
                iDiag.SDX1_NAME = Lc_Business.FnNameICD10(val(2), Nothing)
                If iDiag.SDX1_NAME = "" Then
                    PreValidate(val(0), "IPDX", val(2), "ไม่พบรหัสในฐานข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                    line += 1
                    Continue While
                End If
                iDiag.DRDX = val(3).Replace(vbCr, "")
                ' Subclass is kept as given. A record with "1" becomes the principal diagnosis in
                ' Insert.
                iDiag.SUBCLASS = val(1).ToString
                DiagDT.AddM_DIAGNOSISRow(iDiag)
                line += 1
            End While

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Stages one procedure per record: AN, code, doctor and date. All IPD procedures get class P
    ''' and subclass 1.
    ''' </summary>
    Public Sub importIPOP(ByVal data() As String, ByRef line As Integer)
        Try
            While Not data(line).StartsWith("</")
                Dim val() As String = data(line).Split("|")
                Dim iProc As M_PROCEDURESRow = ProcDT.NewM_PROCEDURESRow
                iProc.ECLAIM_NO = val(0)
                iProc._CLASS = "P"
                iProc.SUBCLASS = "1"
                iProc.PROC1 = val(2)
                ' Only the part before the first "+" is looked up; for a value like A+B, A must
                ' have a name, and the full A+B is stored.
                iProc.PROC1_NAMES = Lc_Business.FnNameICDCM(val(2).Split("+")(0), Nothing)
                If iProc.PROC1_NAMES = "" Then
                    PreValidate(val(0), "IPOP", val(2), "ไม่พบรหัสในฐานข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                    line += 1
                    Continue While
                End If
                iProc.DRPROC = val(3)
                iProc.DATEIN = val(4)
                ProcDT.AddM_PROCEDURESRow(iProc)
                line += 1
            End While
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes every staged case. For each one it gathers the child rows by its key, rebuilds the
    ''' pay totals, inserts the register row under a new claim number, inserts each child table, and
    ''' validates the result. Each case has its own Try, so one failure is shown on its row, and the
    ''' loop continues.
    ''' </summary>
    Public Sub Insert()
        Dim reg As RegisterData
        Dim psrv As M_SERVICEITEMRow
        Dim psrv2 As M_SERVICEITEMRow
        Dim pDiag() As M_DIAGNOSISRow
        Dim pProc() As M_PROCEDURESRow
        Dim pOth() As M_SERVICEOTHERRow
        Dim pInst() As M_INSTRUMENTRow
        Dim pPp() As M_PPCOMRow
        Dim pHc() As M_HCRow
        Dim pCa() As M_HC_CABREASTRow
        Dim pOp() As M_HC_OPHEARTRow
        Dim res As Boolean
        Dim j As Integer = 0
        Dim command As Integer = 0
        Dim c1 As Integer = 0
        Dim c2 As Integer = 0
        Dim c3 As Integer = 0
        Try
            lblProcess.Text = "Import Process"
            lblProcess.Visible = True

            pgbRead.Value = 0
            pgbRead.Maximum = RegList.Count
            For Each reg In RegList
                Try
                    reg.ECLAIM_NO = Lc_Business.AutoClaimNo(reg.HCODE, reg.HN, reg.DATEADM, reg.TIMEADM, reg.PERSON_TYPE, reg.PID, "", "")

                    ' reg.AN still holds the staging key at this point, so it must be read before
                    ' it is cleared below.
                    psrv = ServiceDT.FindByECLAIM_NOSERVICETYPE(reg.AN, "0")
                    psrv2 = ServiceDT.FindByECLAIM_NOSERVICETYPE(reg.AN, "1")


                    ' A missing type 1 row is replaced by a detached placeholder with an empty
                    ' ECLAIM_NO. It collects copay sums but is never written.
                    If psrv2 Is Nothing Then ' IPBILL Service Instrument and Service Other, IPADDPAY Service Instrument and Service Other
                        psrv2 = ServiceDT.NewM_SERVICEITEMRow
                        psrv2.ECLAIM_NO = ""
                    End If


                    ' Each child table is filtered by the same key that the parsers used for
                    ' ECLAIM_NO.
                    pDiag = DiagDT.Select("ECLAIM_NO = '" & reg.AN & "'")
                    pProc = ProcDT.Select("ECLAIM_NO = '" & reg.AN & "'")
                    pOth = ServOthDT.Select("ECLAIM_NO = '" & reg.AN & "'")
                    pInst = InstrumentDT.Select("ECLAIM_NO = '" & reg.AN & "'")
                    pPp = ppDT.Select("ECLAIM_NO = '" & reg.AN & "'")
                    pHc = hcDT.Select("ECLAIM_NO = '" & reg.AN & "'")
                    pCa = CabDT.Select("ECLAIM_NO = '" & reg.AN & "'")
                    pOp = OpheartDT.Select("ECLAIM_NO = '" & reg.AN & "'")

                    ' The AN is cleared only after every lookup by it is done.
                    If reg.PERSON_TYPE = "1" Then reg.AN = ""

                    reg.NOTEDATE = Now.ToString("yyyyMMdd")

                    ' SEV02 and SEV19 are rebuilt from the staged items, so any IPBILL values for
                    ' codes 2 and J are replaced. Pay totals go to the type 0 row and copay totals
                    ' go to the type 1 row.
                    psrv.SEV02 = "0.00"
                    psrv.SEV19 = "0.00"

                    psrv2.SEV02 = "0.00"
                    psrv2.SEV19 = "0.00"

                    For i As Integer = 0 To pOth.Length - 1
                        psrv.SEV19 = clsFunction.CastDbl(psrv.SEV19) + clsFunction.CastDbl(pOth(i).TOTPAY1)
                        psrv2.SEV19 = clsFunction.CastDbl(psrv2.SEV19) + clsFunction.CastDbl(pOth(i).TOTCOPAY)
                    Next


                    For i As Integer = 0 To pInst.Length - 1
                        psrv.SEV02 = clsFunction.CastDbl(psrv.SEV02) + clsFunction.CastDbl(pInst(i).TOTPAY1)
                        psrv2.SEV02 = clsFunction.CastDbl(psrv2.SEV02) + clsFunction.CastDbl(pInst(i).TOTCOPAY)
                    Next




                    ' A diagnosis with subclass 1 sets the principal diagnosis; if several do, the
                    ' last one wins.
                    For i As Integer = 0 To pDiag.Length - 1
                        If pDiag(i).SUBCLASS = "1" Then
                            reg.PDX = pDiag(i).SDX1
                            reg.PDX_NAME = pDiag(i).SDX1_NAME
                            reg.PDX_DRDX = pDiag(i).DRDX
                        End If
                    Next


                    sum_serviceitem(psrv)
                    sum_serviceitem(psrv2)


                    ' The claim total is the type 0 service sum plus the home-care and PPCOM sums
                    ' held on the case.
                    reg.SUMS_SERVICEITEM = CDbl(psrv.SUMSALL_1) + clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(reg.SUMS_PPCOM)
                    ' All child inserts below use this new number, not the staging key.
                    reg.ECLAIM_NO = Lc_Business.GetNewClaimNo()
                    res = reg.Insert


                    ' Principal diagnoses are already on the register row and are skipped here.
                    ' SEQ is the position in pDiag plus one, so a skipped principal leaves a gap.
                    For i As Integer = 0 To pDiag.Length - 1
                        If pDiag(i).SUBCLASS = "1" Then
                            Continue For
                        End If
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_DIAGNOSIS(reg.ECLAIM_NO, reg.HCODE, "D", pDiag(i).SUBCLASS, i + 1, pDiag(i).SDX1, pDiag(i).SDX1_NAME, pDiag(i).DRDX, "", "")
                    Next

                    For i As Integer = 0 To pProc.Length - 1
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_PROCEDURES(reg.ECLAIM_NO, reg.HCODE, "P", "1", i + 1, pProc(i).PROC1, pProc(i).PROC1_NAMES, pProc(i).DRPROC, pProc(i).DATEIN, pProc(i).TIMEIN)
                    Next

                    For i As Integer = 0 To pOth.Length - 1
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_Serviceother(reg.ECLAIM_NO, reg.HCODE, pOth(i).CODE, pOth(i).UNIT, pOth(i).QTY, pOth(i).COST, pOth(i).RATECOST, pOth(i).TOTPAY1, pOth(i).TOTCOPAY, "0")
                    Next

                    For i As Integer = 0 To pInst.Length - 1
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_Instrument(reg.ECLAIM_NO, reg.HCODE, pInst(i).CODE, pInst(i).UNIT, pInst(i).QTY, pInst(i).COST, pInst(i).RATECOST, pInst(i).TOTPAY1, pInst(i).TOTCOPAY, "", "")
                    Next

                    For i As Integer = 0 To pHc.Length - 1
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC(reg.ECLAIM_NO, reg.HCODE, pHc(i).HC_ID, pHc(i).UNIT, pHc(i).COST)
                    Next

                    For i As Integer = 0 To pCa.Length - 1
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC_CABREAST(reg.ECLAIM_NO, reg.HCODE, pCa(i).CA_BREAST_NAME, pCa(i).UNIT_CABREAST, pCa(i).RATE_CABREAST, pCa(i).COST, "", "", "", "", "", "", "", "", "C", "", "", "", "")
                    Next

                    For i As Integer = 0 To pOp.Length - 1
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC_OPHEART(reg.ECLAIM_NO, reg.HCODE, pOp(i).OPHEART_NAME, pOp(i).COST)
                    Next

                    For i As Integer = 0 To pPp.Length - 1
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_PPCOM(reg.ECLAIM_NO, reg.HCODE, pPp(i).GR_ITEMNAME, pPp(i).ITEMNAME, pPp(i).UNIT, pPp(i).COST, pPp(i).CHECKSTATUS, Nothing, Nothing)
                    Next

                    ' The type 0 row is written with the case's totals. The type 1 row is written
                    ' only when it came from the staged data, not from the placeholder.
                    res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM(reg.ECLAIM_NO, reg.HCODE, psrv.SERVICETYPE, psrv.SEV01, psrv.SEV02, psrv.SEV03, psrv.SEV04, psrv.SEV05, psrv.SEV06, psrv.SEV07, psrv.SEV08, psrv.SEV09, psrv.SEV10, psrv.SEV11, psrv.SEV12, psrv.SEV13, psrv.SEV14, psrv.SEV15, psrv.SEV16, psrv.SEV17, psrv.SEV18, psrv.SEV19, reg.SUMS_PPCOM, psrv.CHARGE_RF, psrv.CHARGE_OHTER, reg.SUMS_SERVICEITEM, psrv.CHARGE_SELF, psrv.CHARGE_RULE, psrv.SUMSALL_2)
                    If psrv2.ECLAIM_NO.ToString <> String.Empty Then
                        res = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM(reg.ECLAIM_NO, reg.HCODE, psrv2.SERVICETYPE, psrv2.SEV01, psrv2.SEV02, psrv2.SEV03, psrv2.SEV04, psrv2.SEV05, psrv2.SEV06, psrv2.SEV07, psrv2.SEV08, psrv2.SEV09, psrv2.SEV10, psrv2.SEV11, psrv2.SEV12, psrv2.SEV13, psrv2.SEV14, psrv2.SEV15, psrv2.SEV16, psrv2.SEV17, psrv2.SEV18, psrv2.SEV19, psrv2.SEVPPCOM, psrv2.CHARGE_RF, psrv2.CHARGE_OHTER, psrv2.SUMSALL_1, psrv2.CHARGE_SELF, psrv2.CHARGE_RULE, psrv2.SUMSALL_2)
                    End If

                    ' Every case except UUC "2" is read back from the database and run through
                    ' newValidate; the case's status and result list are stored.
                    If reg.UUC <> "2" Then ' in case of UC dont check validateion
                        Dim dt As DataTable = Lc_Business.ExTable("M_REGISTERDATA", reg.ECLAIM_NO).Tables(0)

                        Dim row As DataRow = dt.Rows(0)

                        Dim validateResult() As String = Lc_Business.newValidate(row)

                        If validateResult.Length <> 0 Then
                            reg.STATUS = "2"
                            ' there were error
                            ' set reg status
                            If Not clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(reg.ECLAIM_NO, String.Join(",", validateResult), reg.getEclaimHashCode(Nothing)) Then Throw New Exception()
                            If Not Me.IsDisposed Then
                                ' The outcome is appended to the lsvResult row at the same index,
                                ' which relies on displayData having listed RegList in order.
                                lsvResult.Items(j).SubItems.Add("นำเข้าสำเร็จ แต่ไม่ผ่านการตรวจสอบขั้นต้น" & String.Join(",", validateResult))
                                lsvResult.Items(j).BackColor = Color.LemonChiffon
                                c2 += 1
                            End If
                        Else
                            'no error
                            'set status
                            reg.STATUS = "0"
                            If Not clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(reg.ECLAIM_NO, "", reg.getEclaimHashCode(Nothing)) Then Throw New Exception()
                            If Not Me.IsDisposed Then
                                lsvResult.Items(j).SubItems.Add("นำเข้าสำเร็จ")
                                lsvResult.Items(j).BackColor = Color.LightCyan
                                c1 += 1
                            End If
                        End If
                    Else
                        If Not Me.IsDisposed Then
                            lsvResult.Items(j).SubItems.Add("นำเข้าสำเร็จ")
                            lsvResult.Items(j).BackColor = Color.LightCyan
                            c1 += 1
                        End If
                    End If


                    command += 1
                    ' Stops when the form was closed during DoEvents, so no more cases touch
                    ' disposed controls.
                    If Me.IsDisposed = True Then Exit For


                Catch ex As Exception
                    ' Error rows are shown in a third colour and counted separately from the two
                    ' success kinds.
                    lsvResult.Items(j).SubItems.Add("เกิดข้อผิดพลาด " & ex.Message)
                    lsvResult.Items(j).BackColor = Color.MistyRose
                    c3 += 1
                End Try
                j += 1
                pgbRead.PerformStep()
                Application.DoEvents()
            Next

            lblProcess.Visible = False

            ' The summary counts passed, failed-validation and failed-import cases.
            MessageBox.Show("นำเข้าข้อมูลสำเร็จ " & vbCrLf & _
                       " - ผ่านการตรวจสอบขั้นต้น " & c1 & " record" & vbCrLf & _
                       " - ไม่ผ่านการตรวจสอบขั้นต้น " & c2 & " record" & vbCrLf & _
                       "นำเข้าข้อมูลไม่สำเร็จ " & c3 & " record")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lists one row per staged case in RegList order, headed AN for IPD files and HN for OPD
    ''' files. Insert later appends each outcome to these rows by index.
    ''' </summary>
    Private Sub displayData()
        Try
            Dim dr As RegisterData
            If lv1.SelectedItems.Count > 0 Then
                If IO.Path.GetExtension(sbr1.Text & "\" & lv1.SelectedItems(0).Text).ToLower = ".txt" Then
                    lsvResult.Columns(0).Text = "AN"
                    For Each dr In RegList
                        lsvResult.Items.Add(dr.AN)
                    Next
                ElseIf IO.Path.GetExtension(sbr1.Text & "\" & lv1.SelectedItems(0).Text).ToLower = ".dbf" Then
                    lsvResult.Columns(0).Text = "HN"
                    For Each dr In RegList
                        lsvResult.Items.Add(dr.HN)
                    Next
                End If
            End If

            Application.DoEvents()

        Catch ex As Exception
        End Try
    End Sub


    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds one problem row with four columns: key, section, value and message. A non-empty list
    ''' stops the automatic Insert in btnImport_Click.
    ''' </summary>
    Public Sub PreValidate(ByVal an As String, ByVal table As String, ByVal data As String, ByVal detail As String)
        lsvPrevalidate.Items.Add(New ListViewItem(New String() {an, table, data, detail}))
    End Sub
    ''' <summary>
    ''' Returns to the normal view, with Import shown and the problem list hidden.
    ''' </summary>
    Public Sub SetImportScreen()
        btnContinue.Visible = False
        btnCancel.Visible = False
        lsvPrevalidate.Visible = False
        btnImport.Visible = True
        pnHide.Visible = True
    End Sub
    ''' <summary>
    ''' Shows the problem list with Continue and Cancel, and hides Import until one is chosen.
    ''' </summary>
    Public Sub SetPreValidateFailScreen()
        btnContinue.Visible = True
        btnCancel.Visible = True
        lsvPrevalidate.Visible = True
        btnImport.Visible = False
        pnHide.Visible = False
    End Sub
    ''' <summary>
    ''' Drops the listed cases and returns to the normal view. The next Import rebuilds everything
    ''' through init.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        lsvResult.Items.Clear()
        SetImportScreen()
    End Sub
    ''' <summary>
    ''' Sets SUMSALL_1 to the sum of SEV01 to SEV19 on the given row. Insert calls it after SEV02
    ''' and SEV19 are rebuilt.
    ''' </summary>
    Sub sum_serviceitem(ByVal dr As M_SERVICEITEMRow)


        dr.SUMSALL_1 = clsFunction.CastDbl(dr.SEV01) + _
            clsFunction.CastDbl(dr.SEV02) + _
            clsFunction.CastDbl(dr.SEV03) + _
            clsFunction.CastDbl(dr.SEV04) + _
            clsFunction.CastDbl(dr.SEV05) + _
            clsFunction.CastDbl(dr.SEV06) + _
            clsFunction.CastDbl(dr.SEV07) + _
            clsFunction.CastDbl(dr.SEV08) + _
            clsFunction.CastDbl(dr.SEV09) + _
            clsFunction.CastDbl(dr.SEV10) + _
            clsFunction.CastDbl(dr.SEV11) + _
            clsFunction.CastDbl(dr.SEV12) + _
            clsFunction.CastDbl(dr.SEV13) + _
            clsFunction.CastDbl(dr.SEV14) + _
            clsFunction.CastDbl(dr.SEV15) + _
            clsFunction.CastDbl(dr.SEV16) + _
            clsFunction.CastDbl(dr.SEV17) + _
            clsFunction.CastDbl(dr.SEV18) + _
            clsFunction.CastDbl(dr.SEV19)
    End Sub
    ''' <summary>
    ''' Refills lv1 with the folders, .txt files and .dbf files of the node chosen in the tree, and
    ''' puts the path in sbr1, where btnImport_Click reads it. Each list item keeps its shell item
    ''' in Tag.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As CShItem) Handles ExpTree1.ExpTreeNodeSelected
        Try

            Dim Dirs As New ArrayList()
            Dim Files1 As New ArrayList()
            Dim Files As New ArrayList()
            Me.LastSelectedCSI = CSI

            ' The computer root lists only its folders and drives.
            If CSI.DisplayName.Equals(CShItem.strMyComputer) Then
                Dirs = CSI.GetDirectories(True)
            Else
                Dirs = CSI.GetDirectories(True)
                Try
                    Files1 = CSI.GetFiles("*.txt")
                    Files = CSI.GetFiles("*.dbf")
                Catch ex As Exception
                    ' If filtered listing fails, every file is listed instead.
                    Files1 = CSI.GetFiles()
                End Try
            End If

            'Wait until it is safe to enter...
            Event1.WaitOne()

            'Make an array of size (number of Files1 + number of Dirs).
            Dim SICount As Integer
            SICount = Dirs.Count + Files1.Count + Files.Count

            If SICount > 0 Then
                ' Sort the ArrayLists
                Dirs.Sort()
                Files1.Sort()
                Files.Sort()
                Me.Text = pathName
                sbr1.Text = pathName
                ' The Desktop node has a display name rather than a path, so the real folder path
                ' is substituted.
                If sbr1.Text = "Desktop" Then sbr1.Text = CShItem.DesktopDirectoryPath

                ' Copy the ArrayLists to this Array.
                Dim SIArray(SICount - 1) As Object
                ' Folders come first, then .txt files, then .dbf files, each group sorted
                ' separately.
                Dirs.CopyTo(SIArray)
                Files1.CopyTo(SIArray, Dirs.Count)
                Files.CopyTo(SIArray, Dirs.Count + Files1.Count)

                lv1.BeginUpdate()
                'Clear out the ListView...
                lv1.Items.Clear()
                lv1.Refresh()

                Dim fsi As CShItem
                For Each fsi In SIArray
                    Try
                        ' ... add each subitem, and then the listviewitem
                        Dim li As New ListViewItem(fsi.GetFileName)
                        With li
                            ' Attribute letters S, H, R and A are shown only for plain file-system
                            ' items.
                            If Not fsi.IsDisk And fsi.IsFileSystem And Not fsi.IsLink Then
                                ' add attributes
                                Dim s As New System.Text.StringBuilder
                                Dim attr As System.IO.FileAttributes = GetAttr(fsi.Path)
                                If (attr And System.IO.FileAttributes.System) = System.IO.FileAttributes.System Then s.Append("S")
                                If (attr And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Then s.Append("H")
                                If (attr And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then s.Append("R")
                                If (attr And System.IO.FileAttributes.Archive) = System.IO.FileAttributes.Archive Then s.Append("A")
                                .SubItems.Add(s.ToString)
                            Else
                                .SubItems.Add("")
                            End If
                            ' http://bytes.com/forum/thread83779.html
                            If Not fsi.IsDisk And fsi.IsFileSystem And Not fsi.IsFolder Then
                                ' add size
                                If fsi.Length > 1024 Then
                                    ' Sizes above 1024 bytes are shown in KB; for example, 2048
                                    ' bytes gives 2 KB.
                                    .SubItems.Add(Format(fsi.Length / 1024, "#,### KB"))
                                Else
                                    .SubItems.Add(Format(fsi.Length, "##0 Bytes"))
                                End If
                            Else
                                .SubItems.Add("")
                            End If

                            ' add type
                            .SubItems.Add(fsi.TypeName)

                            ' add modified datetime
                            If fsi.IsDisk Then
                                .SubItems.Add("")
                            Else
                                If fsi.LastWriteTime = testTime Then
                                    ' work-around the problem noted at http://bytes.com/forum/thread83779.html
                                    .SubItems.Add("")
                                Else
                                    .SubItems.Add(fsi.LastWriteTime)
                                End If
                            End If

                            ' store link to actual object
                            .ImageIndex = SystemImageListManager.GetIconIndex(fsi, False, False) 'a must
                            .Tag = fsi
                        End With

                        ' Items that throw while being built are left out of the list.
                        lv1.Items.Add(li)
                    Catch ex As Exception
                        ' eat the exception - item was excluded from populating
                    End Try
                Next

                'We are done with the update...
                lv1.EndUpdate()

            Else
                lv1.Items.Clear()
                ' An empty folder clears the list and marks the status text.
                sbr1.Text = pathName & " Has No Items"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a folder in the tree, or starts the selected file with its associated program.
    ''' </summary>
    Private Sub lv1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick
        Dim userChoosenDocument As CShItem = lv1.SelectedItems(0).Tag
        If userChoosenDocument.IsFolder Then
            ExpTree1.ExpandANode(userChoosenDocument)
        Else
            ' else open the document with its associated program:
            Try
                Process.Start(userChoosenDocument.Path)
            Catch errorAccessingDocument As Exception
                MsgBox(errorAccessingDocument.Message, , "Error in starting application")
            End Try
        End If
    End Sub

End Class
