' Loads a set of DBF files through the OleDb connection CNdbf and writes their rows as M12
' register, diagnosis, procedure and referral records through clsBusinessEntity.Lc_BusinessEntity.
' Each routine finds its file by looking up a code such as "IDX" in fileListUC and taking the file
' name at the same index in chkFileList. It then fills the shared DTdbf through DAdbf and ticks
' the progress display through addProgress. Child files are attached to parents already held in
' memory: IDX, IOP and IRF look up importIPDT by AN, and ODX looks up importOPDT by HN, SEQ and
' admission date, so those tables must already hold parent rows carrying an ID. ImportOPD sets
' haveSEQ, which ImportODX reads to decide whether the visit number takes part in matching.
Imports System.IO
Imports System.Data.OleDb
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common

Partial Public Class frmImport12File
    Inherits Form

#Region "declare"
#End Region

#Region "Import dbf"

    ''' <summary>
    ''' Inpatient diagnoses: each IDX row becomes an M_12_DIAGNOSIS row that takes the ID of the
    ''' importIPDT row with the same AN.
    ''' </summary>
    Private Sub ImportIDX()
        'Import IDX
        Dim hn As String = ""
        Try
            ' Shows the IDX stage with a placeholder total of 1 until the row count is known after
            ' the fill.
            NewProgress(1, "IDX", "")
            Dim i As Integer = Array.IndexOf(fileListUC, "IDX")
            Dim brF As String = Path.GetFileNameWithoutExtension(chkFileList(i))
            ' The DBF table name is the file name without its extension.
            DAdbf = New OleDbDataAdapter("Select * from " & brF, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            NewProgress(DTdbf.Rows.Count, "IDX", "")
            Dim tam As New M12DS.M_12_DIAGNOSISDataTable
            ' The counter runs across the whole file, not per admission: three kept diagnoses for
            ' two different ANs get SEQ 1, 2 and 3.
            Dim seq As Integer = 1
            For Each r As DataRow In DTdbf.Rows
                Dim nr As Object = tam.NewM_12_DIAGNOSISRow
                hn = r("AN").ToString.Trim
                With nr
                    .DIAG = r("DIAG").ToString.Trim
                    .SUBCLASS = r("DXTYPE").ToString.Trim
                    .DRDX = r("DRDX").ToString.Trim
                End With
                ' Rows lacking an AN, a code or a type are skipped, but still tick progress so the
                ' bar reaches the row count.
                If hn = "" OrElse nr.DIAG = "" OrElse nr.SUBCLASS = "" Then
                    addProgress()
                    Continue For
                End If
                'find parent IP
                Dim ipRow As DataRow() = importIPDT.Select(String.Format("AN = '{0}'", hn))
                ' A diagnosis whose AN has no loaded admission is dropped without an error.
                If ipRow.Length = 0 Then
                    addProgress()
                    Continue For
                End If
                With nr
                    .ID = ipRow(0).Item("ID")
                    .SEQ = seq
                    seq += 1
                End With
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Diag(nr)
                addProgress()
            Next
        Catch ex As Exception
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Inpatient procedures: each IOP row with an AN and an OPER code becomes an M_12_PROCEDURES
    ''' row linked by AN to importIPDT.
    ''' </summary>
    Private Sub ImportIOP()
        Dim hn As String = ""
        Dim dropfield As String = "DROP"
        Try
            NewProgress(1, "IOP", "")
            Dim i As Integer = Array.IndexOf(fileListUC, "IOP")
            Dim brF As String = Path.GetFileNameWithoutExtension(chkFileList(i))
            Dim tam2 As DataTable = importIPDT
            DAdbf = New OleDbDataAdapter("Select * from " & brF, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)
            ' The doctor column name differs between files, so any column whose upper-cased name
            ' starts with DROP is used; the last such column wins, and "DROP" is kept when none
            ' match.
            For j As Integer = 0 To DTdbf.Columns.Count - 1
                If DTdbf.Columns(j).ColumnName.ToUpper.StartsWith("DROP") Then
                    dropfield = DTdbf.Columns(j).ColumnName
                End If
            Next

            NewProgress(DTdbf.Rows.Count, "IOP", "")
            Dim tam As New M12DS.M_12_PROCEDURESDataTable
            Dim seq As Integer = 1
            For Each r As DataRow In DTdbf.Rows
                Dim nr As Object = tam.NewM_12_PROCEDURESRow

                hn = r("AN").ToString.Trim
                If hn = "" Then
                    addProgress()
                    Continue For
                End If
                With nr
                    .PROCC = r("OPER").ToString.Trim
                    If .PROCC = "" Then
                        addProgress()
                        Continue For
                    End If
                    'find parent IP
                    Dim ipRow As DataRow() = tam2.Select(String.Format("AN = '{0}'", hn))
                    If ipRow.Length = 0 Then
                        addProgress()
                        Continue For
                    End If
                    ' Every procedure is stored with SUBCLASS "1"; the source file's own type is
                    ' not read.
                    .SUBCLASS = "1"
                    .DRPROC = r(dropfield).ToString.Trim
                    .DATEIN = getDate(r("DATEIN"))
                    .TIMEIN = r("TIMEIN").ToString.Trim
                    .ID = ipRow(0).Item("ID")
                    ' As in ImportIDX, SEQ counts inserted rows across the whole file.
                    .SEQ = seq
                    seq += 1
                End With
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Proc(nr)
                addProgress()
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Referrals: rather than inserting rows, IRF marks the matching admissions in importIPDT and
    ''' then writes those marked rows back.
    ''' </summary>
    Private Sub ImportIRF()
        Dim hn As String = ""
        Try
            NewProgress(1, "IRF", "")
            Dim tam2 As DataTable = importIPDT
            Dim i As Integer = Array.IndexOf(fileListUC, "IRF")
            Dim brF As String = Path.GetFileNameWithoutExtension(chkFileList(i))
            DAdbf = New OleDbDataAdapter("Select * from " & brF, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            NewProgress(DTdbf.Rows.Count, "IRF", "")

            For Each r As DataRow In DTdbf.Rows
                hn = r("AN").ToString.Trim

                If hn = "" OrElse r("REFERTYPE").ToString.Trim = "" OrElse r("REFER").ToString.Trim = "" Then
                    addProgress()
                    Continue For
                End If
                'find parent IP
                Dim ipRows As DataRow() = tam2.Select(String.Format("AN='{0}'", hn))
                ' Every admission sharing the AN is flagged, not just the first.
                For Each ipRow As DataRow In ipRows
                    ipRow("REFER_STATUS") = "1"
                    ' REFERTYPE "1" fills the referring-in hospital and "2" the referring-out one;
                    ' any other value only sets the flag.
                    If r("REFERTYPE").ToString.Trim = "1" Then
                        ipRow("HMAIN_REFER_IN") = r("REFER").ToString.Trim
                    ElseIf r("REFERTYPE").ToString.Trim = "2" Then
                        ipRow("HMAIN_REFER_OUT") = r("REFER").ToString.Trim
                    End If
                Next
            Next

            ' Picks every row in importIPDT flagged "1", so progress here counts updated
            ' admissions rather than IRF rows.
            Dim rIp2 As DataRow() = tam2.Select("REFER_STATUS = '1'")
            For Each rip As DataRow In rIp2
                clsBusinessEntity.Lc_BusinessEntity.Update_M12Ref(rip)
                addProgress()
            Next

        Catch ex As Exception
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Outpatient visits: joins the OPD file with the patient (PAT) and insurance (INS) files and
    ''' inserts one M_12_REGISTERDATA row per usable visit. These rows are the parents that
    ''' ImportODX matches against.
    ''' </summary>
    Private Sub ImportOPD()

        ' Visits are stored with person type "1", or "3" when imORF is set.
        Dim PERSON_TYPE As String = "1"
        If imORF Then
            PERSON_TYPE = "3"
        End If

        Try
            NewProgress(1, "OPD", "")

            Dim j As Integer = Array.IndexOf(fileListUC, "OPD")
            Dim prF As String = Path.GetFileNameWithoutExtension(chkFileList(j))
            Dim i As Integer = Array.IndexOf(fileListUC, "PAT")
            Dim brF As String = Path.GetFileNameWithoutExtension(chkFileList(i))
            i = Array.IndexOf(fileListUC, "INS")
            Dim ssF As String = Path.GetFileNameWithoutExtension(chkFileList(i))

            Dim cmdcount As New OleDbCommand("Select count(0) from " & prF, CNdbf)
            ' opdcount holds the raw OPD row count before any right filter is applied.
            opdcount = CInt(cmdcount.ExecuteScalar)

            Dim sSQL As String = "Select * from (" & prF & " O LEFT JOIN " & brF & " P ON O.HN = P.HN) LEFT JOIN " & ssF & " S ON (O.HN = S.HN) "
            ' With seqIns, insurance rows must match on visit SEQ as well as HN, so a patient with
            ' several INS rows does not multiply visits.
            If seqIns Then
                sSQL = "Select * from (" & prF & " O LEFT JOIN " & brF & " P ON O.HN = P.HN) LEFT JOIN " & ssF & " S ON (O.HN = S.HN AND O.SEQ=S.SEQ)"
            End If
            If SelectedRight <> "ALL" Then
                ' A single chosen right is passed as a positional OleDb parameter; for "ALL" the
                ' clause in sqlMainincl is appended instead.
                sSQL &= " WHERE S.INSCL = ? "
            Else
                sSQL &= sqlMainincl
            End If
            DAdbf = New OleDbDataAdapter(sSQL, CNdbf)
            If SelectedRight <> "ALL" Then
                DAdbf.SelectCommand.Parameters.AddWithValue("INSCL", SelectedRight)
            End If
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            NewProgress(DTdbf.Rows.Count, "OPD", "")
            Dim strField(DTdbf.Columns.Count - 1) As String
            Dim person_idField As String = "PERSON_ID", NAMEPAT_Field As String = "NAMEPAT",
              have_NAMEPAT As Boolean = False, have_TIMEOPD As Boolean = False, have_IDTYPE As Boolean = False, have_NEWIDTYPE As Boolean = False, have_UUC As Boolean = False
            ' The join can return table-prefixed column names, so each name is upper-cased and
            ' classified; the first matching branch wins for each column.
            For fnum As Integer = 0 To DTdbf.Columns.Count - 1
                strField(fnum) = DTdbf.Columns(fnum).ColumnName.ToUpper()
                If strField(fnum).StartsWith(" PERSON") Or strField(fnum).Substring(2).StartsWith("PERSON") Then
                    ' A prefixed name such as "P.PERSON_ID" has its two-character prefix replaced
                    ' by "P.", giving "P.PERSON_ID" as the column read for PID.
                    If strField(fnum).Substring(2).StartsWith("PERSON") Then
                        person_idField = "P." & strField(fnum).Substring(2, strField(fnum).Length - 2)
                    Else
                        person_idField = strField(fnum)
                    End If

                ElseIf strField(fnum).StartsWith("P.NAME") Or strField(fnum).StartsWith("NAME") Then
                    NAMEPAT_Field = strField(fnum)
                    have_NAMEPAT = True
                ElseIf strField(fnum).StartsWith("SEQ") Or strField(fnum).StartsWith("O.SEQ") Then
                    haveSEQ = True

                ElseIf strField(fnum).StartsWith("TITLE") Then
                    ' A TITLE column marks the newer layout with separate TITLE, FNAME and LNAME
                    ' fields instead of one NAMEPAT field.
                    have_NEWIDTYPE = True
                ElseIf strField(fnum) = "TIMEOPD" Then
                    have_TIMEOPD = True
                ElseIf strField(fnum) = "IDTYPE" Then
                    ' An IDTYPE column found at position 0 is not treated as present.
                    have_IDTYPE = If(fnum = 0, False, True)
                ElseIf strField(fnum) = "UUC" Then
                    have_UUC = True
                End If
            Next

            ' Adding these columns when absent lets the later reads return an empty string instead
            ' of failing.
            If Not DTdbf.Columns.Contains("PERMITNO") Then DTdbf.Columns.Add("PERMITNO")
            If Not DTdbf.Columns.Contains("HTYPE") Then DTdbf.Columns.Add("HTYPE")
            Dim tam As New M12DS.M_12_REGISTERDATADataTable
            For Each r As DataRow In DTdbf.Rows
                Dim nr As Object = tam.NewM_12_REGISTERDATARow
                With nr
                    .PERSON_TYPE = PERSON_TYPE
                    .HN = r("HN").ToString.Trim
                    ' A visit with no HN or no usable DATEOPD is skipped.
                    If .HN = "" Then
                        addProgress()
                        Continue For
                    End If
                    .SEQ = r("SEQ").ToString.Trim
                    .DATEADM = getDate(r("DATEOPD"))
                    If .DATEADM = "" Then
                        addProgress()
                        Continue For
                    End If

                    'Exists check
                    Dim datakey As String = ClsBusiness.Lc_Business.CheckDup12File(nr)
                    If datakey IsNot Nothing Then
                        If imDup Then
                            clsBusinessEntity.Lc_BusinessEntity.DeleteM12Data(datakey, True)
                        Else
                            addProgress()
                            Continue For
                        End If
                    End If

                    If have_TIMEOPD = True Then .TIMEADM = r("TIMEOPD").ToString.Trim
                    ' A missing or blank visit time is stored as "0000".
                    If .TIMEADM = "" Then .TIMEADM = "0000"

                    If have_IDTYPE = True Then
                        .IDTYPE = r("IDTYPE").ToString.Trim
                        ' An IDTYPE containing none of the characters in idtypelist falls back to
                        ' "1".
                        If .IDTYPE.IndexOfAny(idtypelist) = -1 Then
                            .IDTYPE = "1"
                        End If
                    End If

                    .PID = r(person_idField).ToString.Trim

                    If have_NEWIDTYPE Then
                        .TITLE = clsFunction.CleanInvalidUTF8Chars(r("TITLE").ToString.Trim)
                        .FNAME = clsFunction.CleanInvalidUTF8Chars(r("FNAME").ToString.Trim)
                        .LNAME = clsFunction.CleanInvalidUTF8Chars(r("LNAME").ToString.Trim)
                    Else
                        If have_NAMEPAT Then
                            .NAMEPAT = r(NAMEPAT_Field).ToString.Trim
                        End If
                    End If
                    .DOB = getDate(r("DOB"))
                    .SEX = r("SEX").ToString.Trim
                    .MARRY_STATUS = r("MARRIAGE").ToString.Trim
                    .NATIONS = r("NATION").ToString.Trim
                    .OCCUPA = r("OCCUPA").ToString.Trim

                    .HMAIN = r("HOSPMAIN").ToString.Trim
                    .INSCL = r("INSCL").ToString.Trim
                    ' For LGO and OFC rights the main hospital is cleared.
                    If .INSCL = "LGO" Or .INSCL = "OFC" Then .HMAIN = ""

                    ' UUC defaults to "1" unless the file supplies its own column.
                    .UUC = "1"
                    If have_UUC Then
                        .UUC = r("UUC").ToString.Trim
                    End If
                    'M_12_ORFS
                    .PERMITNO = r("PERMITNO").ToString.Trim
                    .HTYPE = r("HTYPE").ToString.Trim
                    ' IMPORTKEY tags every row inserted by this run.
                    .IMPORTKEY = importkey

                End With
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Register(nr)
                addProgress()
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Outpatient diagnoses: each ODX row is linked to the visit in importOPDT with the same HN,
    ''' SEQ and admission date.
    ''' </summary>
    Private Sub ImportODX()
        'Import ODX
        Dim hn As String = ""
        Dim seq As String = ""
        Dim dx_date As String = ""
        Try
            Dim i As Integer = 1
            NewProgress(1, "ODX", "")
            Dim j As Integer = Array.IndexOf(fileListUC, "ODX")
            Dim tam2 As DataTable = importOPDT
            Dim brF As String = Path.GetFileNameWithoutExtension(chkFileList(j))
            DAdbf = New OleDbDataAdapter("Select * from " & brF, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            NewProgress(DTdbf.Rows.Count, "ODX", "")
            Dim tam As New M12DS.M_12_DIAGNOSISDataTable
            For Each R As DataRow In DTdbf.Rows
                Dim nr As Object = tam.NewM_12_DIAGNOSISRow

                hn = R("HN").ToString.Trim
                ' Without a SEQ column in the OPD join, seq stays empty, so the lookup below
                ' matches only visits whose SEQ is empty.
                If haveSEQ Then
                    seq = R("SEQ").ToString.Trim
                End If
                ' The date goes through the same getDate as DATEADM in ImportOPD, so the two
                ' compare as equal strings; an empty result skips the row.
                dx_date = getDate(R("DATEDX"))
                If dx_date = "" Or hn = "" Then
                    addProgress()
                    Continue For
                End If
                With nr
                    .DIAG = R("DIAG").ToString.Trim
                    .SUBCLASS = R("DXTYPE").ToString.Trim
                    .DRDX = R("DRDX").ToString.Trim
                End With
                If nr.DIAG = "" OrElse nr.SUBCLASS = "" Then
                    addProgress()
                    Continue For
                End If
                'find parent OP
                Dim opRow As DataRow() = tam2.Select(String.Format("HN = '{0}' and SEQ ='{1}' and DATEADM = '{2}'", hn, seq, dx_date))
                If opRow.Length = 0 Then
                    addProgress()
                    Continue For
                End If
                ' Only the first matching visit receives the diagnosis.
                nr.ID = opRow(0).Item("ID")
                'Add Diag
                nr.SEQ = i
                ' i numbers inserted diagnoses across the whole file, starting at 1.
                i += 1

                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Diag(nr)
                addProgress()
            Next
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

End Class
