' Exports claim rows held in a DataTable to a set of dBase IV files, then moves the files to a
' folder picked in a tree view. The caller sets the export table and the person type. The export
' button opens a Jet OLE DB connection over the export folder, runs Export, copies every produced
' file to the chosen folder and deletes the local copies. Export empties the folder and calls the
' per-file methods in turn. Each per-file method copies a blank template .dbf, reads it through
' the shared adapter field, adds rows and writes them back, and rethrows any error to the button
' handler's message box.
Imports System.Data
Imports System.IO
Imports System

Imports System.Data.OleDb

Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.Common.ClsVariableShare

Public Class frmExport12File

#Region "Variable"
    ''' <summary>
    ''' Field initializers run in declaration order, so Path already holds the startup folder when
    ''' exportPath is built from it, for example "C:\App" gives "C:\App\Datas\Export\". Because this
    ''' field is named Path, System.IO.Path must be written in full elsewhere in the class.
    ''' </summary>
    Dim Path As String = Application.StartupPath
    Dim exportPath As String = Path & "\Datas\Export\"
#End Region

    ''' <summary>
    ''' The destination folder with a trailing backslash, taken from the tree view's selection each
    ''' time the export button is pressed.
    ''' </summary>
    Dim PathMoveFile As String = ""
    ''' <summary>
    ''' Points at the export folder rather than a single file, so Jet's dBase IV driver treats each
    ''' .dbf in that folder as a table named after the file.
    ''' </summary>
    Private CNdbf As OleDbConnection
    ''' <summary>
    ''' One adapter shared by all per-file methods. Each method replaces it before use, so the
    ''' methods must run one after another, never overlapping.
    ''' </summary>
    Private DAdbf As OleDbDataAdapter

    ''' <summary>
    ''' Read only by ExportORF, which writes no rows unless this is "1". Several methods declare a
    ''' local of the same name that hides this field inside them.
    ''' </summary>
    Private Lc_PersonType As String
    Private Lc_ExportDataTable As DataTable
    ''' <summary>
    ''' Filled with the array GetArrayEclaim_No returns for "2". The inpatient methods use its
    ''' length to decide whether to write rows, and pass it to Lc_Business.ExTable.
    ''' </summary>
    Private Lc_ArrEclaimNoIPD() As String
    ''' <summary>
    ''' Same as the IPD array but for "1", used the same way by the outpatient methods.
    ''' </summary>
    Private Lc_ArrEclaimNoOPD() As String
    Private LastSelectedCSI As ExpTreeLib.CShItem

    Public Sub New()
        InitializeComponent()
        ' Turns off WinForms' cross-thread check on this form's controls, so control access from
        ' another thread does not raise an exception.
        CheckForIllegalCrossThreadCalls = False
    End Sub

#Region "Property"
    ''' <summary>
    ''' Must be set before Export runs. The per-file methods read the claim-number arrays' Length,
    ''' and those arrays stay Nothing until this setter runs.
    ''' </summary>
    Friend WriteOnly Property SetExportDataTable() As DataTable
        Set(ByVal Value As DataTable)
            Lc_ExportDataTable = Value
            ' Both arrays are rebuilt each time a table is assigned, so they always match the
            ' current export table.
            Lc_ArrEclaimNoIPD = clsFunction.GetArrayEclaim_No(Lc_ExportDataTable, "2")
            Lc_ArrEclaimNoOPD = clsFunction.GetArrayEclaim_No(Lc_ExportDataTable, "1")
        End Set
    End Property
    Friend WriteOnly Property SetPersonType() As String
        Set(ByVal Value As String)
            Lc_PersonType = Value
        End Set
    End Property
#End Region

