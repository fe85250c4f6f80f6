Imports System.IO
Imports Xunit
Imports ICSharpCode.SharpZipLib.Zip
Imports _eClaim.Framework.WinApp
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common

''' <summary>
''' The import screens: each reads files picked in its folder tree and writes claims or lookup rows.
''' Rows are hospital 10010's, HNs H10..., claim numbers 100109.....
''' </summary>
Public Class ImportTests
    Implements IDisposable

    Private Const HCODE As String = "10010"
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "b10import" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        TestDatabase.Connect()
        ClsVariableShare.WinApp_HCode = HCODE & " โรงพยาบาลทดสอบ"
        Directory.CreateDirectory(dir)
        Cleanup()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
        Directory.Delete(dir, True)
    End Sub

    Private Shared Sub Cleanup()
        For Each t In {"m_registerdata", "m_diagnosis", "m_serviceitem", "m_sumfund"}
            TestDatabase.Sql("delete from " & t & " where eclaim_no like '100109%'")
        Next
        TestDatabase.Sql("delete from m_sum_subfund where tran_id like 'T10%'")
        TestDatabase.Sql("delete from l_drug_hosp where didstd like 'H10%'")
        TestDatabase.Sql("delete from l_drug where didstd like 'H10%'")
    End Sub

    ''' <summary>Two claims of hospital 10010 with a diagnosis each, in the state a sent claim has.</summary>
    Private Shared Sub SeedClaims(ByVal status As String)
        For i = 1 To 2
            TestDatabase.Sql(String.Format("insert into m_registerdata (eclaim_no, hn, pid, fname, lname, hcode, person_type, dateadm, timeadm, status, tran_id, filename_send, maininscl) " &
                "values ('10010900{0:000}', 'H1090{0}', '110010900{0:0000}', 'ทดสอบ', 'นำเข้า', '10010', '1', '2024-01-0{0}', '0800', '{1}', 'T10{0}', 'eclaim_10010_OP_25670101', 'UCS')", i, status))
            TestDatabase.Sql(String.Format("insert into m_diagnosis (eclaim_no, hcode, class, subclass, seq, sdx1) values ('10010900{0:000}', '10010', 'D', '1', '1', 'J0{0}')", i))
        Next
    End Sub

    Private Shared Function Rows(ByVal sql As String) As DataTable
        Return ClsBusiness.Lc_Business.ExecuteQuery(sql)
    End Function

    ''' <summary>
    ''' Writes an .ecd the way frmExportData2 does: one XML per table in Datas\Export, zipped with
    ''' FastZip, the bytes passed through clsFunction.Encrypt.
    ''' </summary>
    Private Function WriteEcd(ByVal name As String, ByVal tables As IEnumerable(Of DataTable)) As String
        Dim export = Path.Combine(dir, "Export")
        Directory.CreateDirectory(export)
        For Each t In tables
            For Each c As DataColumn In t.Columns
                c.ColumnName = c.ColumnName.ToUpper
            Next
            Dim ds = If(t.DataSet, New DataSet)
            If t.DataSet Is Nothing Then ds.Tables.Add(t)
            ds.WriteXml(Path.Combine(export, t.TableName & ".xml"))
        Next
        Dim ecd = Path.Combine(dir, name)
        Call New FastZip().CreateZip(ecd, export, True, "")
        Directory.Delete(export, True)
        File.WriteAllBytes(ecd, clsFunction.Encrypt(File.ReadAllBytes(ecd)))
        Return ecd
    End Function

    ''' <summary>The export of the seeded claims: every table of strTableList, read by claim number.</summary>
    Private Function ExportEcd() As String
        Dim claims = {"10010900001", "10010900002"}
        Return WriteEcd("eclaim_10010_OP_test.ecd", EclaimModule.strTableList.Select(Function(t) ClsBusiness.Lc_Business.ExTable(t, claims).Tables(0)).ToList())
    End Function

    ''' <summary>Picks the folder in the screen's tree and ticks the file in its list, as a user does.</summary>
    Private Sub Pick(ByVal frm As Form, ByVal file As String)
        Dim tree = DirectCast(frm.Controls.Find("ExpTree1", True)(0), ExpTreeLib.ExpTree)
        Assert.True(tree.ExpandANode(Path.GetDirectoryName(file)))
        Dim lv = DirectCast(frm.Controls.Find("lv1", True)(0), ListView)
        For Each item As ListViewItem In lv.Items
            item.Checked = (item.Text = Path.GetFileName(file))
        Next
        Assert.Equal(1, lv.CheckedItems.Count)
    End Sub

    Private Shared Function ClaimRows() As String
        Dim sb As New Text.StringBuilder
        For Each r As DataRow In Rows("select r.eclaim_no, r.hn, r.pid, r.fname, r.status, d.sdx1 from m_registerdata r left join m_diagnosis d on r.eclaim_no = d.eclaim_no where r.eclaim_no like '100109%' order by r.eclaim_no").Rows
            sb.AppendLine(String.Join("|", r.ItemArray))
        Next
        Return sb.ToString
    End Function

    <Fact>
    Public Sub ImportXml_EcdFromExport_RestoresTheSameClaims()
        SeedClaims("1")
        Dim before = ClaimRows()
        Dim ecd = ExportEcd()
        Cleanup()
        Assert.Equal("", ClaimRows())

        Using frm As New frmImportXML, d As New Dialogs
            frm.Show()
            Pick(frm, ecd)
            frm.btnImportecd.PerformClick()
            Assert.Contains(d.Seen, Function(s) s.Contains("นำเข้าสำเร็จ ข้อมูล 2 รายการ"))
        End Using
        Assert.Equal(before, ClaimRows())
    End Sub

End Class
