' Checks and imports the hospital's 12-file DBF export for the claim register, working over the
' shared OleDb connection `CNdbf` and the form's file list. `prevalidate` runs the first pass over
' the IPD and OPD files. It counts duplicates, missing keys and unknown or mismatched insurance
' rights, and finds records already in `m_12_registerdata`. It then hands the error tables and the
' remaining candidate keys to `frmPrevalidate12File` for the user to confirm. `ImportIPD` then
' reads the joined IPD, patient and insurance rows, maps each onto an `M_12_REGISTERDATARow` and
' inserts it, skipping or replacing existing records depending on `imDup`.
Imports System.Data.OleDb
Imports System.IO
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity.M12DS

Partial Public Class frmImport12File
    Inherits Form

    ''' <summary>
    ''' Escapes a value for a quoted SQL literal by doubling backslashes and single quotes, so
    ''' "O'Dea\x" becomes "O''Dea\\x". Both duplicate lookups against `m_12_registerdata` use it.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Each error row holds a reason label, a count and an SQL statement that lists the offending
    ''' DBF rows. That statement is empty where no drill-down applies.
    ''' </summary>
    Private Function prevalidate() As String
        Dim dtError As New DataTable
        dtError.Columns.Add("สาเหตุ")
        dtError.Columns.Add("จำนวน")
        dtError.Columns.Add("sql")

        ' Clone copies only the three columns, so the OPD errors get a separate table with the
        ' same layout.
        Dim dtErrorOPD As DataTable = dtError.Clone

        Dim dtIPD As New DataTable 'success -> insert temp
        Dim dtOPD As New DataTable 'success -> insert temp

        Dim dupIpdCount As Integer = 0
        Dim noIns As Integer = 0
        Dim otherIns As Integer = 0

        Dim dupIPD12 As New Dictionary(Of String, Object)
        Dim dupOPD12 As New Dictionary(Of String, Object)

        Dim cm As OleDbCommand
        Dim dr As Object
        ' -1 marks a section that was not checked, because the import flag or the file was absent.
        ' The preview form receives these values as they stand.
        Dim ipdFileCount As Integer = -1
        Dim opdFileCount As Integer = -1

        Dim sql As String = ""

        ' The PAT and INS files are needed by both the IPD and OPD joins, so their table names are
        ' resolved up front.
        Dim IPD_main As String = Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "PAT")))
        Dim IPD_ins As String = Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "INS")))
        Dim hn_notfound As New Hashtable

        If imIPD And Array.IndexOf(fileListUC, "IPD") <> -1 Then
            'check ข้อมูลซ้ำ
            Dim IPD_file As String = Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "IPD")))
            cm = New OleDbCommand(String.Format("select count(0) from {0} ", IPD_file), CNdbf)
            ipdFileCount = clsFunction.CastInt(cm.ExecuteScalar)

            ' Each AN that appears n times adds n-1. An AN present three times and another present
            ' twice give 2+1 = 3 surplus rows.
            cm = New OleDbCommand(String.Format("SELECT SUM(x) FROM (select COUNT(0)-1 as x from {0} group by an having count(0)>1) as a ", IPD_file), CNdbf)
            dtError.Rows.Add("ipd ข้อมูลซ้ำ", clsFunction.CastInt(cm.ExecuteScalar.ToString), String.Format("select an,count(0) as จำนวน from {0} group by an having count(0)>1", IPD_file))

            'check ไม่มี HN,AN 
            sql = String.Format("select count(0) from {0} where an is null or empty(an) or hn is null or empty(hn)", IPD_file)
            cm = New OleDbCommand(sql, CNdbf)
            dr = cm.ExecuteScalar
            ' The drill-down query is the count query with `count(0)` swapped for `*`, so it
            ' returns the same rows in full.
            dtError.Rows.Add("ข้อมูล ipd ไม่มี HN,AN ", dr, sql.Replace("count(0)", "*"))

            'check ซ้ำกับที่เคยนำเข้าหรือไม่
            'check ไม่มีข้อมูลสิทธิ
            sql = String.Format("select distinct i.an,s.inscl,p.person_id from ({0} i left join {1} s on i.hn=s.hn) left join {2} p on i.hn=p.hn ", IPD_file, IPD_ins, IPD_main)
            If anIns Then
                ' With `anIns` set, insurance rows match on AN as well as HN. A patient with
                ' several admissions then gets the right of each admission rather than every INS
                ' row for the HN.
                sql = String.Format("select distinct i.an,s.inscl,p.person_id from ({0} i left join {1} s on i.hn=s.hn and i.an = s.an) left join {2} p on i.hn=p.hn ", IPD_file, IPD_ins, IPD_main)
            End If
            DAdbf = New OleDbDataAdapter(sql, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            Dim noPID As Integer = 0
            For Each dtr As DataRow In DTdbf.Rows
                If Not imDup Then
                    ' Runs one register lookup per distinct AN. An AN already imported is stored
                    ' in `dupIPD12`, which serves as a set because only its keys are read.
                    dr = ClsBusiness.Lc_Business.ExecuteValue(String.Format("select count(0) from m_12_registerdata where an='{0}'", SqlText(dtr("AN").ToString.Trim)))
                    dupIpdCount = dupIpdCount + 1
                    If clsFunction.CastInt(dr) > 0 Then
                        dupIPD12(dtr("AN").ToString.Trim) = Nothing
                    End If
                End If

                Dim pid As String = dtr("PERSON_ID").ToString.Trim
                If pid <> "" And Not IsNumeric(pid) Then
                    noPID += 1
                End If

                ' An INS row with no match comes back as DBNull, which ToString turns into "".
                ' That is not in `maininsclArr`, so such a row counts as having no right.
                If Array.IndexOf(maininsclArr, dtr("INSCL").ToString.Trim) = -1 Then
                    noIns = noIns + 1
                Else
                    ' A row is counted here only when its right is a known one that differs from
                    ' the selected one. The "ALL" choice never counts.
                    If cboInscl.Right_id <> "ALL" And dtr("INSCL").ToString.Trim <> cboInscl.Right_id Then
                        otherIns = otherIns + 1
                    End If
                End If
            Next
            If Not imDup Then
                dtError.Rows.Add("ipd ข้อมูลซ้ำกับที่เคยนำเข้าแล้ว", dupIPD12.Count, "")
            End If
            dtError.Rows.Add("ipd ไม่มีข้อมูลสิทธิหรือสิทธิไม่ถูกต้อง", noIns, sql & " where s.inscl is null or s.inscl not in ('UCS','OFC','SSS','LGO','SSI','NHS')")
            If otherIns > 0 Then
                dtError.Rows.Add("ipd ข้อมูลสิทธิไม่ใช่ " & cboInscl.Right_id, otherIns, String.Format("{0} where s.inscl <> '{1}' ", sql, cboInscl.Right_id))
            End If

            ' Builds the candidate AN list with the same joins but filtered to the chosen right,
            ' or to `sqlMainincl` for "ALL". The preview form receives this list as what would be
            ' imported.
            Dim dupIPDsql As String = "Select distinct i.an from (" & IPD_file & " I  LEFT JOIN " & IPD_main & " P ON I.HN = P.HN) LEFT JOIN " & IPD_ins & " S ON I.HN = S.HN"
            If anIns Then
                dupIPDsql = "Select distinct i.an from (" & IPD_file & " I  LEFT JOIN " & IPD_main & " P ON I.HN = P.HN) LEFT JOIN " & IPD_ins & " S ON I.HN = S.HN and I.AN = S.AN"
            End If
            If cboInscl.Right_id <> "ALL" Then
                dupIPDsql &= String.Format(" WHERE S.INSCL = '{0}' ", cboInscl.Right_id)
            Else
                dupIPDsql &= sqlMainincl
            End If
            DAdbf = New OleDbDataAdapter(dupIPDsql, CNdbf)
            DAdbf.Fill(dtIPD)

            'Remove Dup From Table
            For Each dr1 As DataRow In dtIPD.Rows
                ' Rows freshly filled are Unchanged, so Delete only marks them Deleted and leaves
                ' them in the collection. The For Each is therefore not disturbed. Only ANs
                ' already in the register are marked.
                If dupIPD12.ContainsKey(dr1("AN").ToString.Trim) Then
                    dr1.Delete()
                End If
            Next
        End If

        If (imOPD Or imORF) And Array.IndexOf(fileListUC, "OPD") <> -1 Then
            Dim OPD_file As String = Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "OPD")))

            ' OPD records are looked up in the register under person type "1", or "3" when `imORF`
            ' is set, so each import mode checks for duplicates only within its own type.
            Dim person_opd_type As Object = "1"
            If imORF Then
                person_opd_type = "3"
            End If
            'check ข้อมูลซ้ำ
            cm = New OleDbCommand(String.Format("select count(0) from {0} ", OPD_file), CNdbf)
            opdFileCount = clsFunction.CastInt(cm.ExecuteScalar)

            ' Duplicates are keyed on HN, DATEOPD and SEQ together, with the same n-1 surplus
            ' count as the IPD check.
            cm = New OleDbCommand(String.Format("SELECT SUM(x) FROM (select COUNT(0)-1 as x from {0} group by hn,dateopd,seq having count(0)>1) as a ", OPD_file), CNdbf)
            dtErrorOPD.Rows.Add("opd ข้อมูลซ้ำ", clsFunction.CastInt(cm.ExecuteScalar.ToString), String.Format("select hn,dateopd,seq,count(0) as จำนวน from {0} group by hn,dateopd,seq having count(0)>1", OPD_file))

            Dim hn As Integer = 0
            'check ซ้ำกับที่เคยนำเข้าหรือไม่
            'check ไม่มี HN,DATEOPD 
            dupIpdCount = 0
            noIns = 0
            otherIns = 0
            sql = String.Format("select distinct i.hn,i.dateopd,i.seq,s.inscl,p.person_id from ({0} i left join {1} s on i.hn=s.hn) left join {2} p on i.hn=p.hn ", OPD_file, IPD_ins, IPD_main)
            If seqIns Then
                ' With `seqIns` set, insurance rows match on SEQ as well as HN, so each visit gets
                ' its own right.
                sql = String.Format("select distinct i.hn,i.dateopd,i.seq,s.inscl,p.person_id from ({0} i left join {1} s on i.hn=s.hn and i.seq=s.seq) left join {2} p on i.hn=p.hn ", OPD_file, IPD_ins, IPD_main)
            End If
            DAdbf = New OleDbDataAdapter(sql, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            Dim noPID As Integer = 0
            For Each dtr As DataRow In DTdbf.Rows
                Dim dateopd As String = getDate(dtr("DATEOPD"))
                ' A visit counts as missing its key when `getDate` yields "" for the date or HN is
                ' blank.
                If dateopd = "" Or dtr("HN").ToString.Trim = "" Then
                    hn = hn + 1
                End If
                If Not imDup Then
                    ' The register stores the visit date in DATEADM, so the converted date is
                    ' compared against that column.
                    dr = ClsBusiness.Lc_Business.ExecuteValue(String.Format("select count(0) from m_12_registerdata where hn='{0}' and dateadm='{1}' and seq='{2}' and person_type='{3}'", SqlText(dtr("HN").ToString.Trim), SqlText(dateopd), SqlText(dtr("SEQ").ToString.Trim), person_opd_type))
                    dupIpdCount = dupIpdCount + 1
                    If clsFunction.CastInt(dr) > 0 Then
                        ' The key joins HN, the raw DATEOPD text and SEQ with no separator. The
                        ' removal loop below builds the same form, so both use identical keys.
                        dupOPD12(dtr("HN").ToString.Trim & dtr("dateopd").ToString.Trim & dtr("SEQ").ToString.Trim) = Nothing
                    End If
                End If

                Dim pid As String = dtr("PERSON_ID").ToString.Trim
                If pid <> "" And Not IsNumeric(pid) Then
                    noPID += 1
                End If

                If Array.IndexOf(maininsclArr, dtr("INSCL").ToString.Trim) = -1 Then
                    noIns = noIns + 1
                Else
                    If cboInscl.Right_id <> "ALL" And dtr("INSCL").ToString.Trim <> cboInscl.Right_id Then
                        otherIns = otherIns + 1
                    End If
                End If
            Next
            dtErrorOPD.Rows.Add("ข้อมูล opd ไม่มี HN,DATEOPD", hn, sql & " where i.hn is null or empty(i.dateopd)")
            If Not imDup Then
                dtErrorOPD.Rows.Add("opd ข้อมูลซ้ำกับที่เคยนำเข้าแล้ว", dupOPD12.Count, "")
            End If

            dtErrorOPD.Rows.Add("opd ไม่มีข้อมูลสิทธิหรือสิทธิไม่ถูกต้อง", noIns, sql & " where s.inscl is null or s.inscl not in ('UCS','OFC','SSS','LGO','SSI','NHS')")
            If otherIns > 0 Then
                dtErrorOPD.Rows.Add("opd ข้อมูลสิทธิไม่ใช่ " & cboInscl.Right_id, otherIns, String.Format("{0} where s.inscl <> '{1}' ", sql, cboInscl.Right_id))
            End If
            Dim dupOPDsql As String = "Select distinct i.hn,i.dateopd,i.seq from (" & OPD_file & " I  LEFT JOIN " & IPD_main & " P ON I.HN = P.HN) LEFT JOIN " & IPD_ins & " S ON (I.HN = S.HN )"
            If seqIns Then
                dupOPDsql = "Select distinct i.hn,i.dateopd,i.seq from (" & OPD_file & " I  LEFT JOIN " & IPD_main & " P ON I.HN = P.HN) LEFT JOIN " & IPD_ins & " S ON (I.HN = S.HN AND I.SEQ=S.SEQ)"
            End If
            If cboInscl.Right_id <> "ALL" Then
                dupOPDsql &= String.Format(" WHERE S.INSCL = '{0}' ", cboInscl.Right_id)
            Else
                dupOPDsql &= sqlMainincl
            End If
            ' Rows with an empty DATEOPD are left out of the candidates, the same rows counted
            ' above as missing a key.
            dupOPDsql &= " and not empty(i.dateopd) "
            DAdbf = New OleDbDataAdapter(dupOPDsql, CNdbf)
            DAdbf.Fill(dtOPD)
            'Remove Dup From Table
            For Each dr1 As DataRow In dtOPD.Rows
                If dupOPD12.ContainsKey(dr1("HN").ToString.Trim & dr1("dateopd").ToString.Trim & dr1("SEQ").ToString.Trim) Then
                    dr1.Delete()
                End If
            Next
        End If

        ' The preview form shows the file counts, candidate tables and error tables. The import
        ' goes ahead only when the user closes it with Yes.
        Dim fpv As New frmPrevalidate12File(CNdbf, ipdFileCount, dtIPD, dtError, opdFileCount, dtOPD, dtErrorOPD)
        If fpv.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
            Return True
        End If
        Return False
    End Function

    Private Sub ImportIPD()
        ' "2" is the person type for inpatient rows in the register, next to "1" and "3" used for
        ' OPD.
        Dim opd_hn As String = "2"
        Dim colID As String = "PERSON_ID"
        Dim colNAMEPAT As String = "NAMEPAT"
        Dim colADMWT As String = "ADM_W"
        Dim hasName As Boolean = False
        Dim hasTitle As Boolean = False
        Dim hasIdType As Boolean = False
        Dim hasUuc As Boolean = False
        Try
            NewProgress(1, "IPD", "")
            Dim IPD_file As String = Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "IPD")))
            Dim IPD_main As String = Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "PAT")))
            Dim IPD_ins As String = Path.GetFileNameWithoutExtension(chkFileList(Array.IndexOf(fileListUC, "INS")))

            ' `ipdCount` holds the raw file row count, before any filtering by right.
            Dim dr As OleDbCommand = New OleDbCommand("Select count(0) from " & IPD_file, CNdbf)
            ipdCount = CInt(dr.ExecuteScalar)
            Dim sql As String = "Select * from (" & IPD_file & " I  LEFT JOIN " & IPD_main & " P ON I.HN = P.HN) LEFT JOIN " & IPD_ins & " S ON I.HN = S.HN "
            If anIns Then
                sql = "Select * from (" & IPD_file & " I  LEFT JOIN " & IPD_main & " P ON I.HN = P.HN) LEFT JOIN " & IPD_ins & " S ON I.HN = S.HN AND I.AN = S.AN "
            End If
            If SelectedRight <> "ALL" Then
                sql &= String.Format(" WHERE S.INSCL = '{0}' ", SelectedRight)
            Else
                sql &= sqlMainincl
            End If

            DAdbf = New OleDbDataAdapter(sql, CNdbf)
            DTdbf = New DataTable
            DAdbf.Fill(DTdbf)

            Dim columnname(DTdbf.Columns.Count - 1) As String
            For i As Integer = 0 To DTdbf.Columns.Count - 1
                Debug.WriteLine(DTdbf.Columns(i).ColumnName)
                columnname(i) = DTdbf.Columns(i).ColumnName.ToUpper
                ' Column names from the joined tables may carry a prefix. Skipping the first two
                ' characters lets a name such as "P.PERSON_ID" also be taken as the ID column.
                If columnname(i).StartsWith("PERSON") Or columnname(i).Substring(2).StartsWith("PERSON") Then
                    colID = columnname(i)
                ElseIf columnname(i).StartsWith("ADMWT") Then
                    colADMWT = columnname(i)
                ElseIf columnname(i).StartsWith("P.NAME") Or columnname(i).StartsWith("NAME") Then
                    colNAMEPAT = columnname(i)
                    hasName = True
                ElseIf columnname(i).StartsWith("TITLE") Then
                    hasTitle = True
                ElseIf columnname(i) = "IDTYPE" Then
                    hasIdType = True
                ElseIf columnname(i) = "UUC" Then
                    hasUuc = True
                End If
            Next

            ' PERMITNO, HTYPE and SVCTYPE are added when the export lacks them. The reads further
            ' down then get DBNull, which ToString turns into "", instead of failing on an unknown
            ' column.
            If Not DTdbf.Columns.Contains("PERMITNO") Then
                DTdbf.Columns.Add("PERMITNO")
            End If
            If Not DTdbf.Columns.Contains("HTYPE") Then
                DTdbf.Columns.Add("HTYPE")
            End If
            If Not DTdbf.Columns.Contains("SVCTYPE") Then
                DTdbf.Columns.Add("SVCTYPE")
            End If
            ' Resets the progress bar to the filtered row count. Every row then advances it once,
            ' whether it is imported or skipped.
            NewProgress(DTdbf.Rows.Count, "IPD", "")

            Dim registerTable As New M12DS.M_12_REGISTERDATADataTable()
            For Each dtr As DataRow In DTdbf.Rows

                Dim Rows As M_12_REGISTERDATARow = registerTable.NewM_12_REGISTERDATARow
                Rows.HN = dtr("HN").ToString.Trim
                Rows.AN = dtr("AN").ToString.Trim
                Rows.PERSON_TYPE = opd_hn
                ' A row with no HN or AN can't be keyed, so it is skipped.
                If Rows.HN = "" OrElse Rows.AN = "" Then
                    addProgress()
                    Continue For
                End If
                ' When the record already exists, `imDup` decides what happens: the old record is
                ' deleted and this row re-inserted, or this row is skipped.
                Dim oldRows As String = ClsBusiness.Lc_Business.CheckDup12File(Rows)
                If oldRows IsNot Nothing Then
                    If imDup Then
                        'Delete 
                        clsBusinessEntity.Lc_BusinessEntity.DeleteM12Data(oldRows, True)
                    Else
                        addProgress()
                        Continue For
                    End If
                End If
                Rows.TIMEADM = dtr("TIMEADM").ToString.Trim
                Rows.DATEADM = getDate(dtr("DATEADM"))
                Rows.DATEDSC = getDate(dtr("DATEDSC"))
                Rows.TIMEDSC = dtr("TIMEDSC").ToString.Trim
                If hasIdType Then
                    Rows.IDTYPE = dtr("IDTYPE").ToString.Trim
                    ' IDTYPE is kept only if it contains at least one character from `idtypelist`.
                    ' Otherwise it falls back to "1".
                    If Rows.IDTYPE.IndexOfAny(idtypelist) = -1 Then
                        Rows.IDTYPE = "1"
                    End If
                End If
                Rows.PID = dtr(colID).ToString.Trim
                ' Separate TITLE, FNAME and LNAME columns take priority over a single name column.
                ' The split name parts go through `CleanInvalidUTF8Chars`, while NAMEPAT is stored
                ' as it stands.
                If hasTitle Then
                    Rows.TITLE = clsFunction.CleanInvalidUTF8Chars(dtr("TITLE").ToString.Trim)
                    Rows.FNAME = clsFunction.CleanInvalidUTF8Chars(dtr("FNAME").ToString.Trim)
                    Rows.LNAME = clsFunction.CleanInvalidUTF8Chars(dtr("LNAME").ToString.Trim)
                ElseIf hasName Then
                    Rows.NAMEPAT = dtr(colNAMEPAT).ToString.Trim
                End If

                Rows.DOB = getDate(dtr("DOB"))
                Rows.SEX = dtr("SEX").ToString.Trim
                Rows.WEIGHT = dtr(colADMWT).ToString.Trim
                Rows.MARRY_STATUS = dtr("MARRIAGE").ToString.Trim
                Rows.NATIONS = dtr("NATION").ToString.Trim
                Rows.OCCUPA = dtr("OCCUPA").ToString.Trim
                Rows.HMAIN = dtr("HOSPMAIN").ToString.Trim
                Rows.INSCL = dtr("INSCL").ToString.Trim
                ' For LGO and OFC rights the main hospital code is cleared, whatever the file
                ' holds.
                If Rows.INSCL = "LGO" Or Rows.INSCL = "OFC" Then
                    Rows.HMAIN = ""
                End If
                ' UUC defaults to "1" unless the export has its own UUC column.
                Rows.UUC = "1"
                If hasUuc Then
                    Rows.UUC = dtr("UUC").ToString.Trim
                End If

                Rows.DISCHS = dtr("DISCHS").ToString.Trim
                Rows.DISCHT = dtr("DISCHT").ToString.Trim

                Rows.PERMITNO = dtr("PERMITNO").ToString.Trim
                Rows.HTYPE = dtr("HTYPE").ToString.Trim
                Rows.SVCTYPE = dtr("SVCTYPE").ToString.Trim

                ' Every inserted row carries the current `importkey`, which ties it to this import
                ' run.
                Rows.IMPORTKEY = importkey
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Register(Rows)
                addProgress()
            Next
        Catch ex As Exception
            ' Rethrowing keeps the original stack trace and leaves error handling to the caller.
            ' Rows already inserted stay inserted.
            Throw
        End Try
    End Sub

End Class
