' Loads a lab price list from the first worksheet of an Excel file, checks its column headers, and
' writes its rows to the database one at a time. Browse fills the file box, and Preview reads
' Sheet0 into the shared table sdt and enables Import only when every required column is present.
' Import then runs a delete for each row, tries to insert each row, and records a per-row STATUS
' in sdt. The fail-count link filters that same table so the grid shows only rows that did not
' succeed. Import must follow a successful Preview, because both work on sdt.
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity
Imports _eClaim.Framework.Common

Public Class frmImportDataTMLT
    Dim importfilename As String = ""
    ''' <summary>
    ''' sdt holds the rows read by preview, and validateDT, import and the fail link all read it.
    ''' Import also adds a STATUS column to it.
    ''' </summary>
    Dim sdt As DataTable = New DataTable
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        import()
        ' Import is disabled after one run, so a new Preview is needed before importing again.
        btnImport.Enabled = False
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        If txtFilename.Text = "" Then Exit Sub
        preview(txtFilename.Text)
        ' Import stays disabled unless the sheet has every required column, and this overwrites
        ' the enabling done inside preview.
        btnImport.Enabled = validateDT()
        If Not btnImport.Enabled Then Exit Sub
        importfilename = System.IO.Path.GetFileName(txtFilename.Text)
    End Sub
    Private Sub preview(ByVal filename As String)
        ' Only names ending in xls or xlsx are read. Any other file leaves the grid and sdt
        ' unchanged.
        If Not (filename.EndsWith("xls", StringComparison.CurrentCultureIgnoreCase) Or filename.EndsWith("xlsx", StringComparison.CurrentCultureIgnoreCase)) Then
        Else
            Try
                Try
                    ' The old table is replaced first, so a failed read leaves sdt empty and
                    ' validateDT then reports every required column as missing.
                    sdt.Dispose()
                    sdt = New DataTable
                    Dim cn As OleDb.OleDbConnection
                    Dim da As OleDb.OleDbDataAdapter
                    ' .xlsx files go through the ACE provider and .xls files through Jet. Both
                    ' read only the sheet named Sheet0 and take its first row as column names.
                    If filename.EndsWith("xlsx", StringComparison.CurrentCultureIgnoreCase) Then
                        cn = New OleDb.OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source='" & filename & "';Extended Properties=Excel 12.0 Xml;")
                        da = New OleDb.OleDbDataAdapter("select * from [Sheet0$]", cn)
                        da.Fill(sdt)
                    Else
                        cn = New OleDb.OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0;Data Source='" & filename & "';Extended Properties=Excel 8.0;")
                        da = New OleDb.OleDbDataAdapter("select * from [Sheet0$]", cn)
                        da.Fill(sdt)
                    End If
                    cn.Close()

                    ' Headers are trimmed and upper-cased so validateDT and import can match them
                    ' exactly; for example, a header " code " becomes CODE.
                    For Each col As DataColumn In sdt.Columns
                        col.ColumnName = col.ColumnName.Trim.ToUpper()
                    Next
                    dgvPreviewTMTL.DataSource = Nothing
                    dgvPreviewTMTL.DataSource = sdt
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
    Private Function validateDT() As Boolean
        Try
            Dim validateFiles() = {"CODE", "NAME", "UNIT", "COST", "GYEAR", "EXPDATE", "STARTDATE", "FLAG", "TYPE_INSERT", "LABCODE", "TMLTCODE", "TMLTNAME", _
                                   "HCODE_PRICE", "LOINC", "TYPE_L", "MAININSCL"}
            Dim dt As DataTable = sdt
            Dim matchfiles() = (From c As DataColumn In dt.Columns
                                      Select c.ColumnName).ToArray()
            Console.WriteLine(dt.Columns.Cast(Of DataColumn)())
            ' Array.IndexOf matches case-sensitively, so this relies on the upper-casing done in
            ' preview. A sheet lacking LOINC and TYPE_L yields LOINC,TYPE_L in the message and a
            ' result of False.
            Dim mislist() As String = (From c In validateFiles Where Array.IndexOf(matchfiles, c) = -1 Select c).ToArray
            'mislist.Count > 0 แสดงว่ามีฟิลด์ที่ต้องดูอีกอันที่หายไป
            If mislist.Count > 0 Then
                MsgBox("รูปแบบไฟล์ไม่ถูกต้อง ไม่พบฟิลด์ตามที่กำหนด " + String.Join(",", mislist) + " กรุณาตรวจสอบไฟล์รายการข้อมูล ให้ถูกต้องตามที่กำหนด")
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
        Return True
    End Function
    Private Sub import()
        ' en-US fixes the culture that Date.ParseExact uses below, whatever the machine's own
        ' settings are.
        Dim culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US")
        ' dtt is a typed table used to create rows whose column rules, such as required fields and
        ' maximum lengths, raise errors on bad values. Those errors become row STATUS text through
        ' TranslateException.
        Dim dtt As New EclaimDS.L_TMLTDataTable
        'เช็กversion ก่อน
        Dim dbv As DataTable = Lc_Business.Getdatabaseversion.Tables(0)
        For Each dr As DataRow In dbv.Rows
            ' VERSION is compared as text, and any row lower than the given value stops the import
            ' before any delete runs.
            If dr.Item("VERSION").ToString < "25630601" Then
                MsgBox("กรุณา Update Database patch ให้เป็น version ปัจจุบันก่อน")
                Exit Sub
            End If
        Next
        ' STATUS holds each row's result, and the counts and the fail link filter on it. It is
        ' added only if absent, so a repeated import on the same table does not add it twice.
        If Not sdt.Columns.Contains("STATUS") Then
            sdt.Columns.Add("STATUS")
        End If

        ' This first pass calls DeleteAllTMLT for every source row, using only GYEAR, TYPE_L,
        ' MAININSCL and TYPE_INSERT, so all deletions finish before the second pass inserts
        ' anything.
        For Each ro As DataRow In sdt.Rows
            Dim oritemrow As EclaimDS.L_TMLTRow = dtt.NewRow
            oritemrow.GYEAR = ro.Item("GYEAR").ToString.Trim()
            oritemrow.TYPE_L = ro.Item("TYPE_L").ToString.Trim()
            oritemrow.MAININSCL = ro.Item("MAININSCL").ToString.Trim()
            oritemrow.TYPE_INSERT = ro.Item("TYPE_INSERT").ToString.Trim()
            dtt.Rows.Add(oritemrow)
            'ลบข้อมูลเก่าออกก่อน
            Lc_BusinessEntity.DeleteAllTMLT(oritemrow)
        Next
        ' Each row is handled inside its own Try, so a bad row only sets its own STATUS and the
        ' loop goes on.
        For Each rw As DataRow In sdt.Rows
            Dim itemrow As EclaimDS.L_TMLTRow = dtt.NewRow
            Try
                itemrow.CODE = rw.Item("CODE").ToString.Trim()
                itemrow.NAME = rw.Item("NAME").ToString.Trim()
                itemrow.UNIT = rw.Item("UNIT").ToString.Trim()
                itemrow.COST = clsFunction.CastDec(rw.Item("COST").ToString)
                itemrow.GYEAR = rw.Item("GYEAR").ToString.Trim()
                ' An empty cell leaves the date unset, and a cell the sheet holds as a date comes
                ' as a Date and is taken as it is. Otherwise the text must match d/MM/yyyy under
                ' en-US, for example 5/06/2020, or the row fails.
                If Not rw.Item("EXPDATE").ToString = "" Then itemrow.EXPDATE = If(TypeOf rw.Item("EXPDATE") Is Date, CDate(rw.Item("EXPDATE")), Date.ParseExact(rw.Item("EXPDATE").ToString, "d/MM/yyyy", culture))
                If Not rw.Item("STARTDATE").ToString = "" Then itemrow.STARTDATE = If(TypeOf rw.Item("STARTDATE") Is Date, CDate(rw.Item("STARTDATE")), Date.ParseExact(rw.Item("STARTDATE").ToString, "d/MM/yyyy", culture))
                itemrow.FLAG = rw.Item("FLAG").ToString.Trim()
                itemrow.TYPE_INSERT = rw.Item("TYPE_INSERT").ToString.Trim()
                itemrow.LABCode = rw.Item("LABCODE").ToString.Trim()
                itemrow.TMLTCODE = rw.Item("TMLTCODE").ToString.Trim()
                itemrow.TMLTNAME = rw.Item("TMLTNAME").ToString.Trim()
                itemrow.HCODE_PRICE = clsFunction.CastDec(rw.Item("HCODE_PRICE").ToString)
                itemrow.LOINC = rw.Item("LOINC").ToString.Trim()
                itemrow.TYPE_L = rw.Item("TYPE_L").ToString.Trim()
                itemrow.MAININSCL = rw.Item("MAININSCL").ToString.Trim()
                Dim maininscls, caseid
                maininscls = itemrow.MAININSCL
                caseid = itemrow.CODE
                dtt.Rows.Add(itemrow)
                ' Both lookups run before the decision. An empty FnChklabcat result for this
                ' MAININSCL rejects the row. Otherwise, a non-empty FnChkcode result for the same
                ' MAININSCL, CODE and GYEAR rejects it as already present. Only when that result
                ' is empty is the row inserted and marked Success.
                Dim dtlabcatmaininscl As DataTable = Lc_Business.FnChklabcat(itemrow.MAININSCL)
                Dim dtlabcat As DataTable = Lc_Business.FnChkcode(itemrow.MAININSCL, itemrow.CODE, itemrow.GYEAR)
                '--------เงือนไข
                'ค้นหาสิทธิ LAB CATALOG 
                '1. ถ้าเจอ ให้ทำค้นหา code ต่อ
                'ถ้าไม่เจอ ให้บอกว่าเช็ก lab cat ว่าไม่มีสิทธิ 
                '---2. check code ถ้ามี code แล้ว ให้แจ้งว่าข้อมูลมีอยู่แล้ว
                '2.1 ถ้าไม่เจอ ให้ insert ข้อมูลได้เลย
                If Not dtlabcatmaininscl.Rows.Count = 0 Then
                    If dtlabcat.Rows.Count = 0 Then
                        'ข้อมูลรหัสยังไม่มี insert ได้เลย
                        Lc_BusinessEntity.insertTMLT(itemrow)
                        rw.Item("STATUS") = "Success"
                    Else
                        'ข้อมูลรหัส มีอยู่แล้ว
                        rw.Item("STATUS") = "ข้อมูลรหัส " + caseid + " ไม่สามารถนำเข้าได้ "
                    End If
                Else
                    'ไม่ lab cat สิทธิ ของสิทธิหลักนี้
                    rw.Item("STATUS") = "เงื่อนไขตรวจสอบ สิทธิ " + maininscls + " ไม่สามารถนำข้อมูลเข้าได้"
                End If

            Catch ex As Exception
                ' Column-rule errors and date-parsing errors land here, and the message is
                ' translated where possible and stored as the row's STATUS.
                rw.Item("STATUS") = TranslateException(ex.Message)
            End Try

        Next

        ' Every path of the loop sets STATUS, so the two counts add up to the row count.
        ' columncount is the number of failed rows.
        Dim columncount As Integer = sdt.Select("STATUS <> 'Success'").Length
        Dim successcount As Integer = sdt.Select("STATUS = 'Success'").Length
        If columncount > 0 Then
            pnlFailAmount.Show()
            llbFailAmount.Text = columncount
            MsgBox(String.Format("ข้อมูลนำเข้าได้ {0} รายการ     นำเข้าไม่ได้ {1} รายการ เนื่องจากรายการไม่ถูกต้อง", successcount, columncount))
        Else
            pnlFailAmount.Hide()
            MsgBox(String.Format("ข้อมูลนำเข้าได้ทั้งหมด {0} รายการ", successcount))
        End If

    End Sub
    ''' <summary>
    ''' Rewrites two English DataColumn error messages into Thai by string replacement. For example,
    ''' "Cannot set column 'NAME'. The value violates the MaxLength limit of this column." becomes
    ''' NAME followed by the Thai suffix, and any other message is returned unchanged.
    ''' </summary>
    Private Function TranslateException(ByVal ex As String) As String
        'Translate Common Vb ex to Thai

        If ex.Contains("cannot contain a Null value") Then
            Return ex.Replace("The field 'l_sev7.", "ฟิลด์ ").Replace("' cannot contain a Null value because the Required property for this field is set to True.  Enter a value in this field.", " ห้ามเป็นค่าว่าง")
        ElseIf ex.Contains("MaxLength") Then
            Return ex.Replace("Cannot set column '", "").Replace("'. The value violates the MaxLength limit of this column.", " ความยาวเกินค่าที่กำหนด")
        Else
            Return ex
        End If

    End Function
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim opd As OpenFileDialog = New OpenFileDialog
        If opd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilename.Text = opd.FileName
        End If
    End Sub

    Private Sub llbFailAmount_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbFailAmount.LinkClicked
        ' The view filters the same sdt, so clicking the fail count shows only rows whose STATUS
        ' is not Success, together with their messages.
        Dim dv As New DataView(Me.sdt)
        dv.RowFilter = "STATUS <> 'Success'"
        dgvPreviewTMTL.DataSource = dv
    End Sub
End Class
