' Imports drug codes, one per line from the text box, into the hospital drug table for the current
' hospital. Browse fills the box from a text file. Import adds a code only if it is 24 characters,
' not already in l_drug_hosp, and found by the drug lookup. Rejected codes are collected with a
' reason and shown before the form closes.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity

Public Class frmHospDrugImport

    Private Sub btnImport_Click(sender As System.Object, e As System.EventArgs) Handles btnImport.Click


        Dim codes() As String = Me.TextBox1.Lines
        Dim sbResult As New System.Text.StringBuilder
        Cursor = Cursors.WaitCursor
        For Each code As String In codes
            code = code.Trim

            If code = "" Then
                Continue For
            End If

            ' Blank lines were skipped silently, but wrong-length codes are reported without any
            ' database call.
            If code.Length <> 24 Then
                sbResult.AppendLine(code & vbTab & "รหัสไม่ครบ 24 หลัก")
                Continue For
            End If

            Dim sql As String
            ' Apostrophes are doubled so the code stays inside the SQL string literal.
            sql = String.Format("select * from l_drug_hosp where didstd = '{0}'", code.Replace("'", "''"))
            If ClsBusiness.Lc_Business.ExecuteQuery(sql).Rows.Count > 0 Then
                sbResult.AppendLine(code & vbTab & "รหัสซ้ำ")
                Continue For
            End If

            If ClsBusiness.Lc_Business.FnTableDrug(code, "").Tables(0).Rows.Count = 0 Then
                sbResult.AppendLine(code & vbTab & "ไม่มีข้อมูลยารหัสนี้")
                Continue For
            End If

            ' Only the first five characters of the shared hospital code are stored.
            clsBusinessEntity.Lc_BusinessEntity.InstTables_L_Drug_Hosp(ClsVariableShare.Win_HCODE.Substring(0, 5), code)
        Next
        Cursor = Cursors.Arrow
        ' The result dialog appears only if some line was rejected.
        If sbResult.Length <> 0 Then
            Dim fm As New frmHospDrugImportResult
            fm.result = sbResult.ToString
            fm.ShowDialog()
            fm.Dispose()
        End If
        Me.Close()


    End Sub
    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If


        Me.TextBox1.Text = ""

        Dim str As String
        Dim pReaderFile As IO.StreamReader
        pReaderFile = IO.File.OpenText(OpenFileDialog1.FileName)
        Do While pReaderFile.EndOfStream = False
            str = pReaderFile.ReadLine
            ' Each line gets a trailing newline, which leaves a final empty entry that Import
            ' skips.
            Me.TextBox1.Text += str & Environment.NewLine
        Loop
        pReaderFile.Close()

    End Sub
    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
