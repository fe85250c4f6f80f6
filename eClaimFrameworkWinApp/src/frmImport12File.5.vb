' Imports DBF tables into M_12 records: procedures (OOP), referrals (ORF), charge totals (CHT),
' itemised charges (CHA), accident/emergency data (AER) and extra drugs or devices (ADP). Each
' routine finds its file by the position of its code in fileListUC, reads the same position in
' chkFileList, and loads the whole table through CNdbf into the shared DAdbf and DTdbf fields.
' Each source row is then matched to an already imported visit, an outpatient row in importOPDT by
' HN, SEQ and DATEADM or an inpatient row in importIPDT by AN. The matched row's ID is written
' through clsBusinessEntity.Lc_BusinessEntity. Rows with no match are skipped, so the visit tables
' and haveSEQ must be filled before these run, and any exception is rethrown to the caller.
Imports System.IO
Imports System.Text.RegularExpressions
Imports _eClaim.Framework.Common.ExtensionMethod
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock
Imports _eClaim.Framework.BusinessEntity
Imports DRG.clsDRG
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity.T12DS
Imports _eClaim.Framework.BusinessEntity.M12DS
Imports _eClaim.Framework.BusinessEntity.GS12DS

Partial Public Class frmImport12File
    Inherits System.Windows.Forms.Form

    Private Sub ImportOOP()
        ' DRHPROC starts as "DROP" and is replaced by the real column name when a column starting
        ' with DROP is found, so the column can carry a suffix.
        Dim HN As String = "", SEQ As String = "", DATEOPD As String = "", DRHPROC As String = "DROP"
        Dim haveTime As Boolean = False
        Try
            ' The one-step progress is shown while the file loads. The index found in fileListUC
            ' picks the path in chkFileList, so both arrays must list files in the same order.
            NewProgress(1, "OOP", "") : Dim i As Integer = Array.IndexOf(fileListUC, "OOP")
            Dim DTOOP_DATA As DataTable = importOPDT
            ' The table name is the file name without its extension. For example, a path ending in
            ' OOP.dbf gives "Select * from OOP".
            DAdbf = New OleDb.OleDbDataAdapter("Select * from " & IO.Path.GetFileNameWithoutExtension(chkFileList(i)), CNdbf)
            DTdbf = New DataTable : DAdbf.Fill(DTdbf)
            For j As Integer = 0 To DTdbf.Columns.Count - 1
                ' The match ignores case. If several columns start with DROP, the last one read
                ' wins.
                If DTdbf.Columns(j).ColumnName.ToUpper.StartsWith("DROP") Then
                    DRHPROC = DTdbf.Columns(j).ColumnName
                ElseIf DTdbf.Columns(j).ColumnName.ToUpper = "TIME" Then
                    haveTime = True
                End If
            Next
            ' The progress is resized to the row count. Every path through the loop calls
            ' addProgress once, so the bar ends full.
            NewProgress(DTdbf.Rows.Count, "OOP", "")
            ' Row_i numbers inserted procedures 1, 2, 3… across the whole file, not per visit.
            ' Skipped rows do not use up a number.
            Dim dtProcedure As New M_12_PROCEDURESDataTable : Dim Row_i As Integer = 1
            For Each dr As DataRow In DTdbf.Rows
                Dim dr_ins As M_12_PROCEDURESRow = dtProcedure.NewM_12_PROCEDURESRow
                HN = dr("HN").ToString.Trim
                ' Without a SEQ column, SEQ stays "" and the lookup below matches visits whose SEQ
                ' is empty.
                If haveSEQ Then SEQ = dr("SEQ").ToString.Trim
                DATEOPD = getDate(dr("DATEOPD"))
                dr_ins.PROCC = dr("OPER").ToString.Trim
                ' A row needs a procedure code, an HN and a readable date, or it is counted and
                ' skipped.
                If dr_ins.PROCC = "" OrElse HN = "" Or DATEOPD = "" Then
                    addProgress() : Continue For
                End If
                dr_ins.DRPROC = dr(DRHPROC).ToString.Trim
                ' The visit date from OOP is compared with DATEADM of the outpatient table, and
                ' only the first matching visit's ID is used.
                Dim drs As DataRow() = DTOOP_DATA.Select(String.Format("HN = '{0}' and SEQ ='{1}' and DATEADM = '{2}'", HN, SEQ, DATEOPD))
                If drs.Length = 0 Then
                    addProgress() : Continue For
                Else
                    dr_ins.ID = drs(0)("ID")
                End If
                ' The procedure's SEQ is the running counter, not the SEQ read from the file.
                dr_ins.SEQ = Row_i
                Row_i = Row_i + 1
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Proc(dr_ins)
                addProgress()
            Next
        Catch ex As Exception
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Copies referral codes from ORF onto matching outpatient visits in memory, then writes every
    ''' marked visit in a second pass.
    ''' </summary>
    Private Sub ImportORF()
        Dim HN As String = "", SEQ As String = "", DATEOPD As String = ""
        Try
            NewProgress(1, "ORF", "")
            Dim DTOOP_DATA As DataTable = importOPDT
            Dim i As Integer = Array.IndexOf(fileListUC, "ORF") : Dim filePath As String = chkFileList(i) : Dim fName As String = IO.Path.GetFileNameWithoutExtension(filePath)
            DAdbf = New OleDb.OleDbDataAdapter("Select * from " & fName, CNdbf)
            DTdbf = New DataTable : DAdbf.Fill(DTdbf)
            NewProgress(DTdbf.Rows.Count, "ORF", "")
            For Each Row As DataRow In DTdbf.Rows
                HN = Row("HN").ToString.Trim
                DATEOPD = getDate(Row("DATEOPD"))
                If DATEOPD = "" Then
                    addProgress() : Continue For
                End If
                If haveSEQ Then SEQ = Row("SEQ").ToString.Trim
                ' Both the referral type and the hospital code must be present, or the row is
                ' skipped.
                If Row("REFERTYPE").ToString.Trim() = "" OrElse Row("REFER").ToString.Trim = "" Then
                    addProgress() : Continue For
                End If
                ' Unlike the other lookups here, HN goes through EscapeFilterValue before it is
                ' placed in the filter string.
                Dim Rows() As DataRow = DTOOP_DATA.Select(String.Format("HN='{0}' and dateadm='{1}' and seq='{2}'", HN.EscapeFilterValue, DATEOPD, SEQ))
                For j As Integer = 0 To Rows.Length - 1
                    Dim dr As DataRow = Rows(j)
                    ' Every matched visit is marked as referred. Type "1" stores the code as
                    ' refer-in and "2" as refer-out, while any other type only sets the mark.
                    dr("REFER_STATUS") = "1"
                    If Row("REFERTYPE").ToString = "1" Then
                        dr("HMAIN_REFER_IN") = Row("REFER").ToString.Trim
                    ElseIf Row("REFERTYPE").ToString = "2" Then
                        dr("HMAIN_REFER_OUT") = Row("REFER").ToString.Trim
                    End If
                Next
            Next
            ' Updates run after all ORF rows are applied, so a visit matched by both an in and an
            ' out referral is written once with both codes.
            Dim ADR As DataRow() = DTOOP_DATA.Select("REFER_STATUS = '1'")
            For Each Row As DataRow In ADR
                clsBusinessEntity.Lc_BusinessEntity.Update_M12Ref(Row)
                addProgress()
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the total and paid charge records of each visit listed in CHT.
    ''' </summary>
    Private Sub ImportCHT()
        Dim HN As String = "", AN As String = "", DATEAD As String = "", SEQ As String = ""
        Try
            NewProgress(1, "CHT", "") : Dim i As Integer = Array.IndexOf(fileListUC, "CHT") : Dim fName As String = IO.Path.GetFileNameWithoutExtension(chkFileList(i))
            DAdbf = New OleDb.OleDbDataAdapter("Select * from " & fName, CNdbf)
            DTdbf = New DataTable : DAdbf.Fill(DTdbf)
            NewProgress(DTdbf.Rows.Count, "CHT", "")
            Dim dtService As New M_12_SERVICEITEMDataTable
            For Each Row As DataRow In DTdbf.Rows
                Dim drService As M_12_SERVICEITEMRow = dtService.NewM_12_SERVICEITEMRow
                HN = Row("HN").ToString.Trim
                AN = Row("AN").ToString.Trim
                DATEAD = getDate(Row("DATE"))
                If haveSEQ Then SEQ = Row("SEQ").ToString.Trim
                Dim Dr As DataRow()
                ' An empty AN means an outpatient visit found by HN, date and SEQ. Otherwise the
                ' inpatient visit is found by HN and AN.
                If AN = "" Then
                    Dr = importOPDT.Select(String.Format("HN='{0}' and DATEADM='{1}' and SEQ='{2}' ", HN, DATEAD, SEQ))
                Else
                    Dr = importIPDT.Select(String.Format("HN='{0}' and AN = '{1}'", HN, AN))
                End If
                If Dr.Length = 0 Then
                    addProgress() : Continue For
                End If
                drService.ID = Dr(0)("ID")
                ' Existing charge records for the visit are deleted first, so importing the same
                ' file again does not duplicate them.
                clsBusinessEntity.Lc_BusinessEntity.Delete_M12CHT(drService)
                ' One row object is reused for both inserts. The total goes in as item "TT", then
                ' the ID is kept and the amount and item change for "PD".
                drService.CHRGITEM = "TT"
                drService.AMOUNT = Row("TOTAL").ToString.Trim
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Sev(drService)
                drService.AMOUNT = Row("PAID").ToString.Trim
                ' The paid amount is compared as trimmed text. TOTAL 500 with PAID "0" gives only
                ' a TT record, while "0.00" is not equal to "0" and still inserts PD.
                If drService.AMOUNT <> "0" Then
                    drService.CHRGITEM = "PD"
                    clsBusinessEntity.Lc_BusinessEntity.Insert_M12Sev(drService)
                End If
                addProgress()
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Imports itemised charges from CHA, summed per charge item, and looks up the visit only when
    ''' the visit keys change between rows.
    ''' </summary>
    Private Sub ImportCHA()
        Dim HN As String = "", AN As String = "", DATEAD As String = "", SEQ As String = ""

        Try
            NewProgress(1, "CHA", "") : Dim i As Integer = Array.IndexOf(fileListUC, "CHA") : Dim fName As String = IO.Path.GetFileNameWithoutExtension(chkFileList(i))
            ' Outpatient rows, with an empty or null AN, are summed per HN, date, item and SEQ.
            ' Inpatient rows are summed per HN, AN and item, with an empty date from CTOD('') and
            ' an empty SEQ. For example, two rows for one AN and item 1 of 100 and 50 become one
            ' row of 150.
            DAdbf = New OleDb.OleDbDataAdapter("Select HN,AN,Date,CHRGITEM,SUM(AMOUNT) AMOUNT,SEQ from " & fName & " WHERE empty(an) Or ISNULL(an) " & _
                                               "group by HN,AN,Date,CHRGITEM,SEQ " & _
                                               vbCrLf & "UNION ALL Select HN,AN,CTOD(''),CHRGITEM,SUM(AMOUNT) AMOUNT,'' from " & fName & " WHERE not empty(an) and not isnull(an) group by HN,AN,CHRGITEM", CNdbf)
            DTdbf = New DataTable : DAdbf.Fill(DTdbf)
            ' Dr and dr_Filter live across loop passes and hold the last lookup result and the
            ' previous source row.
            Dim Dr As DataRow() = Nothing : Dim dr_Filter As DataRow = Nothing
            NewProgress(DTdbf.Rows.Count, "CHA", "")
            Dim dtService As New M_12_SERVICEITEMDataTable
            For Each Row As DataRow In DTdbf.Rows
                Dim drService As M_12_SERVICEITEMRow = dtService.NewM_12_SERVICEITEMRow
                ' A new lookup runs only when HN, AN, DATE or SEQ differ from the previous row.
                ' Consecutive rows of the same visit reuse Dr.
                If dr_Filter Is Nothing OrElse Not (Row("HN").ToString.Trim = dr_Filter("HN").ToString And Row("AN").ToString.Trim = dr_Filter("AN").ToString And Row("DATE").ToString.Trim = dr_Filter("DATE").ToString And Row("SEQ").ToString.Trim = dr_Filter("SEQ").ToString) Then
                    HN = Row("HN").ToString.Trim
                    AN = Row("AN").ToString.Trim
                    DATEAD = getDate(Row("DATE"))
                    If haveSEQ Then SEQ = Row("SEQ").ToString.Trim
                    If AN = "" Then
                        Dr = importOPDT.Select(String.Format("HN='{0}' and DATEADM='{1}' and SEQ='{2}'", HN, DATEAD, SEQ))
                    Else
                        Dr = importIPDT.Select(String.Format("HN = '{0}' and AN = '{1}'", HN, AN))
                    End If
                End If
                ' dr_Filter is set even for rows that are skipped later, so the next row compares
                ' against this one.
                dr_Filter = Row
                If Dr.Length = 0 Then
                    addProgress() : Continue For
                End If
                drService.CHRGITEM = Row("CHRGITEM").ToString.Trim
                drService.AMOUNT = Row("AMOUNT").ToString.Trim
                ' Rows with an empty amount or charge item are not inserted.
                If drService.AMOUNT = "" Or drService.CHRGITEM = "" Then
                    addProgress() : Continue For
                End If
                drService.ID = Dr(0)("ID")
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Sev(drService)
                addProgress()
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Imports AER accident/emergency rows, inserting at most one record per visit.
    ''' </summary>
    Private Sub ImportAER()
        Dim HN As String = "", AN As String = "", DATEOPD As String = "", SEQ As String = ""
        Dim haveDATEOPD As Boolean = False
        Try
            NewProgress(1, "AER", "") : Dim i As Integer = Array.IndexOf(fileListUC, "AER") : Dim fName As String = IO.Path.GetFileNameWithoutExtension(chkFileList(i))
            DAdbf = New OleDb.OleDbDataAdapter("Select * from " & fName, CNdbf)
            DTdbf = New DataTable : DAdbf.Fill(DTdbf)
            ' Any column whose name starts with DATEOPD turns on the outpatient keys. Without one,
            ' HN, DATEOPD and SEQ stay "" for every row.
            For j As Integer = 0 To DTdbf.Columns.Count - 1
                If DTdbf.Columns(j).ColumnName.ToUpper.StartsWith("DATEOPD") Then
                    haveDATEOPD = True
                End If
            Next
            ' Missing optional columns are added so the reads below do not throw. The added cells
            ' hold DBNull, which ToString reads as "".
            If Not DTdbf.Columns.Contains("REFER_NO") Then
                DTdbf.Columns.Add("REFER_NO")
            End If
            If Not DTdbf.Columns.Contains("AESTATUS") Then
                DTdbf.Columns.Add("AESTATUS")
            End If
            If Not DTdbf.Columns.Contains("DALERT") Then
                DTdbf.Columns.Add("DALERT")
            End If
            If Not DTdbf.Columns.Contains("TALERT") Then
                DTdbf.Columns.Add("TALERT")
            End If
            NewProgress(DTdbf.Rows.Count, "AER", "")
            Dim dtAER As New M_12_AERDataTable
            For Each Row As DataRow In DTdbf.Rows
                Dim drAer As M_12_AERRow = dtAER.NewM_12_AERRow
                If haveDATEOPD Then
                    HN = Row("HN").ToString.Trim
                    DATEOPD = getDate(Row("DATEOPD"))
                    If haveSEQ Then SEQ = Row("SEQ").ToString.Trim
                End If
                AN = Row("AN").ToString.Trim
                drAer.AUTHAE = Row("AUTHAE").ToString.Trim
                drAer.AEDATE = getDate(Row("AEDATE"))
                drAer.AETIME = Row("AETIME").ToString.Trim
                drAer.AETYPE = Row("AETYPE").ToString.Trim
                drAer.REFMAINI = Row("REFMAINI").ToString.Trim
                drAer.IREFTYPE = Row("IREFTYPE").ToString.Trim
                drAer.REFMAINO = Row("REFMAINO").ToString.Trim
                drAer.OREFTYPE = Row("OREFTYPE").ToString.Trim
                drAer.UCAE = Row("UCAE").ToString.Trim
                drAer.EMTYPE = Row("EMTYPE").ToString.Trim
                drAer.REFER_NO = Row("REFER_NO").ToString.Trim
                drAer.AESTATUS = Row("AESTATUS").ToString.Trim
                drAer.DALERT = getDate(Row("DALERT"))
                drAer.TALERT = Row("TALERT").ToString.Trim

                Dim Dr As DataRow()
                If AN = "" Then
                    Dr = importOPDT.Select(String.Format("HN='{0}' and DATEADM='{1}' and SEQ='{2}'", HN, DATEOPD, SEQ))
                Else
                    ' Inpatient visits are matched by AN alone, unlike CHT and CHA, which also
                    ' compare HN.
                    Dr = importIPDT.Select(String.Format("AN = '{0}'", AN))
                End If
                If Dr.Length = 0 Then
                    addProgress() : Continue For
                End If
                drAer.ID = Dr(0)("ID")
                ' The insert happens only when FnTable12AER returns no rows for the ID. The first
                ' AER row for a visit wins and later ones, even from a later import, are dropped.
                If Business.ClsBusiness.Lc_Business.FnTable12AER(drAer.ID).Rows.Count = 0 Then
                    clsBusinessEntity.Lc_BusinessEntity.Insert_M12Aer(drAer)
                End If
                addProgress()
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Imports ADP drug and device rows, filling defaults for missing columns and folding "XXXXXX"
    ''' rows into one unit each.
    ''' </summary>
    Private Sub ImportADP()
        Dim HN As String, AN As String, DATEOPD As String = "", SEQ As String = "", Type As String = "", Code As String = ""
        Try
            NewProgress(1, "ADP", "") : Dim i As Integer = Array.IndexOf(fileListUC, "ADP") : Dim fName As String = IO.Path.GetFileNameWithoutExtension(chkFileList(i))
            DAdbf = New OleDb.OleDbDataAdapter("Select * from " & fName, CNdbf)
            DTdbf = New DataTable : DAdbf.Fill(DTdbf)
            NewProgress(DTdbf.Rows.Count, "ADP", "")
            ' Columns missing from older files are added as DBNull, so the reads below give empty
            ' text.
            If Not DTdbf.Columns.Contains("CA_TYPE") Then
                DTdbf.Columns.Add("CA_TYPE")
            End If
            If Not DTdbf.Columns.Contains("SERIALNO") Then
                DTdbf.Columns.Add("SERIALNO")
            End If
            If Not DTdbf.Columns.Contains("TOTCOPAY") Then
                DTdbf.Columns.Add("TOTCOPAY")
            End If
            If Not DTdbf.Columns.Contains("USE_STATUS") Then
                DTdbf.Columns.Add("USE_STATUS")
            End If
            If Not DTdbf.Columns.Contains("TOTAL") Then
                DTdbf.Columns.Add("TOTAL")
            End If
            If Not DTdbf.Columns.Contains("QTYDAY") Then
                DTdbf.Columns.Add("QTYDAY")
            End If

            If Not DTdbf.Columns.Contains("TMLTCODE") Then
                DTdbf.Columns.Add("TMLTCODE")
            End If

            ' n numbers the SERIALNO of "XXXXXX" rows across the whole file, starting at 1.
            Dim n As Integer = 1
            Dim dtadp As New M_12_ADPDataTable
            For Each Row As DataRow In DTdbf.Rows
                ' The row is held as Object, so its properties are bound late at run time.
                Dim drAdp As Object = dtadp.NewM_12_ADPRow
                HN = Row("HN").ToString.Trim : AN = Row("AN").ToString.Trim
                DATEOPD = getDate(Row("DATEOPD"))
                If haveSEQ Then SEQ = Row("SEQ").ToString.Trim
                drAdp.CODE = Row("CODE").ToString.Trim
                drAdp.TMLTCODE = CheckFieldImport(Row, "TMLTCODE")
                drAdp.TYPE = Row("TYPE").ToString.Trim
                drAdp.QTY = Row("QTY").ToString.Trim
                drAdp.RATE = Row("RATE").ToString.Trim
                drAdp.CAGCODE = CheckFieldImport(Row, "CAGCODE")
                drAdp.DOSE = CheckFieldImport(Row, "DOSE")
                ' CA_TYPE is stored in lower case.
                drAdp.CA_TYPE = Row("CA_TYPE").ToString.Trim.ToLower
                drAdp.SERIALNO = Row("SERIALNO").ToString.Trim
                drAdp.TOTPAY = clsFunction.CastDec(Row("TOTAL").ToString.Trim)
                drAdp.TOTCOPAY = clsFunction.CastDec(Row("TOTCOPAY").ToString.Trim)
                drAdp.USE_STATUS = Row("USE_STATUS").ToString.Trim
                drAdp.QTYDAY = clsFunction.CastInt(Row("QTYDAY").ToString.Trim)
                ' All fields are read first, but a row without TYPE is counted and dropped before
                ' any lookup.
                If drAdp.TYPE = "" Then addProgress() : Continue For
                If drAdp.CODE <> "" Then
                    ' The code matches in any case and is stored upper case. The rate becomes rate
                    ' times quantity and the quantity becomes 1, so RATE 25 and QTY 4 become RATE
                    ' 100 and QTY "1".
                    If drAdp.CODE.ToUpper = "XXXXXX" Then
                        drAdp.CODE = "XXXXXX"
                        drAdp.RATE = clsFunction.CastDec(drAdp.RATE) * clsFunction.CastInt(drAdp.QTY)
                        drAdp.QTY = "1"
                        drAdp.SERIALNO = n
                        n = n + 1
                    End If
                Else
                    Console.WriteLine(drAdp.CODE)
                End If
                Dim Dr As DataRow()
                ' An outpatient row is used only when OPD or ORF import is on. A USE_STATUS other
                ' than "1" or "2" defaults to "2" here and to "1" for inpatient rows.
                If AN = "" And (imOPD Or imORF) Then
                    If drAdp.USE_STATUS <> "1" And drAdp.USE_STATUS <> "2" Then drAdp.USE_STATUS = "2"
                    Dr = importOPDT.Select(String.Format("HN='{0}' and DATEADM='{1}' and SEQ='{2}'", HN, DATEOPD, SEQ))
                ElseIf imIPD And AN <> "" Then
                    If drAdp.USE_STATUS <> "1" And drAdp.USE_STATUS <> "2" Then drAdp.USE_STATUS = "1"
                    Dr = importIPDT.Select("AN = '" & AN & "'")
                Else
                    addProgress()
                    Continue For
                End If
                If Dr.Length = 0 Then
                    addProgress() : Continue For
                End If
                drAdp.ID = Dr(0)("ID")
                Type = Row("TYPE").ToString.Trim : Code = Row("CODE").ToString.Trim
                clsBusinessEntity.Lc_BusinessEntity.Insert_M12Adp(drAdp)
                addProgress()
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
