' Imports claim records from a file chosen in the folder browser and saves them as e-claim
' records. A .dbf file is read row by row through OLE DB into one RegisterData per row, plus child
' rows (diagnoses, procedures, instruments, high-cost items, other services and service charges)
' held in the form-level DataTables. A .csv or .txt file is split into comma-separated lines,
' built up the same way and saved straight away. Child rows are tied to their RegisterData only by
' an ECLAIM_NO equal to its AN, which is the row index for .dbf records and the generated PID for
' text records. Insert walks RegList in order, saves each register and its children under a new
' claim number, validates the saved record and writes the outcome into lsvResult, which
' displayData must first fill with one item per RegList entry.
Imports System.Threading
Imports System.io
Imports System.Security.AccessControl
Imports System.text

Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
''' <summary>
''' Form-level state: the tables and list below are rebuilt by init on every import, filled by the
''' reader methods and read back by Insert.
''' </summary>
Public Class frmImportText
    ''' <summary>
    ''' Holds two rows per record, SERVICETYPE "0" for the charged side and "1" for the no-charge
    ''' side; the typed FindByECLAIM_NOSERVICETYPE lookup means the pair of columns is the table
    ''' key, so a second row with the same key cannot be added.
    ''' </summary>
    Dim ServiceDT As EclaimDS.M_SERVICEITEMDataTable
    Dim InstrumentDT As EclaimDS.M_INSTRUMENTDataTable
    Dim ServOthDT As EclaimDS.M_SERVICEOTHERDataTable
    Dim DiagDT As EclaimDS.M_DIAGNOSISDataTable
    Dim ProcDT As EclaimDS.M_PROCEDURESDataTable
    Dim OpheartDT As EclaimDS.M_HC_OPHEARTDataTable
    Dim CabDT As EclaimDS.M_HC_CABREASTDataTable
    Dim hcDT As EclaimDS.M_HCDataTable
    Dim SpdDT As EclaimDS.M_SPECIALDIAGDataTable
    ''' <summary>
    ''' One RegisterData per accepted record, in reading order; Insert matches each entry to the
    ''' lsvResult item at the same position.
    ''' </summary>
    Dim RegList As List(Of RegisterData)
    ''' <summary>
    ''' Copied from Win_HCODE when the form loads and stamped on every record read from a .dbf file.
    ''' </summary>
    Dim hcode As String
    ''' <summary>
    ''' Title lookup table; its primary key is set on titlecode at load so that ImportOPD can call
    ''' Rows.Find with a title code.
    ''' </summary>
    Dim TitlesDT As DataTable

    ''' <summary>
    ''' Attaches the system image lists to lv1 once for each value of the second flag, so the file
    ''' list can show shell icons.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, True, False)
        Call ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, False, False)
    End Sub

    ''' <summary>
    ''' Attaches the image lists again each time lv1 becomes visible, with the same pair of calls as
    ''' the constructor.
    ''' </summary>
    Private Sub lv1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.VisibleChanged
        If lv1.Visible = True Then
            Call ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, True, False)
            Call ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, False, False)
        End If

    End Sub

    Private Sub frmImportFormatText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Records cannot be stamped without a configured unit code, so the form closes and the
        ' settings dialog opens modally instead.
        If Win_HCODE = "" Then
            MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Close()
            Dim frm As New frmConfigHmain
            frm.ShowDialog()
        Else
            hcode = Win_HCODE
            Me.TitlesDT = Lc_Business.LkTableTITLES().Tables(0)
            ' Rows.Find on the next line of use (in ImportOPD) needs this key; without it Find
            ' throws.
            Me.TitlesDT.PrimaryKey = New DataColumn() {TitlesDT.Columns("titlecode")}
        End If
    End Sub
    ''' <summary>
    ''' Shell item of the folder last selected in ExpTree1, stored by AfterNodeSelect.
    ''' </summary>
    Dim LastSelectedCSI As ExpTreeLib.CShItem
    ''' <summary>
    ''' Shared by every instance of the form and created signaled, so WaitOne in AfterNodeSelect
    ''' returns at once unless the event has been reset.
    ''' </summary>
    Private Shared Event1 As New Threading.ManualResetEvent(True)
    ''' <summary>
    ''' Midnight on 1 January of year 1; an item whose LastWriteTime equals it gets a blank date
    ''' column.
    ''' </summary>
    Private testTime As Date = New Date(1, 1, 1, 0, 0, 0)

    ''' <summary>
    ''' Must run before each import so that rows and registers from an earlier run are not saved a
    ''' second time; it also empties both result lists.
    ''' </summary>
    Private Sub init()
        ServiceDT = New EclaimDS.M_SERVICEITEMDataTable
        InstrumentDT = New EclaimDS.M_INSTRUMENTDataTable
        ServOthDT = New EclaimDS.M_SERVICEOTHERDataTable
        DiagDT = New EclaimDS.M_DIAGNOSISDataTable
        ProcDT = New EclaimDS.M_PROCEDURESDataTable
        OpheartDT = New EclaimDS.M_HC_OPHEARTDataTable
        CabDT = New EclaimDS.M_HC_CABREASTDataTable
        hcDT = New EclaimDS.M_HCDataTable
        SpdDT = New EclaimDS.M_SPECIALDIAGDataTable
        RegList = New List(Of RegisterData)
        lsvPrevalidate.Items.Clear()
        lsvResult.Items.Clear()
    End Sub

    ''' <summary>
    ''' Routes the selected file by its extension: .csv and .txt go to import, which reads and saves
    ''' in one go, while .dbf goes to ImportOPD, which only reads and leaves saving to
    ''' btnContinue_Click. Errors rethrown by the readers end up in the message box here.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            Call init()
            lblProcess.Text = "Pre Import Process"
            lblProcess.Visible = True
            ' init has already cleared the tables and lists by this point, even when nothing is
            ' selected.
            If lv1.SelectedItems.Count = 0 Then
                MessageBox.Show("กรุณาเลือกไฟล์ที่ต้องการ ")
                Return
            End If
            ' The full path is sbr1.Text, a backslash and the selected name; the extension is
            ' lower-cased, so ".DBF" or ".Csv" match as well.
            If Path.GetExtension(sbr1.Text + "\" + lv1.SelectedItems(0).Text).ToLower = ".csv" Then
                import(sbr1.Text + "\" + lv1.SelectedItems(0).Text)
            ElseIf Path.GetExtension(sbr1.Text + "\" + lv1.SelectedItems(0).Text).ToLower = ".txt" Then
                import(sbr1.Text + "\" + lv1.SelectedItems(0).Text)
            ElseIf Path.GetExtension(sbr1.Text + "\" + lv1.SelectedItems(0).Text).ToLower = ".dbf" Then
                ImportOPD(sbr1.Text + "\" + lv1.SelectedItems(0).Text)
            Else
                MessageBox.Show("ไฟล์ไม่ถูกต้อง " & vbNewLine & "- เลือก .txt ไฟล์สำหรับ IPD Formatted Text" & vbNewLine & "- เลือก .dbf ไฟล์สำหรับ OPD Formatted Text")
                Return
            End If
        Catch ex As Exception
            MessageBox.Show(clsFunction.ExceptionHelper(ex), "Exception")
        End Try
    End Sub

    ''' <summary>
    ''' Second step of the .dbf path: hides the pre-validation screen, lists RegList in lsvResult,
    ''' then saves. displayData must come before Insert, because Insert writes results into
    ''' lsvResult items by position.
    ''' </summary>
    Private Sub btnContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Try
            SetImportScreen()
            displayData()
            Insert()
        Catch ex As Exception
            MessageBox.Show(clsFunction.ExceptionHelper(ex))
        End Try
    End Sub

    ''' <summary>
    ''' Returns a connection for a .dbf file, tried first with the VFPOLEDB provider.
    ''' </summary>
    Public Function newDBFConnection(ByVal file As String) As System.Data.OleDb.OleDbConnection
        Try
            ' The open-and-close only checks that the provider accepts the file; the connection is
            ' returned closed, and a data adapter's Fill opens and closes a closed connection by
            ' itself.
            Dim con As New System.Data.OleDb.OleDbConnection("Provider=VFPOLEDB;Data Source=" & file & ";Mode=Share Deny None;Extended Properties="""";User ID="""";Mask Password=False;Cache Authentication=False;EncryptPassword=False;Collating Sequence=MACHINE;Exclusive=NO;DSN=""""")
            con.Open()
            con.Close()
            Return con
        Catch ex As Exception
            ' Any failure of the first attempt, including a provider that is not installed, falls
            ' back to a Jet dBASE IV connection, which is returned without being tested.
            Return New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file & ";Extended Properties=DBASE IV;")
        End Try
    End Function

    ''' <summary>
    ''' Reads every row of a .dbf file into a RegisterData and its child rows. Each row is keyed by
    ''' its loop index i: Reg.AN becomes CStr(i) and every child row gets ECLAIM_NO = i, which is
    ''' how Insert later finds them. A rejected row is logged through PreValidate and skipped. An
    ''' exception inside one row is logged and the loop moves on to the next row.
    ''' </summary>
    Sub ImportOPD(ByVal file As String)
        Dim ConnectionStr As String
        Dim dtFile As DataTable
        Dim dar As System.Data.OleDb.OleDbDataAdapter
        Dim dbdata As OPDFormattedTextDataSet.OPDFormattedTextDataTable
        Dim row As OPDFormattedTextDataSet.OPDFormattedTextRow = Nothing
        Dim dtFilePropeties As DataTable
        Dim FileName As String
        Dim readmode As Integer = 3
        Dim diag As EclaimDS.M_DIAGNOSISRow
        Dim proc As EclaimDS.M_PROCEDURESRow
        Dim service As EclaimDS.M_SERVICEITEMRow
        Dim instrument As EclaimDS.M_INSTRUMENTRow
        Dim OpHeadt As EclaimDS.M_HC_OPHEARTRow
        Dim CabRest As EclaimDS.M_HC_CABREASTRow
        Dim Reg As RegisterData
        Dim hcrow As EclaimDS.M_HCRow
        Dim rowAfter As DataRow
        Dim ColumnName As String
        Dim ColumnRefer As String
        Dim ColumnRes As String
        Dim ColumnDoc As String
        ' Per-row totals of CAB and OI instrument costs, handed to importHC as the HC03 and HC06
        ' amounts.
        Dim sum_cab As Double = 0
        Dim sum_oph As Double = 0

        Try
            Dim conn As Data.OleDb.OleDbConnection = newDBFConnection(file)
            If conn Is Nothing Then
                Throw New Exception("ไม่สามารถสร้างการเชื่อมต่อ dbf ได้")
            End If
            ' The table name is the file name without its extension, e.g. "opd.dbf" is read with
            ' "Select * from opd".
            Dim adp As New System.Data.OleDb.OleDbDataAdapter("Select * from " & Path.GetFileNameWithoutExtension(file), conn)
            dbdata = New OPDFormattedTextDataSet.OPDFormattedTextDataTable
            adp.Fill(dbdata)
            ' PerformStep runs only for rows that reach the end of the loop body, so skipped rows
            ' leave the bar short of its maximum.
            pgbRead.Maximum = dbdata.Rows.Count

            '_______________________________ GetDBF

            For i As Integer = 0 To dbdata.Rows.Count - 1
                Try
                    ' Reset for each row so that one record's instrument totals do not carry into
                    ' the next.
                    sum_cab = 0
                    sum_oph = 0
                    row = DirectCast(dbdata.Rows(i), OPDFormattedTextDataSet.OPDFormattedTextRow)
                    Reg = New RegisterData
                    ' ECLAIM_NO holds the index only until AutoClaimNo replaces it below; AN keeps
                    ' the index as the key that links the child rows.
                    Reg.ECLAIM_NO = i
                    Reg.HCODE = hcode
                    Reg.AN = CStr(i)
                    Reg.HN = row.hn.Trim
                    Reg.PID = row.person_id.Trim

                    ' Every .dbf record gets IDTYPE and PERSON_TYPE "1"; PERSON_TYPE "1" also
                    ' makes Insert clear AN just before saving.
                    Reg.IDTYPE = "1"
                    Reg.PERSON_TYPE = "1"


                    ' Dates become eight-digit year-month-day strings, and a time such as "08:30"
                    ' becomes "0830".
                    Reg.DATEADM = row.dateadm.ToString("yyyyMMdd")
                    Reg.TIMEADM = row.timeadm.Trim.Replace(":", "")
                    Reg.HMAIN = row.hospmain.Trim
                    Reg.HMAIN_REFER_IN = row.refer_in.Trim
                    ' Commas in the refer causes are turned into "|", e.g. "1,3" becomes "1|3".
                    Reg.REFER_IN_CAUSE = row.referincau.Trim.Replace(",", "|")
                    Reg.HMAIN_REFER_OUT = row.refer_out.Trim
                    Reg.REFER_OUT_CAUSE = row.referoutca.Trim.Replace(",", "|")
                    Reg.SEX = row.sex.Trim

                    ' IsImportable runs on the fields set so far, before the title, names,
                    ' diagnoses and costs are filled in.
                    If Not Reg.IsImportable Then
                        PreValidate(Reg.HN, "", "", "ข้อมูลไม่สมบูรณ์")
                        Continue For
                    End If
                    ' A claim number starting with "edit" is taken to mean the record already
                    ' exists, so the row is logged and skipped without any child rows being added.
                    Reg.ECLAIM_NO = Lc_Business.AutoClaimNo(Reg.HCODE, Reg.HN, Reg.DATEADM, Reg.TIMEADM, Reg.PERSON_TYPE, Reg.PID, "", "")
                    If Reg.ECLAIM_NO.StartsWith("edit") Then
                        PreValidate(Reg.HN, "", "", "ข้อมูลซ้ำ")
                        Continue For
                    End If
                    ' A title code found in TitlesDT is replaced by its name1 value with every "0"
                    ' character removed; an unknown code is kept as it is.
                    Dim PrefixRow = Me.TitlesDT.Rows.Find(row.titles.Trim)
                    If PrefixRow IsNot Nothing Then
                        Reg.TITLES = PrefixRow("name1").ToString.Replace("0", "")
                    Else
                        Reg.TITLES = row.titles.Trim
                    End If
                    Reg.FNAME = row.name.Trim
                    Reg.LNAME = row.surename.Trim

                    ' DOB is set only when present, but AGE is always computed, from whatever DOB
                    ' holds at that point and DATEADM.
                    If Not row.IsdobNull Then Reg.DOB = row.dob.ToString("yyyyMMdd")
                    Reg.AGE = clsFunction.CalculateAge(Reg.DOB, Reg.DATEADM)

                    If Not row.IsweightNull Then
                        Reg.WEIGHT = row.weight
                    End If

                    Reg.OCCUPA = row.occupa.Trim

                    Reg.PDX = row.pdx.Trim
                    Reg.PDX_NAME = LC_Business.FnNameICD10(row.pdx.Trim, Nothing)

                    Reg.PDX_DRDX = row.drdx.Trim

                    Reg.PROJCODE = row.projcode.Trim
                    Reg.CLAIMCODE = row.claimcode.Trim
                    Reg.UUC = "1"
                    ' emertype "0" maps to "A", "1" to "E", and anything else, including blank, to
                    ' "N".
                    Select Case row.emertype.Trim
                        Case "0"
                            Reg.DEMAND_CLAIM_OPD = "A"
                        Case "1"
                            Reg.DEMAND_CLAIM_OPD = "E"
                        Case Else
                            Reg.DEMAND_CLAIM_OPD = "N"
                    End Select

                    '***************************************************************************************************
                    'for draw
                    Select Case row("INSCL").ToString
                        ' A2 to A6 map to OFC, A7 to SSS, and blank, UC and AA to AK to UCS; any
                        ' other code leaves MAININSCL empty.
                        Case "A2", "A3", "A4", "A5", "A6"
                            Reg.MAININSCL = "OFC"
                        Case "A7"
                            Reg.MAININSCL = "SSS"
                        Case "", "UC", "AA", "AB", "AC", "AD", "AE", "AF", "AG", "AH", "AI", "AJ", "AK"
                            Reg.MAININSCL = "UCS"

                        Case Else
                            Reg.MAININSCL = ""
                    End Select


                    ' Reads sdx1 to sdx12 and stops at the first empty slot, so with sdx1 and sdx2
                    ' set, sdx3 empty and sdx4 set, sdx4 is never read. A code with no ICD-10 name
                    ' is logged and left out, but the loop goes on.
                    For j As Integer = 1 To 12
                        Dim t_diag = row("sdx" & j).ToString.Trim
                        If Not t_diag = String.Empty Then
                            diag = DiagDT.NewM_DIAGNOSISRow
                            diag.SDX1_NAME = LC_Business.FnNameICD10(t_diag, Nothing)
                            If diag.SDX1_NAME = String.Empty Then
                                PreValidate(row.hn, "SDX", t_diag, "ไม่พบรหัสในฐานข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                            Else
                                diag.ECLAIM_NO = i
                                diag.SDX1 = t_diag
                                ' Source types are shifted up by one: "1" becomes "2", "2" becomes
                                ' "3", and every other value becomes "4".
                                diag.SUBCLASS = row("sdxtype" & j).ToString.Trim
                                If diag.SUBCLASS = "1" Then
                                    diag.SUBCLASS = "2"
                                ElseIf diag.SUBCLASS = "2" Then
                                    diag.SUBCLASS = "3"
                                Else
                                    diag.SUBCLASS = "4"
                                End If
                                ' SEQ keeps the slot number here, but Insert numbers diagnoses
                                ' again by their position when saving.
                                diag.SEQ = j
                                diag.DRDX = row.drdx.Trim
                                DiagDT.AddM_DIAGNOSISRow(diag)
                            End If
                        Else
                            Exit For
                        End If
                    Next
                    '***************************************************************************************************

                    For j As Integer = 1 To 12
                        ' Same pattern for proc1 to proc12: stop at the first empty slot, and log
                        ' and drop a code that has no ICD-9-CM name.
                        Dim t_proc = row("proc" & j).ToString.Trim
                        If Not t_proc = String.Empty Then
                            proc = ProcDT.NewM_PROCEDURESRow
                            proc.PROC1_NAMES = LC_Business.FnNameICDCM(t_proc, Nothing)
                            If proc.PROC1_NAMES = String.Empty Then
                                PreValidate(row.hn, "Proc", t_proc, "ไม่พบรหัสในฐานข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                            Else
                                proc.ECLAIM_NO = i
                                proc.PROC1 = t_proc
                                proc.SEQ = j
                                ' Every procedure of the row takes the same doctor value from
                                ' drop_p.
                                proc.DRPROC = row.drop_p.Trim
                                ProcDT.AddM_PROCEDURESRow(proc)
                            End If
                        Else
                            Exit For
                        End If
                    Next

                    ' Ten instrument slots, choice1 to choice10, each with a count in ninstru and
                    ' a price in instruco; the first empty slot ends the loop.
                    For j As Integer = 1 To 10
                        Dim t_Instrumant = row("choice" & j).ToString.Trim
                        If Not t_Instrumant = String.Empty Then
                            ' Codes starting with "OI" become OPHEART rows; their cost is summed
                            ' into sum_oph, which later becomes the HC06 row.
                            If row("choice" & j).ToString.StartsWith("OI") Then 'IS OPHerat
                                OpHeadt = OpheartDT.NewM_HC_OPHEARTRow
                                OpHeadt.ECLAIM_NO = i
                                OpHeadt.OPHEART_NAME = t_Instrumant
                                OpHeadt.COST = CStr(row("instruco" & j))
                                sum_oph += clsFunction.CastDbl(OpHeadt.COST)
                                OpheartDT.AddM_HC_OPHEARTRow(OpHeadt)
                            ElseIf t_Instrumant.StartsWith("CAB") Then 'IS Cabreast

                                ' Codes starting with "CAB" are priced as rate times units, e.g.
                                ' rate 1000 and 3 units give 3000, which is added to sum_cab for
                                ' the HC03 row.
                                CabRest = CabDT.NewM_HC_CABREASTRow
                                CabRest.ECLAIM_NO = i
                                CabRest.CA_BREAST_NAME = t_Instrumant
                                CabRest.UNIT_CABREAST = CStr(row("ninstru" & j))
                                CabRest.RATE_CABREAST = CStr(row("instruco" & j))
                                CabRest.COST = clsFunction.CastDbl(CabRest.RATE_CABREAST) * clsFunction.CastDbl(CabRest.UNIT_CABREAST)
                                sum_cab += clsFunction.CastDbl(CabRest.COST)
                                CabDT.AddM_HC_CABREASTRow(CabRest)

                            Else
                                instrument = InstrumentDT.NewM_INSTRUMENTRow
                                instrument.ECLAIM_NO = i
                                instrument.CODE = t_Instrumant
                                ' Other codes are looked up in the instrument catalogue under
                                ' "UCS" for the year of admission; if nothing is found, only this
                                ' item is logged and dropped.
                                rowAfter = LC_Business.MapInst(instrument.CODE, "UCS", clsFunction.GetGYear(row.dateadm))
                                If rowAfter Is Nothing Then
                                    PreValidate(row.hn, "Instrument", instrument.CODE, "ไม่พบรหัสในฐานข้อมูล ข้อมูลจะไม่ถูกนำเข้า")

                                Else
                                    ' The catalogue name is appended to the code after a space.
                                    instrument.CODE &= " " & rowAfter("NAME")
                                    instrument.UNIT = CStr(rowAfter("UNIT"))
                                    instrument.QTY = row("ninstru" & j).ToString
                                    instrument.COST = CStr(rowAfter("COST"))
                                    ' Example: QTY 2 and catalogue COST 100 give RATECOST 200; a
                                    ' billed price of 150 gives TOTPAY1 300, which is above 200,
                                    ' so TOTCOPAY becomes 100 and TOTPAY1 is cut back to 200.
                                    instrument.RATECOST = clsFunction.CastDbl(instrument.COST) * clsFunction.CastDbl(instrument.QTY)
                                    instrument.TOTPAY1 = clsFunction.CastDbl(instrument.QTY) * clsFunction.CastDbl(row("instruco" & j).ToString)
                                    If instrument.TOTPAY1 > clsFunction.CastDbl(instrument.RATECOST) Then
                                        instrument.TOTCOPAY = clsFunction.CastDbl(instrument.TOTPAY1) - clsFunction.CastDbl(instrument.RATECOST)
                                        instrument.TOTPAY1 = instrument.RATECOST
                                    End If
                                    InstrumentDT.AddM_INSTRUMENTRow(instrument)
                                End If
                            End If

                        Else
                            Exit For
                        End If
                    Next
                    ' Must run after the instrument loop, because the CAB and OI totals it
                    ' receives are only complete once that loop ends.
                    importHC(Reg, row, i, sum_cab, sum_oph)
                    importServiceOther(row, i)
                    ' Charged service row: each SEV field is filled only from a non-null charge
                    ' column, and SEV11 receives the operation and anaesthesia charges added
                    ' together.
                    service = ServiceDT.NewM_SERVICEITEMRow
                    service.ECLAIM_NO = i
                    service.SERVICETYPE = "0"
                    If Not row.IsdrugchrgNull Then service.SEV04 = CStr(row.drugchrg)
                    If Not row.IslabchrgNull Then service.SEV07 = CStr(row.labchrg)
                    If Not row.IsxraychrgNull Then service.SEV08 = CStr(row.xraychrg)
                    If Not row.IsdiagchrgNull Then service.SEV09 = CStr(row.diagchrg)
                    If Not row.IsoperchrgNull Then service.SEV11 += Convert.ToDouble(row.operchrg)
                    If Not row.IsanaesthchrNull Then service.SEV11 += Convert.ToDouble(row.anaesthchr)
                    If Not row.IstherapychrNull Then service.SEV12 = CStr(row.therapychr)
                    If Not row.IsrehabchrgNull Then service.SEV14 = CStr(row.rehabchrg)

                    ServiceDT.AddM_SERVICEITEMRow(service)
                    ' The no-charge row is added empty; Insert later fills its SEV02 and SEV19
                    ' from co-payments.
                    service = ServiceDT.NewM_SERVICEITEMRow
                    service.ECLAIM_NO = i
                    service.SERVICETYPE = "1"
                    ServiceDT.AddM_SERVICEITEMRow(service)

                    ' The register is added only after all its child rows. An exception earlier in
                    ' the row leaves any child rows already added for index i in the tables, but
                    ' with no register that Insert would pick them up for.
                    RegList.Add(Reg)
                    pgbRead.PerformStep()
                    ' DoEvents lets the progress bar repaint and keeps the form responsive during
                    ' a long read.
                    Application.DoEvents()
                Catch ex As Exception
                    ' Uses row.hn untrimmed as the key in the pre-validation list.
                    PreValidate(row.hn, "Exception", ex.Message, "เกิดข้อผิดพลาดในการอ่านข้อมูล  ข้อมูลจะไม่ถูกนำเข้า")
                End Try
            Next


        Catch ex As Exception
            ' Passes the error up to btnImport_Click, which shows it.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Adds one M_HC row under key j for each high-cost category that has a positive amount, and
    ''' adds each row's COST to reg.SUMS_HC as a running total kept in text form. HC03 and HC06 come
    ''' from the instrument sums passed in; the other categories come from columns of the source
    ''' row.
    ''' </summary>
    Public Sub importHC(ByRef reg As RegisterData, ByRef dr As OPDFormattedTextDataSet.OPDFormattedTextRow, ByVal j As Integer _
                            , ByVal sumhc03 As Double, ByVal sumhc06 As Double)
        Dim hcrow As EclaimDS.M_HCRow

        ' HC01 is written when hemovisit or peritovisi is positive. UNIT packs both pairs as
        ' "visits#cost|visits#cost": for example, 3 visits at 1500 and 0 at 0 give UNIT
        ' "3#1500|0#0" and COST 4500.
        If (Not dr.IshemovisitNull AndAlso dr.hemovisit > 0) Or (Not dr.IsperitovisiNull AndAlso dr.peritovisi > 0) Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC01"
            hcrow.UNIT = CStr(dr.hemovisit) & "#" & CStr(dr.hemocost) & "|" & CStr(dr.peritovisi) & "#" & CStr(dr.peritocost)
            hcrow.COST = CStr(clsFunction.CastDbl(dr.hemovisit) * clsFunction.CastDbl(dr.hemocost) + clsFunction.CastDbl(dr.peritovisi) * clsFunction.CastDbl(dr.peritocost))
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If
        ' HC02 takes chemo_chrg as it is, with "-" as the unit.
        If Not dr.Ischemo_chrgNull AndAlso dr.chemo_chrg > 0 Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC02"
            hcrow.UNIT = "-"
            hcrow.COST = CStr(dr.chemo_chrg)
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If
        ' HC03 is the CAB instrument total gathered by ImportOPD.
        If sumhc03 > 0 Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC03"
            hcrow.UNIT = "-"
            hcrow.COST = sumhc03
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If
        ' HC04 takes cryptochrg as it is.
        If Not dr.IscryptochrgNull AndAlso dr.cryptochrg > 0 Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC04"
            hcrow.UNIT = "-"
            hcrow.COST = CStr(dr.cryptochrg)
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If
        ' HC05 takes special2 as the cost and cmvtype as the unit.
        If Not dr.Isspecial2Null AndAlso dr.special2 > 0 Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC05"
            hcrow.UNIT = dr.cmvtype
            hcrow.COST = CStr(dr.special2)
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If
        ' HC06 is the OI instrument total gathered by ImportOPD.
        If sumhc06 > 0 Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC06"
            hcrow.UNIT = "-"
            hcrow.COST = sumhc06
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If
        ' HC07 is visits times cost, e.g. 10 mmtd visits at 200 give UNIT "10#200" and COST 2000.
        If Not dr.IsmmtdvisitNull AndAlso dr.mmtdvisit > 0 Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC07"
            hcrow.UNIT = CStr(dr.mmtdvisit) & "#" & CStr(dr.mmtdcost)
            hcrow.COST = CStr(clsFunction.CastDbl(dr.mmtdvisit) * clsFunction.CastDbl(dr.mmtdcost))
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If
        ' HC08 is visits times cost in the same way, from hbotvisit and hbotcost.
        If Not dr.IshbotvisitNull AndAlso dr.hbotvisit > 0 Then
            hcrow = hcDT.NewM_HCRow
            hcrow.ECLAIM_NO = j
            hcrow.HC_ID = "HC08"
            hcrow.UNIT = CStr(dr.hbotvisit) & "#" & CStr(dr.hbotcost)
            hcrow.COST = CStr(clsFunction.CastDbl(dr.hbotvisit) * clsFunction.CastDbl(dr.hbotcost))
            hcDT.AddM_HCRow(hcrow)
            reg.SUMS_HC = CStr(clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(hcrow.COST))
        End If

    End Sub
    ''' <summary>
    ''' Turns the three transport charge columns into M_SERVICEOTHER rows under key j. Each row has
    ''' a fixed rate, the amount up to that rate goes to TOTPAY1, and part of the excess goes to
    ''' TOTCOPAY.
    ''' </summary>
    Public Sub importServiceOther(ByRef dr As OPDFormattedTextDataSet.OPDFormattedTextRow, ByVal j As Integer)

        Dim ServOth As EclaimDS.M_SERVICEOTHERRow
        ' S1801 pays at most 500 per trip, so TOTPAY1 is the smaller of transchrg and 500.
        If Not dr.IstranschrgNull AndAlso dr.transchrg > 0 Then
            ServOth = ServOthDT.NewM_SERVICEOTHERRow
            ServOth.ECLAIM_NO = j
            ServOth.CODE = "S1801 ค่าพาหนะในการส่งต่อ อัตราไม่เกิน 500 บาทต่อครั้ง"
            ServOth.UNIT = "ครั้งละ"
            ServOth.COST = "500"
            ServOth.QTY = "1"
            ServOth.RATECOST = "500"
            If Convert.ToDouble(dr.transchrg) > clsFunction.CastDbl(ServOth.RATECOST) Then
                ServOth.TOTPAY1 = ServOth.RATECOST
            Else
                ServOth.TOTPAY1 = CStr(dr.transchrg)
            End If
            ServOthDT.AddM_SERVICEOTHERRow(ServOth)
            ' The part above 500 becomes an S1802 row priced at 4 per unit of distant. Example:
            ' transchrg 800 and distant 50 give RATECOST 200; the excess of 300 is more than 200,
            ' so TOTPAY1 is 200 and TOTCOPAY is 100.
            If dr.transchrg > 500 Then
                ServOth = ServOthDT.NewM_SERVICEOTHERRow
                ServOth.ECLAIM_NO = j
                ServOth.CODE = "S1802 ค่าพาหนะในการส่งต่อ ส่วนที่เกิน 500 บาท"
                ServOth.UNIT = "กม.ละ"
                ServOth.COST = "4"
                ServOth.QTY = dr.distant
                ServOth.RATECOST = CStr(clsFunction.CastDbl(ServOth.QTY) * 4)
                If clsFunction.CastDbl(dr.transchrg) - 500 > clsFunction.CastDbl(ServOth.RATECOST) Then
                    ServOth.TOTPAY1 = ServOth.RATECOST
                    ServOth.TOTCOPAY = CStr(clsFunction.CastDbl(dr.transchrg) - 500 - clsFunction.CastDbl(ServOth.RATECOST))
                Else
                    ServOth.TOTPAY1 = CStr(clsFunction.CastDbl(dr.transchrg) - 500)
                End If
                ServOthDT.AddM_SERVICEOTHERRow(ServOth)
            End If

        End If
        ' S1803 caps transchrg2 at its fixed RATECOST and moves anything above it to TOTCOPAY.
        If Not dr.Istranschrg2Null AndAlso dr.transchrg2 > 0 Then
            ServOth = ServOthDT.NewM_SERVICEOTHERRow
            ServOth.ECLAIM_NO = j
            ServOth.CODE = "S1803 ค่าเรือ/ค่าแพขนานยนต์ในการส่งต่อ"
            ServOth.UNIT = "ครั้งละ"
            ServOth.COST = "5,000.00"
            ServOth.QTY = "1"
            ServOth.RATECOST = "5,000.00"
            If Convert.ToDouble(dr.transchrg2) > clsFunction.CastDbl(ServOth.RATECOST) Then
                ServOth.TOTCOPAY = clsFunction.CastDbl(dr.transchrg2) - clsFunction.CastDbl(ServOth.RATECOST)
                ServOth.TOTPAY1 = ServOth.RATECOST
            Else
                ServOth.TOTPAY1 = CStr(dr.transchrg2)
            End If
            ServOthDT.AddM_SERVICEOTHERRow(ServOth)
        End If
        ' S1804 treats transchrg3 the same way against its own fixed RATECOST.
        If Not dr.Istranschrg3Null AndAlso dr.transchrg3 > 0 Then
            ServOth = ServOthDT.NewM_SERVICEOTHERRow
            ServOth.ECLAIM_NO = j
            ServOth.CODE = "S1804 ค่าเฮลิคอปเตอร์ในการส่งต่อ"
            ServOth.UNIT = "ครั้งละ"
            ServOth.COST = "40,000.00"
            ServOth.QTY = "1"
            ServOth.RATECOST = "40,000.00"
            If Convert.ToDouble(dr.transchrg3) > clsFunction.CastDbl(ServOth.RATECOST) Then
                ServOth.TOTCOPAY = clsFunction.CastDbl(dr.transchrg3) - clsFunction.CastDbl(ServOth.RATECOST)
                ServOth.TOTPAY1 = ServOth.RATECOST
            Else
                ServOth.TOTPAY1 = CStr(dr.transchrg3)
            End If
            ServOthDT.AddM_SERVICEOTHERRow(ServOth)
        End If
    End Sub

    ''' <summary>
    ''' Reads register lines from index line up to the first line that starts with "&lt;/". Each
    ''' line is split on "|" and parsed by ReadFormattedText. Because line is ByRef, the caller
    ''' continues from the closing line, which this method does not consume. Without a closing line
    ''' the index runs past the array and the error is rethrown.
    ''' </summary>
    Public Sub importIpadt(ByVal data() As String, ByRef line As Integer)
        Try
            Dim ipadt As RegisterData
            Dim ipadtStr() As String
            Dim Service As EclaimDS.M_SERVICEITEMRow
            While Not data(line).StartsWith("</")
                ipadtStr = data(line).Split("|")
                ipadt = New RegisterData
                ipadt.ReadFormattedText(ipadtStr)

                If Not ipadt.IsImportable Then
                    PreValidate(ipadt.AN, "IPADT", "", "ข้อมูลไม่สมบูรณ์")
                    line += 1
                    Continue While
                End If

                ' A claim number starting with "edit" marks the record as a duplicate; like an
                ' incomplete one, it is logged under its AN and skipped.
                ipadt.ECLAIM_NO = Lc_Business.AutoClaimNo(ipadt.HCODE, ipadt.HN, ipadt.DATEADM, ipadt.TIMEADM, ipadt.PERSON_TYPE, ipadt.PID, "", "")
                If ipadt.ECLAIM_NO.StartsWith("edit") Then
                    PreValidate(ipadt.AN, "IPADT", "", "ข้อมูลซ้ำ")
                    line += 1
                    Continue While
                End If
                ' Accepted registers get their pair of service rows keyed by AN, which is the key
                ' that importIPBILL lines use to find them.
                RegList.Add(ipadt)
                Service = ServiceDT.NewM_SERVICEITEMRow
                Service.ECLAIM_NO = ipadt.AN
                Service.HCODE = ipadt.HCODE
                Service.SERVICETYPE = "0"
                ServiceDT.AddM_SERVICEITEMRow(Service)
                Service = ServiceDT.NewM_SERVICEITEMRow
                Service.ECLAIM_NO = ipadt.AN
                Service.HCODE = ipadt.HCODE
                Service.SERVICETYPE = "1"
                ServiceDT.AddM_SERVICEITEMRow(Service)
                line += 1
            End While
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Reads bill lines of the form key|code|type|amount up to a line starting with "&lt;/", and
    ''' writes each amount into the service row of that record and type. line is ByRef, as in
    ''' importIpadt.
    ''' </summary>
    Public Sub importIPBILL(ByVal data() As String, ByRef line As Integer)
        Try
            Dim IPBILLStr() As String
            Dim Service As EclaimDS.M_SERVICEITEMRow
            While Not data(line).StartsWith("</")
                IPBILLStr = data(line).Split("|")
                ' The 1-based type field becomes the 0 or 1 SERVICETYPE, e.g. "123|4|1|250.00"
                ' puts "250.00" into SEV04 of the row keyed ("123", 0). If no such pair exists,
                ' Find returns Nothing and the assignment below throws.
                Service = ServiceDT.FindByECLAIM_NOSERVICETYPE(IPBILLStr(0), IPBILLStr(2) - 1)
                ' Removes a carriage return left at the end of the amount when text is split on
                ' line feeds only.
                IPBILLStr(3) = IPBILLStr(3).Replace(vbCr, "")
                ' Codes "1" to "9" fill SEV01 to SEV09, "A" to "J" fill SEV10 to SEV19, and "K"
                ' fills CHARGE_RULE; any other code is ignored.
                Select Case IPBILLStr(1)
                    Case "1"
                        Service.SEV01 = IPBILLStr(3)
                    Case "2"
                        Service.SEV02 = IPBILLStr(3)
                    Case "3"
                        Service.SEV03 = IPBILLStr(3)
                    Case "4"
                        Service.SEV04 = IPBILLStr(3)
                    Case "5"
                        Service.SEV05 = IPBILLStr(3)
                    Case "6"
                        Service.SEV06 = IPBILLStr(3)
                    Case "7"
                        Service.SEV07 = IPBILLStr(3)
                    Case "8"
                        Service.SEV08 = IPBILLStr(3)
                    Case "9"
                        Service.SEV09 = IPBILLStr(3)
                    Case "A"
                        Service.SEV10 = IPBILLStr(3)
                    Case "B"
                        Service.SEV11 = IPBILLStr(3)
                    Case "C"
                        Service.SEV12 = IPBILLStr(3)
                    Case "D"
                        Service.SEV13 = IPBILLStr(3)
                    Case "E"
                        Service.SEV14 = IPBILLStr(3)
                    Case "F"
                        Service.SEV15 = IPBILLStr(3)
                    Case "G"
                        Service.SEV16 = IPBILLStr(3)
                    Case "H"
                        Service.SEV17 = IPBILLStr(3)
                    Case "I"
                        Service.SEV18 = IPBILLStr(3)
                    Case "J"
                        Service.SEV19 = IPBILLStr(3)
                    Case "K"
                        Service.CHARGE_RULE = IPBILLStr(3)
                End Select
                line += 1
            End While
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads a comma-separated text file with one record per line, builds its register and child
    ''' rows, and then lists and saves everything at once through displayData and Insert, with no
    ''' pre-validation pause.
    ''' </summary>
    Public Sub import(ByVal file As String)
        Try
            ' Reads the whole file with the system's default code page and splits it on line feeds
            ' only, so a carriage return can stay at the end of a line's last field.
            Dim data As String = My.Computer.FileSystem.ReadAllText(file, System.Text.Encoding.Default)
            Dim line() As String = data.Split(vbLf)
            Dim j As Integer
            Dim strFile() As String
            Dim strTemp As String
            Dim objSeq As Sequence

            For i As Integer = 0 To line.Length - 1
                ' Blank and whitespace-only lines are skipped.
                If line(i).Trim = "" Then Continue For
                strFile = line(i).Split(",")
                ' A new Sequence per line walks the columns in a fixed order starting at column 0:
                ' person type, first name, last name, sex, DOB, admission date, discharge date,
                ' DISCHS, DISCHT, project code, claim demand, PDX, then the optional columns.
                objSeq = New Sequence(0)


                Reg = New RegisterData
                Reg.HCODE = Win_HCODE
                Reg.IDTYPE = "1"
                ' The generated PID is also used as HN and AN, so it is the key for the child rows
                ' and the value shown in lsvResult.
                Reg.PID = clsFunction.GenPid()
                Reg.HN = Reg.PID
                Reg.AN = Reg.PID

                Reg.PERSON_TYPE = strFile(objSeq.value)
                If Reg.PERSON_TYPE = "2" Then

                End If

                Reg.FNAME = strFile(objSeq.next())
                Reg.LNAME = strFile(objSeq.next())
                Reg.SEX = strFile(objSeq.next())
                Reg.DOB = strFile(objSeq.next())
                Reg.DATEADM = strFile(objSeq.next())
                Reg.TIMEADM = "0000"
                Reg.DATEDSC = strFile(objSeq.next())
                Reg.TIMEDSC = "0000"
                Reg.DISCHS = strFile(objSeq.next())
                Reg.DISCHT = strFile(objSeq.next())
                Reg.PROJCODE = strFile(objSeq.next())
                Reg.DEMAND_CLAIM_OPD = strFile(objSeq.next())
                ' A demand code starting with "R" marks a referral: fixed HMAIN and refer values
                ' are set, along with SVCTYPE "9", which makes Insert leave SUMS_HC out of the
                ' service total.
                If Reg.DEMAND_CLAIM_OPD.StartsWith("R") Then
                    Reg.REFER_STATUS = "1"
                    Reg.HMAIN = "10000 โรงพยาบาลตัวอย่าง"
                    Reg.HMAIN_REFER_IN = "10001 สถานพยาบาลตัวอย่าง"
                    Reg.REFER_IN_CAUSE = "1|||"
                    Reg.SVCTYPE = "9"
                End If
                Reg.PDX = strFile(objSeq.next())
                Reg.PDX_NAME = LC_Business.FnNameICD10(Reg.PDX, Nothing)

                Reg.UUC = "1"
                Reg.ProcessData()
                RegList.Add(Reg)
                Dim Service As EclaimDS.M_SERVICEITEMRow
                ' The secondary-diagnosis column sits inside its own Try whose errors are ignored,
                ' e.g. a line too short to have that column; errors in the later columns go up to
                ' btnImport_Click.
                Try
                    strTemp = strFile(objSeq.next())
                    If Not strTemp.Trim = "" Then
                        Dim Dxrow As EclaimDS.M_DIAGNOSISRow = DiagDT.NewM_DIAGNOSISRow
                        Dxrow.ECLAIM_NO = Reg.PID
                        Dxrow.HCODE = Reg.HCODE
                        Dxrow.SDX1 = strFile(objSeq.value)
                        Dxrow.SDX1_NAME = LC_Business.FnNameICD10(Dxrow.SDX1, Nothing)
                        Dxrow.DRDX = ""
                        Dxrow.SUBCLASS = "2"
                        Dxrow.SEQ = 1
                        DiagDT.Rows.Add(Dxrow)
                    End If
                Catch ex As Exception

                End Try


                ' Procedures share one column separated by "|", e.g. "0331|8872" gives two
                ' procedure rows.
                strTemp = strFile(objSeq.next())
                If Not strTemp.Trim = "" Then
                    Dim tempString() As String
                    tempString = strFile(objSeq.value).Split("|")
                    For Each Proc1 As String In tempString
                        Dim Prrow As EclaimDS.M_PROCEDURESRow = ProcDT.NewM_PROCEDURESRow
                        Prrow.ECLAIM_NO = Reg.PID
                        Prrow.HCODE = Reg.HCODE
                        Prrow.PROC1 = Proc1
                        Prrow.PROC1_NAMES = LC_Business.FnNameICDCM(Proc1, Nothing)
                        Prrow.SUBCLASS = "1"
                        Prrow.DRPROC = ""
                        Prrow.DATEIN = ""
                        ProcDT.AddM_PROCEDURESRow(Prrow)
                    Next
                End If

                ' A value in this column adds a fixed 500.00 OPHEART row and a matching HC06 row.
                strTemp = strFile(objSeq.next())

                If Not strTemp.Trim = "" Then
                    Dim OpHeadt As EclaimDS.M_HC_OPHEARTRow = OpheartDT.NewM_HC_OPHEARTRow
                    OpHeadt.ECLAIM_NO = Reg.PID
                    OpHeadt.HCODE = Reg.HCODE
                    OpHeadt.OPHEART_NAME = strFile(objSeq.value)
                    OpHeadt.COST = "500.00"
                    OpheartDT.Rows.Add(OpHeadt)
                    Dim hcrow As EclaimDS.M_HCRow = hcDT.NewM_HCRow
                    hcrow.ECLAIM_NO = Reg.PID
                    hcrow.HCODE = Reg.HCODE
                    hcrow.HC_ID = "HC06"
                    hcrow.COST = "500.00"
                    hcDT.Rows.Add(hcrow)
                    Reg.SUMS_HC += clsFunction.CastDbl(Reg.SUMS_HC) + 500
                End If
                ' The special diagnosis is looked up by code and admission date, and the first row
                ' returned supplies the name, group and cost; an empty result makes Rows(0) throw
                ' and stops the whole import.
                strTemp = strFile(objSeq.next())
                If Not strTemp.Trim = "" Then
                    Dim SpdRow As EclaimDS.M_SPECIALDIAGRow = SpdDT.NewM_SPECIALDIAGRow
                    SpdRow.ECLAIM_NO = Reg.PID
                    SpdRow.HCODE = Reg.HCODE
                    SpdRow.CODE = strFile(objSeq.value).Trim
                    Dim dr As DataTable
                    dr = LC_Business.FnSpecialDiagItem(SpdRow.CODE, clsFunction.eclaimDateToDate(Reg.DATEADM))
                    SpdRow.DIAGNAME = dr.Rows(0)("NAME")
                    SpdRow.DIAGGROUP = dr.Rows(0)("DIAGGROUP")
                    SpdRow.UNIT = ""
                    SpdRow.QTY = "1"
                    SpdRow.COST = dr.Rows(0)("COST")
                    SpdRow.RATECOST = SpdRow.COST
                    SpdRow.TOTPAY1 = "500.00"
                    SpdRow.TOTCOPAY = "0.00"
                    SpdDT.Rows.Add(SpdRow)
                End If

                ' The charged service row gets fixed 500.00 amounts in SEV05 and SEV11; the
                ' no-charge row is added empty.
                Service = ServiceDT.NewM_SERVICEITEMRow
                Service.ECLAIM_NO = Reg.PID
                Service.HCODE = Reg.HCODE
                Service.SERVICETYPE = "0"
                Service.SEV05 = "500.00"
                Service.SEV11 = "500.00"
                ServiceDT.AddM_SERVICEITEMRow(Service)
                Service = ServiceDT.NewM_SERVICEITEMRow
                Service.ECLAIM_NO = Reg.PID
                Service.HCODE = Reg.HCODE
                Service.SERVICETYPE = "1"
                ServiceDT.AddM_SERVICEITEMRow(Service)
                Thread.Sleep(2)
            Next
            displayData()
            Insert()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Saves each RegisterData in RegList along with the child rows that share its AN, recomputes
    ''' the service totals, validates the stored record and writes a coloured result into the
    ''' lsvResult item at the same index. An error in one record is shown on its item, and the loop
    ''' moves on to the next record.
    ''' </summary>
    Public Sub Insert()
        Dim reg As RegisterData
        Dim ServiceCharge As EclaimDS.M_SERVICEITEMRow
        Dim ServiceNoCharge As EclaimDS.M_SERVICEITEMRow
        Dim DiagRow() As EclaimDS.M_DIAGNOSISRow
        Dim ProcRow() As EclaimDS.M_PROCEDURESRow
        Dim ServOthRow() As EclaimDS.M_SERVICEOTHERRow
        Dim InstRow() As EclaimDS.M_INSTRUMENTRow
        Dim hcRow() As EclaimDS.M_HCRow
        Dim CabreastRow() As EclaimDS.M_HC_CABREASTRow
        Dim OphearRow() As EclaimDS.M_HC_OPHEARTRow
        Dim SpdRow() As EclaimDS.M_SPECIALDIAGRow

        Dim ret As Boolean
        Dim impres As Integer = 0
        Dim imptrue As Integer = 0
        Dim impfalse As Integer = 0
        Dim invalid As Integer = 0
        Dim imperr As Integer = 0
        Try
            lblProcess.Text = "Import Process"
            lblProcess.Visible = True
            pgbRead.Value = 0
            pgbRead.Maximum = RegList.Count
            For Each reg In RegList
                Try
                    ' This claim number is replaced by GetNewClaimNo before anything is saved.
                    reg.ECLAIM_NO = Lc_Business.AutoClaimNo(reg.HCODE, reg.HN, reg.DATEADM, reg.TIMEADM, reg.PERSON_TYPE, reg.PID, "", "")

                    ' Both service rows are found by AN, the key every reader used when it added
                    ' them.
                    ServiceCharge = ServiceDT.FindByECLAIM_NOSERVICETYPE(reg.AN, "0")
                    ServiceNoCharge = ServiceDT.FindByECLAIM_NOSERVICETYPE(reg.AN, "1")
                    ' An empty placeholder keeps the code below working when no no-charge row
                    ' exists; its blank ECLAIM_NO is what stops it from being saved.
                    If ServiceNoCharge Is Nothing Then
                        ServiceNoCharge = ServiceDT.NewM_SERVICEITEMRow
                        ServiceNoCharge.ECLAIM_NO = ""
                    End If
                    ' Single quotes are doubled for the Select filter, e.g. AN "A'1" gives the
                    ' filter "ECLAIM_NO = 'A''1'".
                    DiagRow = DiagDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")
                    ProcRow = ProcDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")
                    ServOthRow = ServOthDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")
                    InstRow = InstrumentDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")

                    hcRow = hcDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")
                    CabreastRow = CabDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")
                    OphearRow = OpheartDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")
                    SpdRow = SpdDT.Select("ECLAIM_NO = '" & Replace(reg.AN, "'", "''") & "'")
                    ' AN is cleared only after every lookup above, since they all filter on it.
                    If reg.PERSON_TYPE = "1" Then
                        reg.AN = ""
                    End If
                    reg.NOTEDATE = Now.ToString("yyyyMMdd")
                    ' SEV02 and SEV19 are rebuilt from scratch: SEV19 from other-service rows and
                    ' SEV02 from instrument rows, with TOTPAY1 going to the charged row and
                    ' TOTCOPAY to the no-charge row.
                    ServiceCharge.SEV02 = "0.00"
                    ServiceCharge.SEV19 = "0.00"
                    ServiceNoCharge.SEV02 = "0.00"
                    ServiceNoCharge.SEV19 = "0.00"
                    ' Example: the S1801 and S1802 rows from transchrg 800 carry TOTPAY1 500 and
                    ' 200 and TOTCOPAY 0 and 100, so the charged SEV19 becomes 700 and the
                    ' no-charge SEV19 becomes 100.
                    For Each xrow As EclaimDS.M_SERVICEOTHERRow In ServOthRow
                        ServiceCharge.SEV19 = clsFunction.CastDbl(ServiceCharge.SEV19) + clsFunction.CastDbl(xrow.TOTPAY1)
                        ServiceNoCharge.SEV19 = clsFunction.CastDbl(ServiceNoCharge.SEV19) + clsFunction.CastDbl(xrow.TOTCOPAY)
                    Next
                    Dim xrow2 As EclaimDS.M_INSTRUMENTRow
                    For Each xrow2 In InstRow
                        ServiceCharge.SEV02 = clsFunction.CastDbl(ServiceCharge.SEV02) + clsFunction.CastDbl(xrow2.TOTPAY1)
                        ServiceNoCharge.SEV02 = clsFunction.CastDbl(ServiceNoCharge.SEV02) + clsFunction.CastDbl(xrow2.TOTCOPAY)
                    Next

                    ' A diagnosis row with SUBCLASS "1" becomes the principal diagnosis; if there
                    ' are several, the last one wins.
                    For Each xrow As EclaimDS.M_DIAGNOSISRow In DiagRow
                        If xrow.SUBCLASS = "1" Then
                            reg.PDX = xrow.SDX1
                            reg.PDX_NAME = xrow.SDX1_NAME
                            reg.PDX_DRDX = xrow.DRDX
                        End If
                    Next

                    sum_serviceitem(ServiceCharge)
                    sum_serviceitem(ServiceNoCharge)
                    ' Example: SEV sums of 350 and SUMS_HC of 4500 give 4850 with SUMS_PPCOM at 0,
                    ' while SVCTYPE "9" gives 350.
                    If reg.SVCTYPE = "9" Then
                        reg.SUMS_SERVICEITEM = ServiceCharge.SUMSALL_1 + clsFunction.CastDbl(reg.SUMS_PPCOM)
                    Else
                        reg.SUMS_SERVICEITEM = ServiceCharge.SUMSALL_1 + clsFunction.CastDbl(reg.SUMS_HC) + clsFunction.CastDbl(reg.SUMS_PPCOM)
                    End If

                    ' The register and all its child rows are saved under this new claim number.
                    reg.ECLAIM_NO = Lc_Business.GetNewClaimNo()
                    ret = reg.Insert()
                    ' SUBCLASS "1" rows are skipped because they already went into PDX. The
                    ' sequence number is the array position plus one, so with subclasses 1, 2 and
                    ' 3 the saved rows get sequence numbers 2 and 3.
                    For i As Integer = 0 To DiagRow.Length - 1
                        If DiagRow(i).SUBCLASS = "1" Then
                            Continue For
                        End If
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_DIAGNOSIS( _
                                 reg.ECLAIM_NO, reg.HCODE, "D", DiagRow(i).SUBCLASS, _
                                i + 1, DiagRow(i).SDX1, DiagRow(i).SDX1_NAME, _
                                 DiagRow(i).DRDX, "", "")
                    Next
                    ' Every procedure is saved with subclass "1" and numbered by its position in
                    ' the array.
                    For i As Integer = 0 To ProcRow.Length - 1
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_PROCEDURES( _
                            reg.ECLAIM_NO, reg.HCODE, "P", "1", i + 1, ProcRow(i).PROC1, _
                            ProcRow(i).PROC1_NAMES, ProcRow(i).DRPROC, ProcRow(i).DATEIN, _
                            ProcRow(i).TIMEIN)
                    Next
                    For Each xrow As EclaimDS.M_SERVICEOTHERRow In ServOthRow
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_Serviceother( _
                                reg.ECLAIM_NO, reg.HCODE, xrow.CODE, xrow.UNIT, xrow.QTY, _
                                xrow.COST, xrow.RATECOST, xrow.TOTPAY1, xrow.TOTCOPAY, "0")
                    Next
                    For Each xrow As EclaimDS.M_INSTRUMENTRow In InstRow
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_Instrument( _
                                reg.ECLAIM_NO, reg.HCODE, xrow.CODE, xrow.UNIT, xrow.QTY, _
                                xrow.COST, xrow.RATECOST, xrow.TOTPAY1, xrow.TOTCOPAY, _
                                "", "")
                    Next
                    For Each xrow As EclaimDS.M_HCRow In hcRow
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC( _
                                reg.ECLAIM_NO, reg.HCODE, xrow.HC_ID, xrow.UNIT, xrow.COST)
                    Next
                    For Each xrow As EclaimDS.M_HC_CABREASTRow In CabreastRow
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC_CABREAST( _
                                reg.ECLAIM_NO, reg.HCODE, xrow.CA_BREAST_NAME, _
                                xrow.UNIT_CABREAST, xrow.RATE_CABREAST, xrow.COST, _
                                "", "", "", "", "", "", "", "", "C", "", "", "", "")
                    Next
                    For Each xrow As EclaimDS.M_HC_OPHEARTRow In OphearRow
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_HC_OPHEART( _
                                reg.ECLAIM_NO, reg.HCODE, xrow.OPHEART_NAME, xrow.COST)
                    Next
                    For i As Integer = 0 To SpdRow.Length - 1
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SpecialDiag( _
                            reg.ECLAIM_NO, reg.HCODE, SpdRow(i).DIAGGROUP, SpdRow(i).CODE, SpdRow(i).DIAGNAME, _
                            SpdRow(i).UNIT, SpdRow(i).QTY, SpdRow(i).COST, SpdRow(i).RATECOST, _
                            SpdRow(i).TOTPAY1, SpdRow(i).TOTCOPAY)

                    Next


                    ' The two calls differ in one argument: SVCTYPE "9" passes SUMSALL_1, while
                    ' other types pass SUMS_SERVICEITEM, which includes SUMS_HC.
                    If reg.SVCTYPE = "9" Then
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM( _
                            reg.ECLAIM_NO, reg.HCODE, ServiceCharge.SERVICETYPE, _
                            ServiceCharge.SEV01, ServiceCharge.SEV02, ServiceCharge.SEV03, _
                            ServiceCharge.SEV04, ServiceCharge.SEV05, ServiceCharge.SEV06, _
                            ServiceCharge.SEV07, ServiceCharge.SEV08, ServiceCharge.SEV09, _
                            ServiceCharge.SEV10, ServiceCharge.SEV11, ServiceCharge.SEV12, _
                            ServiceCharge.SEV13, ServiceCharge.SEV14, ServiceCharge.SEV15, _
                            ServiceCharge.SEV16, ServiceCharge.SEV17, ServiceCharge.SEV18, _
                            ServiceCharge.SEV19, reg.SUMS_PPCOM, ServiceCharge.CHARGE_RF, _
                            ServiceCharge.CHARGE_OHTER, ServiceCharge.SUMSALL_1, ServiceCharge.CHARGE_SELF, _
                            ServiceCharge.CHARGE_RULE, ServiceCharge.SUMSALL_2)
                    Else
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM( _
                            reg.ECLAIM_NO, reg.HCODE, ServiceCharge.SERVICETYPE, _
                            ServiceCharge.SEV01, ServiceCharge.SEV02, ServiceCharge.SEV03, _
                            ServiceCharge.SEV04, ServiceCharge.SEV05, ServiceCharge.SEV06, _
                            ServiceCharge.SEV07, ServiceCharge.SEV08, ServiceCharge.SEV09, _
                            ServiceCharge.SEV10, ServiceCharge.SEV11, ServiceCharge.SEV12, _
                            ServiceCharge.SEV13, ServiceCharge.SEV14, ServiceCharge.SEV15, _
                            ServiceCharge.SEV16, ServiceCharge.SEV17, ServiceCharge.SEV18, _
                            ServiceCharge.SEV19, reg.SUMS_PPCOM, ServiceCharge.CHARGE_RF, _
                            ServiceCharge.CHARGE_OHTER, reg.SUMS_SERVICEITEM, ServiceCharge.CHARGE_SELF, _
                            ServiceCharge.CHARGE_RULE, ServiceCharge.SUMSALL_2)
                    End If
                    If Not ServiceNoCharge.ECLAIM_NO.ToString = String.Empty Then '** เกิดจาก IPBill ไม่เรียงตามเคทเพราะ import ไม่มี where
                        ret = clsBusinessEntity.Lc_BusinessEntity.InstTables_M_SERVICEITEM( _
                                reg.ECLAIM_NO, reg.HCODE, ServiceNoCharge.SERVICETYPE, _
                                ServiceNoCharge.SEV01, ServiceNoCharge.SEV02, ServiceNoCharge.SEV03, _
                                ServiceNoCharge.SEV04, ServiceNoCharge.SEV05, ServiceNoCharge.SEV06, _
                                ServiceNoCharge.SEV07, ServiceNoCharge.SEV08, ServiceNoCharge.SEV09, _
                                ServiceNoCharge.SEV10, ServiceNoCharge.SEV11, ServiceNoCharge.SEV12, _
                                ServiceNoCharge.SEV13, ServiceNoCharge.SEV14, ServiceNoCharge.SEV15, _
                                ServiceNoCharge.SEV16, ServiceNoCharge.SEV17, ServiceNoCharge.SEV18, _
                                ServiceNoCharge.SEV19, ServiceNoCharge.SEVPPCOM, ServiceNoCharge.CHARGE_RF, _
                                ServiceNoCharge.CHARGE_OHTER, ServiceNoCharge.SUMSALL_1, ServiceNoCharge.CHARGE_SELF, _
                                ServiceNoCharge.CHARGE_RULE, ServiceNoCharge.SUMSALL_2)
                    End If

                    ' Records with any UUC other than "2" are read back after saving and run
                    ' through newValidate. Failed checks are stored (STATUS "2") and decide their
                    ' result line and count. UUC "2" records get a result line and a count in
                    ' impfalse here.
                    If reg.UUC <> "2" Then
                        ' Validation runs on the record as read back from the database under its
                        ' new claim number, not on the in-memory RegisterData.
                        Dim dt As DataTable = ClsBusiness.Lc_Business.ExTable("M_REGISTERDATA", reg.ECLAIM_NO).Tables(0)
                        Dim values As String() = Lc_Business.newValidate(dt.Rows(0))
                        If values.Length <> 0 Then
                            reg.STATUS = "2"
                            clsBusinessEntity.Lc_BusinessEntity.Update_ValidateResult(reg.ECLAIM_NO, String.Join(",", values), reg.getEclaimHashCode(Nothing))
                        End If
                        ' DoEvents in this loop lets the user close the form, so the list view is
                        ' touched only while the form still exists.
                        If Not Me.IsDisposed Then
                            If values.Length <> 0 Then
                                Me.lsvResult.Items(impres).SubItems.Add("นำเข้าสำเร็จ แต่ไม่ผ่านการตรวจสอบขั้นต้น" & String.Join(",", values))
                                Me.lsvResult.Items(impres).BackColor = Color.LemonChiffon
                                invalid += 1
                            Else
                                Me.lsvResult.Items(impres).SubItems.Add("นำเข้าสำเร็จ")
                                Me.lsvResult.Items(impres).BackColor = Color.LightCyan
                                impfalse += 1
                            End If
                        End If
                    Else
                        If Not Me.IsDisposed Then
                            Me.lsvResult.Items(impres).SubItems.Add("นำเข้าสำเร็จ")
                            Me.lsvResult.Items(impres).BackColor = Color.LightCyan
                            impfalse += 1
                        End If
                    End If

                    ' imptrue counts every record that reached this point without an exception.
                    imptrue += 1
                    If Me.IsDisposed Then Exit For
                Catch ex As Exception
                    ' Errors are shown in MistyRose and counted in imperr; pale yellow means saved
                    ' but failing validation, and light cyan means saved and passing.
                    Me.lsvResult.Items(impres).SubItems.Add("เกิดข้อผิดพลาด " & ex.Message)
                    Me.lsvResult.Items(impres).BackColor = Color.MistyRose
                    imperr += 1
                End Try
                ' impres advances on both the success and the error path, which keeps it equal to
                ' the record's position in RegList and in lsvResult.
                impres += 1
                pgbRead.PerformStep()
                Application.DoEvents()
            Next

            lblProcess.Visible = False
            ' The summary reports impfalse as the records that passed the checks, invalid as those
            ' that failed them, and imperr as the records that raised errors.
            MessageBox.Show("นำเข้าข้อมูลสำเร็จ " & vbNewLine & " - ผ่านการตรวจสอบขั้นต้น " & impfalse & " record" & vbNewLine & " - ไม่ผ่านการตรวจสอบขั้นต้น " & invalid & " record" & vbNewLine & "นำเข้าข้อมูลไม่สำเร็จ " & imperr & " record")
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Adds one lsvResult item per register, in RegList order, labelled with AN for .txt, PID for
    ''' .csv and HN for .dbf, judged by the file still selected in lv1. With nothing selected no
    ''' items are added, and Insert depends on them being there; errors are ignored.
    ''' </summary>
    Private Sub displayData()
        Try
            Dim reg As RegisterData
            If lv1.SelectedItems.Count > 0 Then
                If Path.GetExtension(sbr1.Text + "\" + lv1.SelectedItems(0).Text).ToLower = ".txt" Then
                    lsvResult.Columns(0).Text = "AN"
                    For Each reg In RegList
                        lsvResult.Items.Add(reg.AN)
                    Next
                ElseIf Path.GetExtension(sbr1.Text + "\" + lv1.SelectedItems(0).Text).ToLower = ".csv" Then
                    lsvResult.Columns(0).Text = "PID"
                    For Each reg In RegList
                        lsvResult.Items.Add(reg.PID)
                    Next
                ElseIf Path.GetExtension(sbr1.Text + "\" + lv1.SelectedItems(0).Text).ToLower = ".dbf" Then
                    lsvResult.Columns(0).Text = "HN"
                    For Each reg In RegList
                        lsvResult.Items.Add(reg.HN)
                    Next
                End If
            End If
            Application.DoEvents()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a line to the pre-validation list with four columns: record key, table, offending value
    ''' and message.
    ''' </summary>
    Public Sub PreValidate(ByVal an As String, ByVal table As String, ByVal data As String, ByVal detail As String)
        lsvPrevalidate.Items.Add(New ListViewItem(New String() {an, table, data, detail}))
    End Sub

    ''' <summary>
    ''' This layout and SetPreValidateFailScreen set the same five controls to opposite visibility.
    ''' </summary>
    Public Sub SetImportScreen()
        btnContinue.Visible = False
        btnCancel.Visible = False
        lsvPrevalidate.Visible = False
        btnImport.Visible = True
        pnHide.Visible = True
    End Sub

    Public Sub SetPreValidateFailScreen()
        btnContinue.Visible = True
        btnCancel.Visible = True
        lsvPrevalidate.Visible = True
        btnImport.Visible = False
        pnHide.Visible = False
    End Sub
    ''' <summary>
    ''' ListView.Clear removes the columns as well as the items.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        lsvResult.Clear()
        SetImportScreen()
    End Sub
    ''' <summary>
    ''' Sets SUMSALL_1 on the row passed in to the sum of SEV01 through SEV19, each read through
    ''' CastDbl; the DataRow is changed in place.
    ''' </summary>
    Public Sub sum_serviceitem(ByVal dr As EclaimDS.M_SERVICEITEMRow)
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
    ''' Fills lv1 with the contents of the folder selected in ExpTree1 and stores its path in
    ''' sbr1.Text, which btnImport_Click and displayData use to build the path of the selected file.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As ExpTreeLib.CShItem) Handles ExpTree1.ExpTreeNodeSelected
        Try
            Dim alDir As New ArrayList
            Dim alFiles As New Collections.ArrayList
            Dim alFiles2 As New Collections.ArrayList
            LastSelectedCSI = CSI

            ' For My Computer only drives and folders are listed; every other node also lists
            ' files.
            If CSI.DisplayName.Equals(ExpTreeLib.CShItem.strMyComputer) Then
                alDir = CSI.GetDirectories(True)
            Else

                alDir = CSI.GetDirectories(True)
                'note: light-weight items do not support files
                Try
                    ' Only .txt and .dbf files are listed; if filtered listing throws, every file
                    ' goes into alFiles instead.
                    alFiles = CSI.GetFiles("*.txt")
                    alFiles2 = CSI.GetFiles("*.dbf")
                Catch ex As Exception
                    alFiles = CSI.GetFiles()
                End Try

            End If

            Event1.WaitOne()
            Dim totalItems As Integer = alDir.Count + alFiles.Count + alFiles2.Count
            If totalItems > 0 Then
                ' Each group is sorted on its own, so folders come first, then .txt files, then
                ' .dbf files.
                alDir.Sort()
                alFiles.Sort()
                alFiles2.Sort()
                Me.Text = pathName
                sbr1.Text = pathName
                ' "Desktop" is replaced with the real desktop folder because sbr1.Text is later
                ' combined with a file name into a path.
                If sbr1.Text = "Desktop" Then
                    sbr1.Text = ExpTreeLib.CShItem.DesktopDirectoryPath
                End If
                Dim alItems As New ArrayList(totalItems)
                alItems.AddRange(alDir)
                alItems.AddRange(alFiles)
                alItems.AddRange(alFiles2)

                lv1.BeginUpdate()
                lv1.Items.Clear()
                lv1.Refresh()
                Dim item As ExpTreeLib.CShItem
                For Each item In alItems
                    Try
                        Dim thisItem As New ListViewItem(item.GetFileName())

                        'Assign the item to the ListViewItem
                        With thisItem

                            '***************************************************************************
                            'Attributes (network item dependent)
                            '***************************************************************************
                            If Not item.IsDisk And item.IsFileSystem And Not item.IsLink Then
                                ' Attribute letters are added in the order S, H, R, A, e.g. a
                                ' hidden read-only file shows "HR".
                                Dim attr As FileAttributes = FileSystem.GetAttr(item.Path)
                                Dim sbAtt As New StringBuilder
                                If (attr And FileAttributes.System) = FileAttributes.System Then
                                    sbAtt.Append("S")
                                End If
                                If (attr And FileAttributes.Hidden) = FileAttributes.Hidden Then
                                    sbAtt.Append("H")
                                End If
                                If (attr And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                                    sbAtt.Append("R")
                                End If
                                If (attr And FileAttributes.Archive) = FileAttributes.Archive Then
                                    sbAtt.Append("A")
                                End If
                                .SubItems.Add(sbAtt.ToString)
                            Else
                                .SubItems.Add("")
                            End If

                            '*******************************************************************************
                            'Size only applies to item that is not a disk and that is not a folder
                            '*******************************************************************************
                            If Not item.IsDisk And item.IsFileSystem And Not item.IsFolder Then
                                ' Sizes over 1024 bytes are shown in KB, e.g. 2048 shows as "2
                                ' KB"; smaller ones show as bytes, e.g. "500 Bytes".
                                If item.Length > 1024 Then
                                    .SubItems.Add(Format((item.Length / 1024), "#,### KB"))
                                Else
                                    .SubItems.Add(Format(item.Length, "##0 Bytes"))
                                End If

                            Else
                                .SubItems.Add("")
                            End If

                            '*******************************************************************************
                            'Filetype
                            '*******************************************************************************
                            .SubItems.Add(item.TypeName)

                            '*******************************************************************************
                            'Date modified
                            '*******************************************************************************
                            If item.IsDisk Then
                                .SubItems.Add("")
                            Else
                                If item.LastWriteTime = testTime Then
                                    .SubItems.Add("")
                                Else
                                    .SubItems.Add(item.LastWriteTime)
                                End If
                            End If

                            '*******************************************************************************
                            'Set the image for the item.
                            '*******************************************************************************
                            .ImageIndex = ExpTreeLib.SystemImageListManager.GetIconIndex(item, False, False)
                            ' The shell item is kept in Tag so that lv1_DoubleClick can tell
                            ' folders from files.
                            .Tag = item
                        End With
                        lv1.Items.Add(thisItem)
                    Catch ex As Exception
                    End Try

                Next
                lv1.EndUpdate()
            Else
                lv1.Items.Clear()
                ' sbr1.Text is not a usable folder path after this line.
                Me.sbr1.Text = pathName + " Has No Items"
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Double-clicking a folder expands it in ExpTree1, which raises AfterNodeSelect again;
    ''' double-clicking a file opens it with its associated program.
    ''' </summary>
    Private Sub lv1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick
        '
        'Expand the folder
        'Execute the file
        '
        Dim item As ExpTreeLib.CShItem = CType(lv1.SelectedItems(0).Tag, ExpTreeLib.CShItem)

        If item.IsFolder Then
            ExpTree1.ExpandANode(item)
        Else
            Try
                System.Diagnostics.Process.Start(item.Path)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error in starting application")
            End Try
        End If
    End Sub

End Class
