' Loads a drug catalog spreadsheet into a grid, checks its column headers, then writes its rows
' one by one through Lc_BusinessEntity.insertDrugCatalog and records a status on each row. The
' form-level table sdt carries the data through every step. preview fills it from Sheet0 of the
' file, and validateDT checks it for the 21 required columns and decides whether Import is
' enabled. import then reads it, writes STATUS into each row and counts the outcomes. After the
' file rows, import adds two fixed NHSOED/NHSONED rows and, unless a lookup returns exactly one
' row, ten fixed COVID-DRUG rows; the fail-count link filters sdt to show the rows that did not
' succeed.
Imports Microsoft.Office.Interop
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity.EclaimDS
Imports _eClaim.Framework.Business
Imports System.IO
Imports ClosedXML.Excel
Imports System.Data.OleDb
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity

Public Class frmImportDrugCatalog
    Dim importfilename As String = ""
    ''' <summary>
    ''' Shared by preview (which replaces it), validateDT, import (which adds and fills STATUS) and
    ''' the fail-count link, so each of those always works on the sheet from the most recent
    ''' preview.
    ''' </summary>
    Dim sdt As New DataTable
    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click

        import()
        ' Disabling Import after one run means the same table cannot be imported twice; only a new
        ' Preview that passes validateDT enables it again.
        btnImport.Enabled = False

    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If txtFilename.Text = "" Then
            Exit Sub
        End If
        preview(txtFilename.Text)
        ' validateDT reads sdt, the table import reads, so it must run after preview has filled
        ' it. Its result overrides the Enabled = True that preview sets.
        btnImport.Enabled = validateDT()
        If btnImport.Enabled = False Then
            Exit Sub
        End If
        importfilename = Path.GetFileName(txtFilename.Text)

    End Sub
    Private Sub preview(ByVal filename As String)
        Dim cn As System.Data.OleDb.OleDbConnection
        Dim da As System.Data.OleDb.OleDbDataAdapter
        ' Only names ending in xls or xlsx are read; any other name leaves sdt, the grid and the
        ' button exactly as they were.
        If (filename.EndsWith("xls", StringComparison.CurrentCultureIgnoreCase) Or filename.EndsWith("xlsx", StringComparison.CurrentCultureIgnoreCase)) Then
            Try
                Try
                    sdt.Dispose()
                    sdt = New DataTable

                    ' Both branches read the sheet named Sheet0 through OLE DB, using ACE for xlsx
                    ' and Jet for xls, so a workbook whose sheet has another name fails in Fill
                    ' and ends up in the message box.
                    If filename.EndsWith("xlsx", StringComparison.CurrentCultureIgnoreCase) Then
                        Dim cnStr As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & filename & "';Extended Properties=Excel 12.0 Xml;"
                        cn = New System.Data.OleDb.OleDbConnection(cnStr)
                        da = New System.Data.OleDb.OleDbDataAdapter("select * from [Sheet0$]", cn)
                        da.Fill(sdt)

                    Else
                        cn = New System.Data.OleDb.OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & filename & "';Extended Properties=Excel 8.0;")
                        da = New System.Data.OleDb.OleDbDataAdapter("select * from [Sheet0$]", cn)
                        da.Fill(sdt)
                    End If
                    cn.Close()
                    ' Headers are trimmed and upper-cased so they match validateDT's exact,
                    ' case-sensitive names; for example a header " hospDrugCode " becomes
                    ' HOSPDRUGCODE.
                    For Each col As DataColumn In sdt.Columns
                        col.ColumnName = col.ColumnName.Trim().ToUpper()
                    Next

                    ' Clearing DataSource first makes the grid rebind to the new table and rebuild
                    ' its columns.
                    dgvPreview.DataSource = Nothing

                    dgvPreview.DataSource = sdt
                    lblTotalAmount.Text = sdt.Rows.Count
                    pnlTotalAmount.Show()
                    pnlFailAmount.Hide()
                    btnImport.Enabled = True

                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Finally
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when every name in s appears among sdt's column names. Extra columns and
    ''' column order do not matter. Any missing names are joined with commas into a single message,
    ''' so a sheet lacking TMTID and PACKSIZE lists "TMTID,PACKSIZE".
    ''' </summary>
    Private Function validateDT() As Boolean
        Try
            Dim s As String()
            s = {"HOSPDRUGCODE",
"PRODUCTCAT",
"TMTID",
"SPECPREP",
"GENERICNAME",
"TRADENAME",
"DFSCODE",
"DOSAGEFORM",
"STRENGTH",
"CONTENT",
"UNITPRICE",
"DISTRIBUTOR",
"MANUFACTURER",
"ISED_APPROVED",
"NDC24_APPROVED",
"PACKSIZE",
"PACKPRICE",
"UPDATEFLAG",
"DATECHANGE",
"DATEUPDATE",
"DATEEFFECTIVE"}
            Dim DT As DataTable = sdt
            Dim DTColumns() As String = DT.Columns.Cast(Of DataColumn).Select(Function(x) x.ColumnName).ToArray()
            ' Array.IndexOf compares exact strings, which relies on preview having already trimmed
            ' and upper-cased the headers.
            Dim fail() As String = (From c In s Where Array.IndexOf(DTColumns, c) = -1 Select c).ToArray
            If fail.Count > 0 Then
                MsgBox("รูปแบบไฟล์ไม่ถูกต้อง ไม่พบฟิลด์ตามที่กำหนด " + String.Join(",", fail) + " กรุณาตรวจสอบไฟล์รายการยา Drug Catalog ให้ถูกต้องตามที่กำหนด")
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Builds each row in a typed L_DRUG_CATALOG row and writes it at once, so rows before a
    ''' failing one stay written. Every path through the loop body sets the row's STATUS: a rule
    ''' message, "Success", or the translated exception text. The final counts depend on that.
    ''' </summary>
    Private Sub import()
        Dim ci As New System.Globalization.CultureInfo("en-US")

        Dim tb As New EclaimDS.L_DRUG_CATALOGDataTable
        ' If the sheet already has a STATUS column it is reused, and its values are overwritten
        ' row by row.
        If sdt.Columns.Contains("STATUS") = False Then sdt.Columns.Add("STATUS")
        ' DeleteDrug runs once before any file row is handled, so it runs even when every row
        ' later fails.
        Lc_BusinessEntity.DeleteDrug("L_DRUG_CATALOG")
        For Each dr As DataRow In sdt.Rows
            Dim row As EclaimDS.L_DRUG_CATALOGRow = tb.NewRow
            Try

                row.HOSPDRUGCODE = dr("HOSPDRUGCODE").ToString.Trim
                row.PRODUCTCAT = dr("PRODUCTCAT").ToString.Trim
                ' PRODUCTCAT must trim to one of "1" to "7". Any other value, including blank or
                ' "01", gets a status message, and the row is skipped before anything else is
                ' read.
                Select Case row.PRODUCTCAT
                    Case "1", "2", "3", "4", "5", "6", "7"
                    Case Else
                        dr("STATUS") = "ข้อมูล ProductCat ไม่ถูกต้อง"
                        Continue For
                End Select
                row.TMTID = dr("TMTID").ToString.Trim
                row.SPECPREP = dr("SPECPREP").ToString.Trim
                row.GENERICNAME = clsFunction.CleanInvalidUTF8Chars(dr("GENERICNAME").ToString.Trim)
                row.TRADENAME = clsFunction.CleanInvalidUTF8Chars(dr("TRADENAME").ToString.Trim)
                row.DSFCODE = dr("DFSCODE").ToString.Trim
                row.DOSAGEFORM = dr("DOSAGEFORM").ToString.Trim
                row.STRENGTH = dr("STRENGTH").ToString.Trim
                row.CONTENT = dr("CONTENT").ToString.Trim
                row.UNITPRICE = clsFunction.CastDec(dr("UNITPRICE").ToString)
                row.DISTRIBUTOR = dr("DISTRIBUTOR").ToString.Trim
                row.MANUFACTURER = dr("MANUFACTURER").ToString.Trim
                row.ISED = dr("ISED_APPROVED").ToString.Trim
                ' Matching is case-sensitive, so "e" or "n" is rejected; only E, N or E* pass.
                Select Case row.ISED
                    Case "E", "N", "E*"
                    Case Else
                        dr("STATUS") = "ข้อมูล ISED ไม่ถูกต้อง"
                        Continue For
                End Select
                row.NDC24 = dr("NDC24_APPROVED").ToString.Trim
                row.PACKSIZE = dr("PACKSIZE").ToString.Trim
                row.PACKPRICE = clsFunction.CastDec(dr("PACKPRICE").ToString)
                row.UPDATEFLAG = dr("UPDATEFLAG").ToString.Trim
                ' DATECHANGE and DATEUPDATE are optional and left unset when blank. DATEEFFECTIVE
                ' is required: a blank or non-matching value throws and the message becomes the
                ' row's STATUS. A cell the sheet holds as a date comes as a Date and is taken as
                ' it is; text is read with en-US, where the year is Gregorian, so "05/01/2021" is
                ' 5 January 2021.
                If dr("DATECHANGE").ToString <> "" Then
                    row.DATECHANGE = If(TypeOf dr("DATECHANGE") Is Date, CDate(dr("DATECHANGE")), Date.ParseExact(dr("DATECHANGE").ToString, "dd/MM/yyyy", ci))
                End If
                If dr("DATEUPDATE").ToString <> "" Then
                    row.DATEUPDATE = If(TypeOf dr("DATEUPDATE") Is Date, CDate(dr("DATEUPDATE")), Date.ParseExact(dr("DATEUPDATE").ToString, "dd/MM/yyyy", ci))
                End If
                row.DATEEFFECTIVE = If(TypeOf dr("DATEEFFECTIVE") Is Date, CDate(dr("DATEEFFECTIVE")), Date.ParseExact(dr("DATEEFFECTIVE").ToString, "dd/MM/yyyy", ci))

                ' Adding to tb comes before insertDrugCatalog, so a row that the typed table
                ' rejects on Add throws into the Catch and is never sent to insertDrugCatalog.
                tb.Rows.Add(row)
                Lc_BusinessEntity.insertDrugCatalog(row)
                dr("STATUS") = "Success"
            Catch ex As Exception
                ' Any exception, whether from a missing value, a date parse or the insert call,
                ' becomes this row's STATUS, and the loop continues with the next row.
                dr("STATUS") = TranslateException(ex.Message)
            End Try
        Next
        ' Both fixed-row steps run after the loop whatever the file rows did. Their own exceptions
        ' are caught inside them and do not change the counts or messages below.
        insertLornetroCode()
        checkcovid()

        ' Each row holds either "Success" or some other status, so the two counts add up to the
        ' row count; 10 rows with 2 rejected give 2 and 8.
        Dim totalfail As Integer = sdt.Select("STATUS <> 'Success'").Length
        Dim totalsuccess As Integer = sdt.Select("STATUS = 'Success'").Length

        If totalfail > 0 Then
            pnlFailAmount.Show()
            llbFailAmount.Text = totalfail
            MsgBox(String.Format("ข้อมูลยานำเข้าได้ {0} รายการ     นำเข้าไม่ได้ {1} รายการ เนื่องจากรายการยาไม่ถูกต้อง", totalsuccess, totalfail))

        Else
            pnlFailAmount.Hide()
            MsgBox("นำเข้าข้อมูลรายการยาเรียบร้อยแล้ว")

        End If
    End Sub


    ''' <summary>
    ''' Builds one typed row, inserts it, then changes only its code and name fields before each
    ''' further insert. PRODUCTCAT 2, zero prices, LORNETRO, ISED N, UPDATEFLAG A, FLAG Y and the
    ''' three dates therefore carry over from the first row to all ten.
    ''' </summary>
    Private Sub checkcovid()
        Try
            Dim ci As New System.Globalization.CultureInfo("en-US")

            Dim tb As New EclaimDS.L_DRUG_CATALOGDataTable
            Dim row As EclaimDS.L_DRUG_CATALOGRow = tb.NewRow
            Dim dt As DataTable = Nothing
            dt = New DataTable
            dt = ClsBusiness.Lc_Business.FnTableCheckcoviddrug()
            ' A lookup result of exactly one row skips every delete and insert below. Zero rows or
            ' more than one row lead to DeleteDrugCovid followed by the ten inserts.
            If dt.Rows.Count = 1 Then
                Exit Try
            End If
            ' Any exception from here on leaves the Try and is ignored without a message, so
            ' inserts after the failing one are not made.
            Lc_BusinessEntity.DeleteDrugCovid("L_DRUG_CATALOG")
            row.HOSPDRUGCODE = "COVID-DRUG1"
            row.DOSAGEFORM = "Choloquine"
            row.CONTENT = row.DOSAGEFORM
            row.PRODUCTCAT = "2"
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            row.UNITPRICE = 0
            row.PACKPRICE = 0
            row.DISTRIBUTOR = "LORNETRO"
            row.MANUFACTURER = "LORNETRO"
            row.ISED = "N"
            row.UPDATEFLAG = "A"
            row.FLAG = "Y"
            row.DATECHANGE = Date.ParseExact("02/03/2020", "dd/MM/yyyy", ci)
            row.DATEUPDATE = Date.ParseExact("02/03/2020", "dd/MM/yyyy", ci)
            row.DATEEFFECTIVE = Date.ParseExact("02/03/2020", "dd/MM/yyyy", ci)
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG2"
            row.DOSAGEFORM = "Hydroxycholoquine"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG3"
            row.DOSAGEFORM = "darunavir"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG4"
            row.DOSAGEFORM = "favipiravir"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG5"
            row.DOSAGEFORM = "lopinavir + ritonavir"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG6"
            row.DOSAGEFORM = "oseltamivir"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG7"
            row.DOSAGEFORM = "remdesivir"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG8"
            row.DOSAGEFORM = "ritonavir"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG9"
            row.DOSAGEFORM = "tocilizumab"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)

            row.HOSPDRUGCODE = "COVID-DRUG10"
            row.DOSAGEFORM = "azithromycin"
            row.CONTENT = row.DOSAGEFORM
            row.GENERICNAME = row.DOSAGEFORM
            row.TRADENAME = row.DOSAGEFORM
            Lc_BusinessEntity.insertDrugCatalog(row)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Inserts two fixed rows from one reused typed row. The second changes only the code, dosage
    ''' form, content, names and ISED, and keeps the first row's prices, distributor, manufacturer,
    ''' flags and dates.
    ''' </summary>
    Private Sub insertLornetroCode()
        Try
            Dim ci As New System.Globalization.CultureInfo("en-US")

            Dim tb As New EclaimDS.L_DRUG_CATALOGDataTable
            Dim row As EclaimDS.L_DRUG_CATALOGRow = tb.NewRow


            row.HOSPDRUGCODE = "NHSOED"
            row.DOSAGEFORM = row.HOSPDRUGCODE
            row.CONTENT = row.HOSPDRUGCODE
            row.PRODUCTCAT = "2"
            row.GENERICNAME = "ยาในบัญชียาหลักที่ไม่สามารถระบุได้"
            row.TRADENAME = "ยาในบัญชียาหลักที่ไม่สามารถระบุได้"
            row.UNITPRICE = 0
            row.PACKPRICE = 0
            row.DISTRIBUTOR = "LORNETRO"
            row.MANUFACTURER = "LORNETRO"
            row.ISED = "E"
            row.UPDATEFLAG = "A"
            row.DATECHANGE = Date.ParseExact("01/10/2012", "dd/MM/yyyy", ci)
            row.DATEUPDATE = Date.ParseExact("01/10/2012", "dd/MM/yyyy", ci)
            row.DATEEFFECTIVE = Date.ParseExact("01/10/2012", "dd/MM/yyyy", ci)
            Lc_BusinessEntity.insertDrugCatalog(row)

            ' PRODUCTCAT is set again to the same "2" it already holds.
            row.HOSPDRUGCODE = "NHSONED"
            row.DOSAGEFORM = row.HOSPDRUGCODE
            row.CONTENT = row.HOSPDRUGCODE
            row.PRODUCTCAT = "2"
            row.GENERICNAME = "ยานอกบัญชียาหลักที่ไม่สามารถระบุได้"
            row.TRADENAME = "ยานอกบัญชียาหลักที่ไม่สามารถระบุได้"
            row.ISED = "N"

            Lc_BusinessEntity.insertDrugCatalog(row)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Rewrites two known exception message shapes into shorter Thai wording by removing the
    ''' English wrapper text around the column name; any other message is returned unchanged.
    ''' </summary>
    Private Function TranslateException(ByVal ex As String) As String
        If ex.Contains("cannot contain a Null value") Then
            Return ex.Replace("The field 'l_drug_catalog.", "ฟิลด์ ").Replace("' cannot contain a Null value because the Required property for this field is set to True.  Enter a value in this field.", " ห้ามเป็นค่าว่าง")
        ElseIf ex.Contains("MaxLength") Then
            ' For example "Cannot set column 'TMTID'. The value violates the MaxLength limit of
            ' this column." becomes TMTID followed by the Thai length message.
            Return ex.Replace("Cannot set column '", "").Replace("'. The value violates the MaxLength limit of this column.", " ความยาวเกินค่าที่กำหนด")
        End If
        Return ex
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' The dialog has no filter, so any file can be chosen; preview later ignores names not
        ' ending in xls or xlsx.
        Dim fd As New OpenFileDialog()
        If fd.ShowDialog() = DialogResult.OK Then
            txtFilename.Text = fd.FileName

        End If

    End Sub

    ''' <summary>
    ''' Shows only rows whose STATUS is not "Success" in the preview grid, with their messages. The
    ''' filter relies on the STATUS column that import adds to sdt.
    ''' </summary>
    Private Sub llbFailAmount_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llbFailAmount.LinkClicked
        Dim dv = New DataView(sdt)
        dv.RowFilter = "STATUS <> 'Success'"
        dgvPreview.DataSource = dv
    End Sub
End Class