#Region "Events"
    Private Sub frmExport12File_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ConfigHcode's result is used late-bound, so a missing "Table1" or "hcode" fails only
            ' at run time and is swallowed by the empty Catch below.
            Dim Dt As Object = Lc_Business.ConfigHcode
            If Dt Is Nothing = False Then
                If Dt.Tables("Table1").Rows.Count <> 0 Then
                    ' Stores the first configured hcode in the shared WinApp_HCode. If there are
                    ' no rows, a warning is shown and the form closes instead.
                    WinApp_HCode = Dt.Tables("Table1").Rows(0).Item("hcode").ToString()
                Else
                    MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.Close()
                End If
            End If
            CheckForIllegalCrossThreadCalls = False
        Catch ex As Exception

        End Try
    End Sub
    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        Try
            ' Throws if nothing is selected in the tree. The Catch shows the exception, and
            ' nothing has been exported yet.
            PathMoveFile = ExpTree1.SelectedItem.Path.ToString & "\"

            ' The connection is built before Export because every per-file method reads CNdbf. The
            ' adapters open and close it themselves during Fill and Update.
            CNdbf = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & exportPath & ";Extended Properties=DBASE IV;")

            Export()

            'Copy file to target path
            Dim filse As String() = Directory.GetFiles(exportPath)
            ' Overwrite is True, so files of the same name already in the destination are
            ' replaced.
            For Each fle As String In filse
                Dim s As String = System.IO.Path.GetFileName(fle)
                File.Copy(fle, PathMoveFile & s, True)
            Next
            'Delete files at export path
            Dim Deletefile As String() = Directory.GetFiles(exportPath)
            ' Clears the export folder only after every file has been copied. A failed copy jumps
            ' to the Catch and leaves the local files in place.
            For Each fle As String In Deletefile
                File.Delete(fle)
            Next
            MessageBox.Show("ส่งออกข้อมูล(Export Data) 16 แฟ้ม เสร็จเรียบร้อย", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Resets the progress bar only on success. After a failure it keeps its last value.
            pgbExp.Value = 0
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Functions/Subs"
    ''' <summary>
    ''' The order of calls is the order in which the files are created. Each call appends its file
    ''' to the folder, and the first error stops the rest.
    ''' </summary>
    Sub Export()
        If Not Directory.Exists(exportPath) Then
            Directory.CreateDirectory(exportPath)
        End If

        ' Template copies below use File.Copy without overwrite, which throws if the file already
        ' exists. Emptying the folder first lets an export run again after an earlier one.
        Dim files As String() = Directory.GetFiles(exportPath)
        For Each fle As String In files
            File.Delete(fle)
        Next
        pgbExp.Maximum = 12
        pgbExp.Minimum = 0
        ExportOPD()
        ExportORF()
        ExportODX()
        ExportOOP()
        ExportIPD()
        ExportIRF()
        ExportIDX()
        ExportIOP()
        ExportPAT()
        ExportCHA()
        ExportADP()
        ' CHT and INS are copied as blank templates and no rows are written to them.
        File.Copy(Path & "\12FileTemplate\CHT.dbf", exportPath & "CHT.dbf")
        File.Copy(Path & "\12FileTemplate\INS.dbf", exportPath & "INS.dbf")

    End Sub
    Sub ExportOPD()
        Try
            ' The template is copied before the empty check, so OPD.dbf always exists even when
            ' there are no outpatient claims.
            File.Copy(Path & "\12FileTemplate\OPD.dbf", exportPath & "OPD.dbf")

            If Lc_ArrEclaimNoOPD.Length = 0 Then Exit Sub

            ' The select only gives the adapter the table schema and the command builder a source.
            ' The template rows it reads stay unchanged, and only the rows added below are
            ' inserted on Update.
            DAdbf = New OleDbDataAdapter("Select * from OPD", CNdbf)
            Dim OPDDataTable As New DataTable

            DAdbf.Fill(OPDDataTable)
            ' Creating the builder attaches it to DAdbf, so Update can generate the INSERT
            ' commands. Without it, Update throws on the added rows.
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_HN As String = ""
            Dim Lc_DateAdmit As String = ""
            Dim Lc_CID As String = ""
            Dim Lc_Eclaimno As String = ""
            Dim Lc_PersonType As String = "1"
            Dim Lc_Uuc As String = ""
            ' BeginLoadData suspends constraint checks and index upkeep while rows are loaded.
            ' EndLoadData turns them back on and checks the rows then.
            OPDDataTable.BeginLoadData()
            Dim dr_Pt As DataRow
            For Each dr_Pt In Lc_ExportDataTable.Select("person_type = '1'")
                Lc_HN = dr_Pt("HN").ToString
                Lc_DateAdmit = StrofDate(dr_Pt("DATEADM"))
                Lc_CID = dr_Pt("PID").ToString
                Lc_Eclaimno = dr_Pt("eclaim_no").ToString
                Lc_Uuc = dr_Pt("UUC").ToString
                ' Values fill the template's columns by position, so this order must match
                ' OPD.dbf's column order; the empty string fills the second column. With no
                ' primary key on the filled table, Upsert adds a new row each time.
                OPDDataTable.LoadDataRow(New Object() {Lc_HN, "", Lc_DateAdmit, Lc_CID, Lc_Eclaimno, Lc_Uuc}, LoadOption.Upsert)
            Next
            OPDDataTable.EndLoadData()
            DAdbf.Update(OPDDataTable)

        Catch ex As Exception
            Throw
        End Try

    End Sub
    Sub ExportORF()
        Try
            Dim Lc_Hrefer As String = ""
            Dim Lc_ReferType As String = ""
            File.Copy(Path & "\12FileTemplate\ORF.dbf", exportPath & "ORF.dbf")
            ' Unlike the other outpatient methods, this one checks the person type set on the
            ' form, not the claim-number array.
            If Lc_PersonType <> "1" Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from ORF", CNdbf)
            Dim OPDDataTable As New DataTable

            DAdbf.Fill(OPDDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_HN As String = ""
            Dim Lc_DateAdmit As String = ""
            Dim Lc_CID As String = ""
            Dim Lc_Eclaimno As String = ""
            Dim Lc_TimeAdmit As String = ""
            OPDDataTable.BeginLoadData()
            Dim dr_Pt As DataRow

            ' Only referred outpatient rows, REFER_STATUS "1" with person_type "1", produce ORF
            ' rows.
            For Each dr_Pt In Lc_ExportDataTable.Select("REFER_STATUS = '1' and person_type = '1'")
                Lc_HN = dr_Pt("HN").ToString
                Lc_DateAdmit = StrofDate(dr_Pt("DATEADM"))
                Lc_TimeAdmit = dr_Pt("timeadm").ToString
                Lc_Eclaimno = dr_Pt("eclaim_no").ToString
                ' A non-empty HMAIN_REFER_IN wins and gives refer type "1". Otherwise
                ' HMAIN_REFER_OUT is used with type "2", for example IN empty and OUT "1234567"
                ' give "12345" and "2".
                If Not String.IsNullOrEmpty(dr_Pt("HMAIN_REFER_IN").ToString) Then
                    ' Only the first five characters are kept, for example "ABCDEFG" becomes
                    ' "ABCDE". A value shorter than five characters is kept whole.
                    Lc_Hrefer = Microsoft.VisualBasic.Left(dr_Pt("HMAIN_REFER_IN").ToString, 5)
                    Lc_ReferType = "1"
                Else
                    Lc_Hrefer = Microsoft.VisualBasic.Left(dr_Pt("HMAIN_REFER_OUT").ToString, 5)
                    Lc_ReferType = "2"
                End If
                Lc_CID = dr_Pt("PID").ToString
                OPDDataTable.LoadDataRow(New Object() {Lc_HN, Lc_DateAdmit, Lc_TimeAdmit, "", Lc_Hrefer, Lc_ReferType, Lc_CID, Lc_Eclaimno}, LoadOption.Upsert)
            Next
            OPDDataTable.EndLoadData()
            DAdbf.Update(OPDDataTable)

        Catch ex As Exception
            Throw
        End Try

    End Sub
    Sub ExportODX()
        Try
            File.Copy(Path & "\12FileTemplate\ODX.dbf", exportPath & "ODX.dbf")
            If Lc_ArrEclaimNoOPD.Length = 0 Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from ODX", CNdbf)

            Dim OPDXDataTable As New DataTable

            DAdbf.Fill(OPDXDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_HN As String = ""
            Dim Lc_DateAdmit As String = ""
            Dim Lc_CID As String = ""
            Dim Lc_Eclaimno As String = ""

            Dim Lc_Dxtype As String = ""
            Dim Lc_diag As String = ""
            Dim Lc_DrPdx As String = ""
            Dim Lc_DiagTyp As String = "1"
            OPDXDataTable.BeginLoadData()

            ' Fetches diagnosis rows for the outpatient claim numbers. Each one becomes an ODX row
            ' typed by its SUBCLASS.
            Dim dt_Diag As DataTable = Lc_Business.ExTable("M_DIAGNOSIS", Lc_ArrEclaimNoOPD).Tables(0)
            For Each dr_Diag As DataRow In dt_Diag.Rows
                ' Every diagnosis row needs a matching ECLAIM_NO in the export table. Otherwise
                ' (0) throws and the export stops. The number is placed inside quotes in
                ' the filter, so a quote in it breaks the Select.
                Dim dr_Pt As DataRow = Lc_ExportDataTable.Select("ECLAIM_NO ='" & dr_Diag("ECLAIM_NO") & "'")(0)
                ' Assigned without ToString, so a DBNull HN throws here, unlike the other fields.
                Lc_HN = dr_Pt("HN")
                Lc_DateAdmit = StrofDate(dr_Pt("DATEADM"))
                Lc_Eclaimno = dr_Diag("ECLAIM_NO").ToString
                Lc_CID = dr_Pt("PID").ToString
                Lc_Dxtype = dr_Diag("SUBCLASS").ToString
                Lc_diag = dr_Diag("SDX1").ToString
                Lc_DrPdx = dr_Diag("DRDX").ToString
                OPDXDataTable.LoadDataRow(New Object() {Lc_HN, Lc_DateAdmit, "", Lc_diag, Lc_Dxtype, Lc_DrPdx, Lc_CID, Lc_Eclaimno}, LoadOption.Upsert)
            Next
            ' This loop adds a type "1" row with the PDX column for every outpatient row of the
            ' export table.
            For Each dr_Pt As DataRow In Lc_ExportDataTable.Select("person_type = '1'")
                Lc_HN = dr_Pt("HN").ToString
                Lc_DateAdmit = StrofDate(dr_Pt("DATEADM"))

                Lc_Eclaimno = dr_Pt("ECLAIM_NO").ToString
                Lc_CID = dr_Pt("PID").ToString
                Lc_diag = dr_Pt("PDX").ToString
                Lc_DrPdx = dr_Pt("pdx_drdx").ToString
                ' Columns are HN, date, an empty third column, diagnosis, type, doctor, PID and
                ' claim number.
                OPDXDataTable.LoadDataRow(New Object() {Lc_HN, Lc_DateAdmit, "", Lc_diag, "1", Lc_DrPdx, Lc_CID, Lc_Eclaimno}, LoadOption.Upsert)
            Next
            OPDXDataTable.EndLoadData()
            DAdbf.Update(OPDXDataTable)

        Catch ex As Exception
            Throw
        End Try

    End Sub
    Sub ExportOOP()
        Try
            Dim Lc_ProcCode As String = ""
            Dim Lc_Drproc As String = ""
            Dim Lc_ServiceType As String = "1"
            File.Copy(Path & "\12FileTemplate\OOP.dbf", exportPath & "OOP.dbf")
            If Lc_ArrEclaimNoOPD.Length = 0 Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from OOP", CNdbf)
            Dim OPDXDataTable As New DataTable

            DAdbf.Fill(OPDXDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_HN As String = ""
            Dim Lc_DateAdmit As String = ""
            Dim Lc_CID As String = ""
            Dim Lc_Eclaimno As String = ""


            OPDXDataTable.BeginLoadData()

            ' Fetches the procedure rows for the outpatient claims. Each row becomes one OOP row,
            ' and every claim number must also appear in the export table.
            Dim dt_Proc As DataTable = Lc_Business.ExTable("M_PROCEDURES", Lc_ArrEclaimNoOPD).Tables(0)
            For Each dr_Proc As DataRow In dt_Proc.Rows
                Dim dr_Pt As DataRow = Lc_ExportDataTable.Select("ECLAIM_NO ='" & dr_Proc("ECLAIM_NO") & "'")(0)
                Lc_HN = dr_Pt("HN").ToString
                ' The OOP date comes from the patient row's DATEIN, whereas OPD and ODX use
                ' DATEADM.
                Lc_DateAdmit = StrofDate(dr_Pt("DATEIN"))
                Lc_Eclaimno = dr_Proc("ECLAIM_NO").ToString
                Lc_CID = dr_Pt("PID").ToString
                ' PROC1 and DRPROC are assigned directly, so a DBNull in either throws and stops
                ' the export.
                Lc_ProcCode = dr_Proc("PROC1")
                Lc_Drproc = dr_Proc("DRPROC")
                OPDXDataTable.LoadDataRow(New Object() {Lc_HN, Lc_DateAdmit, "", Lc_ProcCode, Lc_Drproc, Lc_CID, Lc_Eclaimno}, LoadOption.Upsert)
            Next
            OPDXDataTable.EndLoadData()
            DAdbf.Update(OPDXDataTable)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Sub ExportIPD()
        Try
            File.Copy(Path & "\12FileTemplate\IPD.dbf", exportPath & "IPD.dbf")
            If Lc_ArrEclaimNoIPD.Length = 0 Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from IPD", CNdbf)
            Dim IPDDataTable As New DataTable

            DAdbf.Fill(IPDDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_HN As String = ""
            Dim Lc_AN As String = ""
            Dim Lc_DateAdmit As String = ""
            Dim Lc_TimeAdmit As String = ""
            Dim Lc_DateDisc As String = ""
            Dim Lc_TimeDisc As String = ""
            Dim Lc_CID As String = ""
            Dim Lc_PersonType As String = "2"
            Dim Lc_DiscStatus As String = ""
            Dim Lc_DiscType As String = ""
            IPDDataTable.BeginLoadData()
            Dim dr_Pt As DataRow
            For Each dr_Pt In Lc_ExportDataTable.Select("person_type = '2'")
                Lc_HN = dr_Pt("HN").ToString
                Lc_AN = dr_Pt("AN").ToString
                Lc_DateAdmit = StrofDate(dr_Pt("DATEADM"))
                ' TIMEADM and TIMEDSC are assigned without ToString, so a DBNull in either throws.
                Lc_TimeAdmit = dr_Pt("TIMEADM")
                Lc_DateDisc = StrofDate(dr_Pt("DATEDSC"))
                Lc_TimeDisc = dr_Pt("TIMEDSC")
                ' Keeps only the first character of each discharge code, for example "23" becomes
                ' "2". An empty value throws, so both fields need at least one character.
                Lc_DiscStatus = dr_Pt("DISCHS").ToString.Chars(0)
                Lc_DiscType = dr_Pt("DISCHT").ToString.Chars(0)

                ' The last two template columns are written as empty strings.
                IPDDataTable.LoadDataRow(New Object() {Lc_HN, Lc_AN, Lc_DateAdmit, Lc_TimeAdmit, Lc_DateDisc, Lc_TimeDisc, Lc_DiscStatus, Lc_DiscType, "", ""}, LoadOption.Upsert)

            Next
            IPDDataTable.EndLoadData()
            DAdbf.Update(IPDDataTable)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Sub ExportIRF()
        Try

            Dim Lc_Hrefer As String = ""
            Dim Lc_ReferType As String = ""
            File.Copy(Path & "\12FileTemplate\IRF.dbf", exportPath & "IRF.dbf")
            If Lc_ArrEclaimNoIPD.Length = 0 Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from IRF", CNdbf)
            Dim OPDDataTable As New DataTable

            DAdbf.Fill(OPDDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_AN As String = ""
            Dim Lc_PersonType As String = "2"
            OPDDataTable.BeginLoadData()
            Dim dr_Pt As DataRow
            ' Reads every referred row and skips outpatients in the empty Then branch, so only
            ' rows with another person_type reach the Else.
            For Each dr_Pt In Lc_ExportDataTable.Select("REFER_STATUS = '1'")
                If dr_Pt("person_type") = "1" Then
                Else
                    Lc_AN = dr_Pt("AN").ToString
                    If Not String.IsNullOrEmpty(dr_Pt("HMAIN_REFER_IN").ToString) Then
                        Lc_Hrefer = Microsoft.VisualBasic.Left(dr_Pt("HMAIN_REFER_IN").ToString, 5)
                        Lc_ReferType = "1"
                    Else
                        Lc_Hrefer = Microsoft.VisualBasic.Left(dr_Pt("HMAIN_REFER_OUT").ToString, 5)
                        Lc_ReferType = "2"
                    End If
                    ' IRF rows hold only AN, the five-character referring code and the refer type,
                    ' "1" for refer-in and "2" for refer-out.
                    OPDDataTable.LoadDataRow(New Object() {Lc_AN, Lc_Hrefer, Lc_ReferType}, LoadOption.Upsert)
                End If
            Next
            OPDDataTable.EndLoadData()
            DAdbf.Update(OPDDataTable)

        Catch ex As Exception
            Throw
        End Try

    End Sub
    Sub ExportIDX()
        Try
            File.Copy(Path & "\12FileTemplate\IDX.dbf", exportPath & "IDX.dbf")
            If Lc_ArrEclaimNoIPD.Length = 0 Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from IDX", CNdbf)

            Dim OPDXDataTable As New DataTable

            DAdbf.Fill(OPDXDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_Eclaimno As String = ""
            Dim Lc_diag As String = ""
            Dim Lc_DrPdx As String = ""
            Dim Lc_AN As String = ""
            Dim Lc_DiagTyp As String = "2"
            OPDXDataTable.BeginLoadData()
            Dim dr_Pt As DataRow

            ' Diagnosis rows for the inpatient claims. Each one is linked back to its export row
            ' by ECLAIM_NO to get the AN.
            Dim dt_Diag As DataTable = Lc_Business.ExTable("M_DIAGNOSIS", Lc_ArrEclaimNoIPD).Tables(0)
            For Each dr_Diag As DataRow In dt_Diag.Rows
                Dim dr_Pt1 As DataRow = Lc_ExportDataTable.Select("ECLAIM_NO ='" & dr_Diag("ECLAIM_NO") & "'")(0)
                Lc_AN = dr_Pt1("AN")
                ' Despite its name, Lc_Eclaimno holds SUBCLASS here, and it goes into IDX's third
                ' column as the diagnosis type.
                Lc_Eclaimno = dr_Diag("SUBCLASS")
                Lc_diag = dr_Diag("SDX1")
                Lc_DrPdx = dr_Diag("DRDX")
                OPDXDataTable.LoadDataRow(New Object() {Lc_AN, Lc_diag, Lc_Eclaimno, Lc_DrPdx}, LoadOption.Upsert)
            Next
            For Each dr_Pt In Lc_ExportDataTable.Select("person_type = '2'")
                Lc_AN = dr_Pt("AN")
                Lc_diag = dr_Pt("PDX")
                ' Adds each inpatient's principal diagnosis with type "1" and an empty doctor
                ' column.
                OPDXDataTable.LoadDataRow(New Object() {Lc_AN, Lc_diag, "1", ""}, LoadOption.Upsert)
            Next
            OPDXDataTable.EndLoadData()
            DAdbf.Update(OPDXDataTable)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Sub ExportIOP()
        Try
            Dim Lc_ProcCode As String = ""
            Dim Lc_Drproc As String = ""
            Dim Lc_ServiceType As String = "2"
            File.Copy(Path & "\12FileTemplate\IOP.dbf", exportPath & "IOP.dbf")
            If Lc_ArrEclaimNoIPD.Length = 0 Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from IOP", CNdbf)
            Dim OPDXDataTable As New DataTable

            DAdbf.Fill(OPDXDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_DateAdmit As String = ""
            Dim Lc_TimeAdmit As String = ""
            Dim Lc_Dxtype As String = ""
            Dim Lc_AN As String = ""

            OPDXDataTable.BeginLoadData()

            Dim dt_Proc As DataTable = Lc_Business.ExTable("M_PROCEDURES", Lc_ArrEclaimNoIPD).Tables(0)
            For Each dr_Proc As DataRow In dt_Proc.Rows
                Dim dr_Pt As DataRow = Lc_ExportDataTable.Select("ECLAIM_NO ='" & dr_Proc("ECLAIM_NO") & "'")(0)
                Lc_AN = dr_Pt("AN").ToString
                ' Date and time come from the procedure row itself, unlike OOP, which takes its
                ' date from the patient row.
                Lc_DateAdmit = StrofDate(dr_Proc("DATEIN"))
                Lc_TimeAdmit = dr_Proc("TIMEIN")
                Lc_ProcCode = dr_Proc("PROC1")
                Lc_Dxtype = dr_Proc("SUBCLASS")
                Lc_Drproc = dr_Proc("DRPROC")

                ' Columns are AN, procedure code, SUBCLASS, doctor, date and time, then a DBNull
                ' in the seventh column and an empty eighth.
                OPDXDataTable.LoadDataRow(New Object() {Lc_AN, Lc_ProcCode, Lc_Dxtype, Lc_Drproc, Lc_DateAdmit, Lc_TimeAdmit, System.DBNull.Value, ""}, LoadOption.Upsert)
            Next
            OPDXDataTable.EndLoadData()
            DAdbf.Update(OPDXDataTable)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Sub ExportPAT()
        Try
            Dim Lc_Title As String = ""
            Dim Lc_Name As String = ""
            Dim Lc_Lname As String = ""
            Dim Lc_Sex As String = ""
            Dim Lc_Marrystatus As String = ""
            Dim Lc_Occupa As String = ""

            Dim Lc_Nation As String = ""
            Dim Lc_Passport As String = ""

            File.Copy(Path & "\12FileTemplate\PAT.dbf", exportPath & "PAT.dbf")
            ' PAT has no empty-array check: one row is written for each row of the export table,
            ' inpatient or outpatient.
            DAdbf = New OleDbDataAdapter("Select * from PAT", CNdbf)
            Dim OPDXDataTable As New DataTable

            DAdbf.Fill(OPDXDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_Dob As String = ""
            Dim Lc_HN As String = ""
            Dim Lc_richcode As String = ""
            Dim Lc_CID As String = ""

            OPDXDataTable.BeginLoadData()

            For Each dr_Pt As DataRow In Lc_ExportDataTable.Rows
                ' The first five characters of HCODE are kept. A shorter value is kept whole.
                Lc_richcode = Microsoft.VisualBasic.Left(dr_Pt("HCODE").ToString, 5)
                Lc_HN = dr_Pt("HN").ToString
                Lc_Dob = StrofDate(dr_Pt("DOB"))
                ' SEX, MARRY_STATUS and NATIONS are assigned without ToString, so a DBNull in any
                ' of them throws.
                Lc_Sex = dr_Pt("SEX")
                Lc_Marrystatus = dr_Pt("MARRY_STATUS")
                ' Keeps at most three characters of OCCUPA, for example "12345" becomes "123".
                Lc_Occupa = Microsoft.VisualBasic.Left(dr_Pt("OCCUPA").ToString, 3)
                Lc_Nation = dr_Pt("NATIONS")
                Lc_CID = dr_Pt("PID").ToString

                ' The third and fourth template columns are written as empty strings.
                OPDXDataTable.LoadDataRow(New Object() {Lc_richcode, Lc_HN, "", "", Lc_Dob, Lc_Sex, Lc_Marrystatus, Lc_Occupa, Lc_Nation, Lc_CID}, LoadOption.Upsert)

            Next
            OPDXDataTable.EndLoadData()
            DAdbf.Update(OPDXDataTable)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    Sub ExportCHA()
        Try
            File.Copy(Path & "\12FileTemplate\CHA.dbf", exportPath & "CHA.dbf")
            DAdbf = New OleDbDataAdapter("Select * from CHA", CNdbf)
            Dim OPDXDataTable As New DataTable

            DAdbf.Fill(OPDXDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim dt As DataTable = Lc_ExportDataTable
            Dim Lc_HN As String = ""
            Dim Lc_AN As String = ""
            Dim Lc_DateAdm As String = ""
            Dim Lc_Eclaimno As String = ""
            Dim Lc_Chargeitem As String = ""
            Dim Lc_Count As Integer
            Dim Lc_typeService As String = ""
            With dt
                For Each dr As DataRow In dt.Rows
                    ' SERVICETYPE "0" gives service suffix "1". Any other value gives "2".
                    If dr("SERVICETYPE") = "0" Then
                        Lc_typeService = "1"
                    Else
                        Lc_typeService = "2"

                    End If
                    Lc_HN = dr("HN").ToString()
                    Lc_AN = dr("AN").ToString()
                    Lc_DateAdm = dr("DATEADM").ToString()
                    Lc_Eclaimno = dr("ECLAIM_NO").ToString()
                    ' Walks every column of the export table. Only SEV01 to SEV19 produce a charge
                    ' item, and all other columns are skipped by Continue For.
                    For Each dc As DataColumn In dt.Columns
                        Select Case dc.ColumnName
                            Case "SEV01", "SEV02", "SEV03", "SEV04", "SEV05", "SEV06", "SEV07", "SEV08", "SEV09"
                                ' For SEV01 to SEV09 the code is the column name's fifth
                                ' character, for example "SEV03" gives "3". SEV10 to SEV19 map to
                                ' letters A to J.
                                Lc_Chargeitem = dc.ColumnName.Chars(4)
                            Case "SEV10"
                                Lc_Chargeitem = "A"
                            Case "SEV11"
                                Lc_Chargeitem = "B"
                            Case "SEV12"
                                Lc_Chargeitem = "C"
                            Case "SEV13"
                                Lc_Chargeitem = "D"
                            Case "SEV14"
                                Lc_Chargeitem = "E"
                            Case "SEV15"
                                Lc_Chargeitem = "F"
                            Case "SEV16"
                                Lc_Chargeitem = "G"
                            Case "SEV17"
                                Lc_Chargeitem = "H"
                            Case "SEV18"
                                Lc_Chargeitem = "I"
                            Case "SEV19"
                                Lc_Chargeitem = "J"
                            Case Else
                                Continue For
                        End Select
                        ' The cell text is converted by CastDbl and stored in an Integer. Only a
                        ' positive result writes a row.
                        Lc_Count = CastDbl(dr(dc.ColumnName).ToString())
                        ' The service suffix is appended to the item code, for example SEV03 on a
                        ' SERVICETYPE "0" row gives "31", and SEV12 on any other row gives "C2".
                        Lc_Chargeitem = Lc_Chargeitem + Lc_typeService

                        If Lc_Count > 0 Then
                            ' A one-element array fills only the first CHA column with the charge
                            ' code. The HN, AN, date and claim number read above are not written.
                            OPDXDataTable.LoadDataRow(New String() {Lc_Chargeitem}, LoadOption.Upsert)
                        End If
                    Next
                Next
            End With
            DAdbf.Update(OPDXDataTable)

        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other per-file methods, errors here are swallowed by the empty Catch rather than
    ''' rethrown.
    ''' </summary>
    Sub ExportCHT()
        Try
            File.Copy(Path & "\12FileTemplate\CHT.dbf", exportPath & "CHT.dbf")
            DAdbf = New OleDbDataAdapter("Select * from CHT", CNdbf)
            Dim OPDXDataTable As New DataTable

            DAdbf.Fill(OPDXDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim dt As DataTable = Lc_ExportDataTable
            With dt
                For Each dr As DataRow In dt.Rows

                Next
            End With

        Catch ex As Exception

        End Try
    End Sub
    Sub ExportADP()
        Try
            File.Copy(Path & "\12FileTemplate\ADP.dbf", exportPath & "ADP.dbf")
            If Lc_ArrEclaimNoIPD.Length = 0 Then Exit Sub

            DAdbf = New OleDbDataAdapter("Select * from ADP", CNdbf)
            Dim OPDDataTable As New DataTable

            DAdbf.Fill(OPDDataTable)
            Dim CAcc As New OleDbCommandBuilder(DAdbf)

            Dim Lc_AN As String = ""
            Dim Lc_Eclaimno As String = ""
            Dim Lc_PersonType As String = "2"
            OPDDataTable.BeginLoadData()

            ' Fetches M_HC rows for the inpatient claims. Each one becomes an ADP row holding its
            ' claim number, then a DBNull and an empty string.
            Dim dt_HC As DataTable = Lc_Business.ExTable("M_HC", Lc_ArrEclaimNoIPD).Tables(0)
            For Each dr_Pt As DataRow In dt_HC.Rows
                ' The (0) index throws when no export row has this ECLAIM_NO, so every M_HC claim
                ' number must exist in the export table.
                Dim dr_HC As DataRow = Lc_ExportDataTable.Select("ECLAIM_NO ='" & dr_Pt("ECLAIM_NO") & "'")(0)
                Lc_Eclaimno = dr_Pt("ECLAIM_NO").ToString
                OPDDataTable.LoadDataRow(New Object() {Lc_Eclaimno, System.DBNull.Value, ""}, LoadOption.Upsert)
            Next
            OPDDataTable.EndLoadData()
            DAdbf.Update(OPDDataTable)


        Catch ex As Exception
            Throw
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Shared by all instances of the form, and created in the signalled state.
    ''' </summary>
    Private Shared Event1 As New System.Threading.ManualResetEvent(True)

End Class
