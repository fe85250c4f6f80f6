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
        "l_demand(seq,name,maininscl,demand_claim,svctype,page8) values(1,'ทดสอบแปด OP ทั่วไป','UCS','OP','O','N')",
        "l_demand_ipd(seq,name,maininscl,svctype) values(1,'ทดสอบแปด IP ทั่วไป','UCS','I')",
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
    End Sub

    Private Shared Sub Dump(ByVal d As Dialogs, ByVal tag As String)
        IO.File.AppendAllText("/tmp/b8/seen.txt", tag & vbLf & String.Join(vbLf, d.Seen) & vbLf)
    End Sub

    ''' <summary>A control by its Name (PatientForm's controls are Protected).</summary>
    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Btn(ByVal f As Form, ByVal name As String) As Button
        Return C(Of Button)(f, name)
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

    <Fact>
    Public Sub Explore()
        Setup()
        TestDatabase.Sql("delete from m_registerdata where hn like 'H8%'")
        Using d As New Dialogs
            d.OnDialog = Sub(dlg) If dlg.Text = "คำยืนยัน" Then dlg.DialogResult = DialogResult.Yes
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
            Application.DoEvents()
            Dump(d, "filled " & C(Of TextBox)(f, "txtNameICD10_1").Text & "|" & C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateAdmit").Text & "|" & C(Of MaskedTextBox)(f, "txtTimeAdmit").Text)
            Btn(f, "cmdSave").PerformClick()
            Application.DoEvents()
            Dump(d, "save")
        End Using
    End Sub

End Class
