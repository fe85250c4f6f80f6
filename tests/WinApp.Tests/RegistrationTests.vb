Imports Xunit
Imports _eClaim.Framework.WinApp

Public Class RegistrationTests

    ' Lookup rows the screens read, made for these tests and removed afterwards (hospital 10008).
    Private Shared ReadOnly Lookups As String() = {
        "l_hospital(province_id,hmain,subtype,hname) values('98','10008','1','โรงพยาบาลทดสอบแปด')",
        "l_province(province_name,province_id) values('จังหวัดทดสอบแปด','98')",
        "l_titles(titlecode,titlename) values('3','นาย')",
        "l_occupation(occ_code,occ_name) values('998','อาชีพทดสอบแปด')",
        "l_nation(nat_code,name_th) values('099','ไทย')",
        "l_marital_status(mar_code,mar_name) values('1','โสด')",
        "l_demand(seq,name,maininscl,demand_claim,svctype,page8) values(0,'ทดสอบแปด OP ทั่วไป','UCS','OP','O','N')",
        "l_demand_ipd(seq,name,maininscl,svctype) values(0,'ทดสอบแปด IP ทั่วไป','UCS','I')",
        "l_projectcode(code,name,maininscl) values('PRJ008','โครงการทดสอบแปด','UCS')",
        "l_icd101(code,desc_r,valid) values('J008','Test eight nasopharyngitis','T')",
        "l_icd101(code,desc_r,valid) values('J018','Test eight sinusitis','T')",
        "l_icdcm(code,desc_r,valid) values('8808','Test eight procedure','T')"}

    Private Sub Setup()
        TestDatabase.Connect()
        ClsVariableShare.WinApp_UserName = "b8user"
        Cleanup()
        For Each row In Lookups
            TestDatabase.Sql("insert into " & row)
        Next
        EclaimModule.icd10DS = Nothing ' the screens cache ICD-10 once; an earlier screen's copy lacks these rows
        TestDatabase.Sql("delete from l_confighcode")
        TestDatabase.Sql("insert into l_confighcode(hcode,province_id) values('10008','98')")
        ' The attachment folder the program has beside its exe (the build makes it).
        IO.Directory.CreateDirectory(Application.StartupPath & "\Datas\Attach\")
    End Sub

    Private Sub Cleanup()
        For Each row In Lookups
            Dim table = row.Substring(0, row.IndexOf("("))
            Dim cols = row.Substring(row.IndexOf("(") + 1, row.IndexOf(")") - row.IndexOf("(") - 1).Split(","c)
            Dim vals = row.Substring(row.IndexOf("values(") + 7).TrimEnd(")"c).Split(","c)
            Dim where = String.Join(" and ", cols.Select(Function(c, i) c & "=" & vals(i)))
            TestDatabase.Sql("delete from " & table & " where " & where)
        Next
        TestDatabase.Sql("delete from l_confighcode where hcode='10008'")
        ' The claims of hospital 10008 and every row under them.
        For Each table In EclaimModule.GetMTableExceptRegister().Where(Function(t) t <> "M_SUM_SUBFUND") ' no claim column
            TestDatabase.Sql("delete from " & table & " where eclaim_no in (select eclaim_no from m_registerdata where hcode like '10008%')")
        Next
        TestDatabase.Sql("delete from m_registerdata where hcode like '10008%'")
    End Sub

    Private Shared Sub Dump(ByVal d As Dialogs, ByVal tag As String)
        IO.File.AppendAllText("/tmp/b8/seen.txt", tag & vbLf & String.Join(vbLf, d.Seen) & vbLf)
    End Sub

    ''' <summary>A control by its Name (PatientForm's controls are Protected).</summary>
    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A button, with the tab pages that hold it brought to the front as a user does before clicking.</summary>
    Private Shared Function Btn(ByVal f As Form, ByVal name As String) As Button
        Dim b = C(Of Button)(f, name)
        Dim p As Control = b.Parent
        While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        End While
        Return b
    End Function

    ''' <summary>Runs a form's own event handler (Private in PatientForm) as the control's event does.</summary>
    Private Shared Sub Raise(ByVal f As Form, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        Dim t As Type = f.GetType()
        Do
            Dim m = t.GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.DeclaredOnly)
            If m IsNot Nothing Then m.Invoke(f, {sender, e}) : Return
            t = t.BaseType
        Loop
    End Sub

    ''' <summary>Types a code into a look-up box and presses Enter, which picks the first row of its pop-up grid.</summary>
    Private Shared Sub TypeCode(ByVal f As Form, ByVal box As String, ByVal code As String)
        Dim t = C(Of TextBox)(f, box)
        t.Text = code
        Raise(f, box & "_KeyDown", t, New KeyEventArgs(Keys.Enter))
    End Sub

    '' <summary>Clicks an item of the form's ExplorerBar by its text, as the link in the bar does.</summary>
    Private Shared Sub ClickBar(ByVal f As Form, ByVal text As String)
        Dim bar = C(Of Janus.Windows.ExplorerBar.ExplorerBar)(f, "ExplorerBar1")
        For Each link As Control In bar.Controls
            If link.Text = text Then
                bar.GetType().GetMethod("Link_LinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {link, Nothing})
                Return
            End If
        Next
        Throw New ArgumentException(text)
    End Sub

    <Fact>
    Public Sub Explore()
        Setup()
        Using d As New Dialogs
            d.OnDialog = Sub(dlg)
                             If dlg.Text = "คำยืนยัน" Then dlg.DialogResult = DialogResult.Yes
                             If TypeOf dlg Is frmSearchDataOPDandIPD Then
                                 C(Of TextBox)(dlg, "txtHN").Text = "H8000001"
                                 Btn(dlg, "cmdSearchData").PerformClick()
                                 Dim lv = C(Of ListView)(dlg, "lsvResult")
                                 IO.File.AppendAllText("/tmp/b8/seen.txt", "found " & lv.Items.Count & vbLf)
                                 lv.Items(0).Selected = True
                                 Raise(dlg, "lsvResult_Click", lv, EventArgs.Empty)
                             End If
                         End Sub
            Dim f As New frmRegis_OPD
            f.Show()
            Application.DoEvents()
            Dump(d, "load")
            Btn(f, "cmdAdd").PerformClick()
            C(Of TextBox)(f, "txtHN").Text = "H8000001"
            C(Of MaskedTextBox)(f, "txtID_Card").Text = "3100600123468"
            C(Of TextBox)(f, "txtFname").Text = "สมชาย"
            C(Of TextBox)(f, "txtLname").Text = "ทดสอบแปด"
            C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateBirth").Value = New Date(1980, 5, 1)
            C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateAdmit").Value = New Date(2024, 3, 15)
            C(Of MaskedTextBox)(f, "txtTimeAdmit").Text = "0930"
            TypeCode(f, "txtICD10_1", "J008")
            TypeCode(f, "txtICD10_2", "J018")
            C(Of ComboBox)(f, "cboTypeICD").SelectedIndex = 0
            Dump(d, "dx2 [" & C(Of TextBox)(f, "txtICD10_2").Text & "][" & C(Of TextBox)(f, "txtNameICD10_2").Text & "][" & C(Of DataGridView)(f, "dvgDisplayICD10_2").Rows.Count & "]")
            Btn(f, "cmdAdd_ICD101").PerformClick()
            TypeCode(f, "txtICDCM", "8808")
            Btn(f, "cmdAdd_ICDCM").PerformClick()
            C(Of TextBox)(f, "txtCost_SEV01").Text = "150.00"
            Application.DoEvents()
            Dump(d, "filled " & C(Of ListView)(f, "lsvICD101List").Items.Count & "|" & C(Of ListView)(f, "lsvICDCMList").Items.Count & "|" & C(Of TextBox)(f, "txtCost_SUMSALL").Text)
            Btn(f, "cmdSave").PerformClick()
            Application.DoEvents()
            Dump(d, "save")
            f.Close()
            f = New frmRegis_OPD
            f.Show()
            ClickBar(f, "ค้นหาข้อมูลผู้ป่วยนอก")
            Dump(d, "search " & C(Of TextBox)(f, "txtFname").Text & "|" & C(Of TextBox)(f, "txtNameICD10_1").Text & "|" & C(Of ListView)(f, "lsvICD101List").Items.Count & "|" & C(Of ListView)(f, "lsvICDCMList").Items.Count & "|" & C(Of TextBox)(f, "txtCost_SEV01").Text & "|" & C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateAdmit").Text)
            Btn(f, "cmdEdit").PerformClick()
            C(Of TextBox)(f, "txtFname").Text = "สมศักดิ์"
            Btn(f, "cmdSave").PerformClick()
            Dump(d, "edit")
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ExploreIPD()
        Setup()
        Using d As New Dialogs
            d.OnDialog = Sub(dlg)
                             If dlg.Text = "คำยืนยัน" Then dlg.DialogResult = DialogResult.Yes
                             If TypeOf dlg Is frmSearchDataOPDandIPD Then
                                 C(Of TextBox)(dlg, "txtHN").Text = "H8000002"
                                 Btn(dlg, "cmdSearchData").PerformClick()
                                 Dim lv = C(Of ListView)(dlg, "lsvResult")
                                 IO.File.AppendAllText("/tmp/b8/seen.txt", "found " & lv.Items.Count & vbLf)
                                 lv.Items(0).Selected = True
                                 Raise(dlg, "lsvResult_Click", lv, EventArgs.Empty)
                             End If
                         End Sub
            Dim f As New frmRegis_IPD
            f.Show()
            Application.DoEvents()
            Dump(d, "load")
            Btn(f, "cmdAdd").PerformClick()
            C(Of TextBox)(f, "txtHN").Text = "H8000002"
            C(Of TextBox)(f, "txtAN").Text = "A8000002"
            C(Of MaskedTextBox)(f, "txtID_Card").Text = "3100600123468"
            C(Of TextBox)(f, "txtFname").Text = "สมหญิง"
            C(Of TextBox)(f, "txtLname").Text = "ทดสอบแปด"
            C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateBirth").Value = New Date(1975, 1, 2)
            C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateAdmit").Value = New Date(2024, 3, 10)
            C(Of MaskedTextBox)(f, "txtTimeAdmit").Text = "0800"
            C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateDsc").Value = New Date(2024, 3, 14)
            C(Of MaskedTextBox)(f, "txtTimeDsc").Text = "1000"
            Raise(f, "cboDISCHS_GotFocus", Nothing, EventArgs.Empty)
            C(Of ComboBox)(f, "cboDISCHS").SelectedIndex = 0
            Raise(f, "cboDISCHT_GotFocus", Nothing, EventArgs.Empty)
            C(Of ComboBox)(f, "cboDISCHT").SelectedIndex = 0
            TypeCode(f, "txtICD10_1", "J008")
            TypeCode(f, "txtICD10_2", "J018")
            C(Of ComboBox)(f, "cboTypeICD").SelectedIndex = 0
            Btn(f, "cmdAdd_ICD101").PerformClick()
            TypeCode(f, "txtICDCM", "8808")
            Btn(f, "cmdAdd_ICDCM").PerformClick()
            C(Of TextBox)(f, "txtCost_SEV01").Text = "2500.00"
            Application.DoEvents()
            Dump(d, "filled " & C(Of ListView)(f, "lsvICD101List").Items.Count & "|" & C(Of ListView)(f, "lsvICDCMList").Items.Count & "|" & C(Of ComboBox)(f, "cboDISCHS").Text & "|" & C(Of ComboBox)(f, "cboDISCHT").Text)
            Btn(f, "cmdSave").PerformClick()
            Application.DoEvents()
            Dump(d, "save")
            f.Close()
            f = New frmRegis_IPD
            f.Show()
            ClickBar(f, "ค้นหาข้อมูลผู้ป่วยใน")
            Dump(d, "search " & C(Of TextBox)(f, "txtFname").Text & "|" & C(Of TextBox)(f, "txtNameICD10_1").Text & "|" & C(Of ListView)(f, "lsvICD101List").Items.Count & "|" & C(Of ListView)(f, "lsvICDCMList").Items.Count & "|" & C(Of TextBox)(f, "txtCost_SEV01").Text & "|" & C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateDsc").Text & "|" & C(Of TextBox)(f, "txtAN").Text)
            Btn(f, "cmdEdit").PerformClick()
            C(Of TextBox)(f, "txtFname").Text = "สมศรี"
            Btn(f, "cmdSave").PerformClick()
            Dump(d, "edit")
            f.Close()
        End Using
    End Sub

End Class
