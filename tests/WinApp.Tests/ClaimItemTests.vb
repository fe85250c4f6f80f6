Imports System.Reflection
Imports Xunit
Imports _eClaim.Framework.WinApp

''' <summary>
''' The claim-item pop-ups the registration screens open: each is opened as its opener opens it,
''' finds lookup rows this class inserts (codes T9...), computes, adds and deletes items, hands
''' its items to the claim, and gets them back when the claim is saved and opened again.
''' </summary>
Public Class ClaimItemTests
    Implements IDisposable

    ''' <summary>
    ''' The same day as the New Date(2026, 12, 15) given to the pop-ups that take a Date: 2026 + 543
    ''' = 2569.
    ''' </summary>
    Const AdmitText As String = "15/12/2569"   ' dateAdmit.Text: dd/MM/yyyy, Buddhist year
    ''' <summary>
    ''' SaveAndReload gives the claim this number. Cleanup clears the item tables by it, in addition
    ''' to the HN-based deletes that cover claims entered on a screen.
    ''' </summary>
    Const ClaimNo As String = "T9000000001"

    ''' <summary>
    ''' Each test starts connected, with rows left by a failed earlier run removed. EclaimModule.Reg
    ''' is cleared, so no claim from an earlier test is carried into this one.
    ''' </summary>
    Public Sub New()
        TestDatabase.Connect()
        Cleanup()
        EclaimModule.Reg = Nothing
    End Sub

    ''' <summary>
    ''' Deletes the test's rows, then closes every form still open, so the next test starts with
    ''' none.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
        Using d As New Dialogs   ' a registration screen left editing asks before it closes
            d.OnDialog = Sub(dlg) dlg.DialogResult = DialogResult.No
            ' OpenForms is copied with ToList first, because each Close removes its form from the
            ' collection being walked.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                f.Close()
            Next
        End Using
    End Sub

    ' Lookup rows the registration screen reads, made here and removed afterwards (hospital 10009).
    Private Shared ReadOnly RegistrationLookups As String() = {
        "l_hospital (province_id, hmain, subtype, hname) values ('97', '10009', '1', 'T9 hospital')",
        "l_province (province_name, province_id) values ('T9 province', '97')",
        "l_titles (titlecode, titlename) values ('9', 'T9')",
        "l_occupation (occ_code, occ_name) values ('997', 'T9 occupation')",
        "l_nation (nat_code, name_th) values ('097', 'T9 nation')",
        "l_marital_status (mar_code, mar_name) values ('9', 'T9 marital')",
        "l_demand_ipd (seq, name, maininscl, svctype) values (9, 'T9 IP', 'UCS', 'I')",
        "l_projectcode (code, name, maininscl) values ('T9PRJ', 'T9 project', 'UCS')"}

    Private Shared Sub Cleanup()
        ' Deletes the item rows and in-use records of claims whose HN starts with H9. They go
        ' before m_registerdata, which is deleted next, because the subquery finds those claims
        ' through it.
        For Each t In EclaimModule.GetMTableExceptRegister().Concat({"l_accessing_data"})
            TestDatabase.Sql("delete from " & t & " where eclaim_no in (select eclaim_no from m_registerdata where hn like 'H9%')")
        Next
        TestDatabase.Sql("delete from m_registerdata where hn like 'H9%'")
        ' Removes the hospital configuration and the claim type that the screen tests add.
        TestDatabase.Sql("delete from l_confighcode where hcode = '10009'")
        TestDatabase.Sql("delete from l_demand where name = 'T9 OP'")
        For Each row In RegistrationLookups
            ' Turns each insert text into a delete by its first column. The table is the text
            ' before the first space, the column is the first name inside the parentheses, and the
            ' value is the first item after "values (". For example, "l_titles (titlecode,
            ' titlename) values ('9', 'T9')" gives "delete from l_titles where titlecode = '9'".
            TestDatabase.Sql("delete from " & row.Substring(0, row.IndexOf(" ")) & " where " & row.Substring(row.IndexOf("(") + 1).Split(","c)(0) & " = " & row.Substring(row.IndexOf("values (") + 8).Split(","c)(0))
        Next
        TestDatabase.Sql("delete from l_drug_catalog where hospdrugcode like 'T9%'")
        TestDatabase.Sql("delete from l_hospitel where code like 'T9%'")
        TestDatabase.Sql("delete from l_serviceother where code = 'XXX19'")
        TestDatabase.Sql("delete from l_drug_group where grpname like 'T9%'")
        TestDatabase.Sql("delete from l_drug_dosageform where dosageform like 'T9%'")
        TestDatabase.Sql("delete from l_caformula where caf_claimcode like 'T9%'")
        TestDatabase.Sql("delete from l_caprotocol where capcode like 'T9%'")
        TestDatabase.Sql("delete from l_cagroup where cagcode like 'T9%'")
        ' These are the item tables that SaveAndReload writes for ClaimNo.
        For Each t In {"m_sev6", "m_sev7", "m_sev8", "m_sev12", "m_sev13", "m_sev15", "m_intensive_care_units", "m_medical_supplies", "m_instrument", "m_serviceother", "m_specialdiag", "m_drug"}
            TestDatabase.Sql("delete from " & t & " where eclaim_no = '" & ClaimNo & "'")
        Next
        ' These are the lookup rows the item tests insert, all with codes beginning T9 (for
        ' example T9Sev6A from InsertItems).
        For Each t In {"l_sev6", "l_sev7", "l_sev8", "l_sev12", "l_sev13", "l_sev15", "l_intensive_care_units", "l_medical_supplies", "l_serviceother", "l_specialdiag", "l_instrumentitem"}
            TestDatabase.Sql("delete from " & t & " where code like 'T9%'")
        Next
    End Sub

    ' A control of a form by its designer name (the designer's fields are Friend).
    Private Shared Function C(Of T)(ByVal f As Form, ByVal name As String) As T
        ' Uses GetProperty rather than GetField, because Visual Basic exposes designer controls
        ' declared WithEvents as properties. A name that does not exist fails with a
        ' NullReferenceException on GetValue.
        Return CType(f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f, Nothing), T)
    End Function

    ' Raises a control's event as the UI does (OnLeave, OnCellDoubleClick, ...).
    Private Shared Sub Raise(ByVal ctl As Control, ByVal method As String, ByVal e As EventArgs)
        ' The overload is chosen by the runtime type of e, so a DataGridViewCellEventArgs finds
        ' OnCellDoubleClick and EventArgs.Empty finds OnLeave or OnClick. Calling the protected On
        ' method runs the form's handlers as a user action would.
        ctl.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    Private Shared Sub Pick(ByVal grid As DataGridView, ByVal row As Integer)
        ' The grid takes the focus as a real double-click would give it; then the given row is
        ' double-clicked in column 0.
        grid.Focus()
        Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    ''' <summary>
    ''' The claim's save and reload through the registration form's own members: the member that
    ''' Save calls for this kind of item writes the pop-up's table for the claim, then the claim's
    ''' module tables are emptied and LoadServiceItem (run when a claim is opened) reads them back.
    ''' </summary>
    Private Shared Sub SaveAndReload(ByVal regis As PatientForm, ByVal saveMember As String)
        ' The claim number and hospital code that the save writes with each item row; 10009 is the
        ' test hospital, which Cleanup removes.
        EclaimModule.Reg.ECLAIM_NO = ClaimNo
        EclaimModule.Reg.HCODE = "10009"
        Dim t As Type = regis.GetType()
        Dim m As MethodInfo = Nothing
        ' Walks from the screen's own type up through its base types with DeclaredOnly, because
        ' reflection does not return a base class's private members through a derived type.
        While m Is Nothing AndAlso t IsNot Nothing
            m = t.GetMethod(saveMember, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
            t = t.BaseType
        End While
        If m Is Nothing Then m = GetType(Helper).GetMethod(saveMember) ' Save_mdrug, which OPD's Save reaches through Imports Helper
        Using d As New Dialogs
            ' A static member is called without a target, and a member that takes parameters gets
            ' the claim as its one argument. The result is the member's Boolean success.
            Dim saved = CBool(m.Invoke(If(m.IsStatic, Nothing, regis), If(m.GetParameters().Length = 0, Nothing, {EclaimModule.Reg})))
            ' On failure, the message lists the dialogs the save showed; the next line then
            ' requires that it showed none.
            Assert.True(saved, String.Join(vbLf, d.Seen))
            Assert.Empty(d.Seen)
        End Using
        ' Empties every EclaimModule field whose name starts with dt or lvi. What LoadServiceItem
        ' shows can then only have come back from the database, not from what the pop-up left in
        ' memory.
        For Each f In GetType(frmCalSev12).Assembly.GetType("_eClaim.Framework.WinApp.EclaimModule").GetFields()
            If f.Name.StartsWith("dt") OrElse f.Name.StartsWith("lvi") Then f.SetValue(Nothing, Nothing)
        Next
        ' LoadServiceItem is a non-public member of PatientForm, the code a claim runs when it is
        ' opened; it refills the module tables that the pop-up reads next.
        GetType(PatientForm).GetMethod("LoadServiceItem", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(regis, Nothing)
        ' The screen is disposed here, so callers do not use regis afterwards.
        regis.Dispose()
    End Sub

    ''' <summary>
    ''' The SEV pop-ups' common job: typing a code or a name lists the lookup rows, a pick fills
    ''' the item, the quantity gives the rate, the request is capped at the rate, add and delete
    ''' edit the list, the totals follow. The pop-up is left holding one item, code2.
    ''' </summary>
    Private Shared Sub FindComputeAddDelete(ByVal f As Form, ByVal code As String, ByVal name2 As String, ByVal code2 As String)
        ' txtCode's text drives the search: grid lists the lookup rows it finds, and items holds
        ' the items added to the claim.
        Dim txtCode = C(Of TextBox)(f, "txtCode")
        Dim grid = C(Of DataGridView)(f, "dgvDisplayItem")
        Dim items = C(Of DataGridView)(f, "dgvItem")
        Using d As New Dialogs
            ' a code not in the lookup finds nothing and adds nothing
            txtCode.Text = "T9NONE"
            ' Setting Text alone fills the result grid, because the search runs as the text
            ' changes, with no button.
            Assert.Equal(0, grid.Rows.Count)
            Assert.Equal("", C(Of TextBox)(f, "txtName").Text)
            C(Of Button)(f, "cmdAddItem").PerformClick()
            Assert.Equal(0, items.Rows.Count)
            ' There is exactly one dialog so far: the warning from the add with no item picked.
            Assert.Contains("กรุณาเลือกรหัสรายการ", Assert.Single(d.Seen))

            ' by name
            txtCode.Text = name2
            ' The name search finds B alone, because A is named "T9 item A".
            Assert.Equal(code2, CStr(Assert.Single(grid.Rows.Cast(Of DataGridViewRow)).Cells(0).Value))

            ' by code: pick, 3 x 120 = 360, a request of 450 is capped at 360 with 90 excess
            txtCode.Text = code
            ' The code prefix & "A" does not occur in B's code, so only A is listed.
            Assert.Equal(1, grid.Rows.Count)
            Pick(grid, 0)
            Assert.Equal("T9 item A", C(Of TextBox)(f, "txtName").Text)
            C(Of TextBox)(f, "txtQty").Text = "3"
            ' The rate is quantity times unit cost, 3 × 120 = 360, shown with two decimals.
            Assert.Equal("360.00", C(Of TextBox)(f, "txtRateCost").Text)
            C(Of TextBox)(f, "txtTOTPay1").Text = "450"
            ' The Leave handler applies the cap, so it is raised here; setting Text alone would
            ' leave 450 in place.
            Raise(C(Of TextBox)(f, "txtTOTPay1"), "OnLeave", EventArgs.Empty)
            Assert.Equal("360.00", C(Of TextBox)(f, "txtTOTPay1").Text)
            Assert.Equal("90.00", C(Of TextBox)(f, "txtTOTCOPay").Text)
            C(Of Button)(f, "cmdAddItem").PerformClick()

            txtCode.Text = code2
            ' Row 0 is now B, the only row its own code lists.
            Pick(grid, 0)
            C(Of TextBox)(f, "txtQty").Text = "2"
            ' 2 × 50 = 100, so a request of 100 is not capped and leaves no excess.
            C(Of TextBox)(f, "txtTOTPay1").Text = "100"
            Raise(C(Of TextBox)(f, "txtTOTPay1"), "OnLeave", EventArgs.Empty)
            C(Of Button)(f, "cmdAddItem").PerformClick()
            Assert.Equal(2, items.Rows.Count)
            ' 360 + 100 = 460 is claimed; the excess total is A's 90 alone.
            Assert.Equal(460D, CDec(C(Of TextBox)(f, "txtTotal_TOTPAY1").Text))
            Assert.Equal(90D, CDec(C(Of TextBox)(f, "txtTotal_TOTCOPAY").Text))

            ' Only row 0, item A, is selected, so the delete removes A and the total falls to 460
            ' − 360 = 100.
            items.ClearSelection()
            items.Rows(0).Selected = True
            C(Of Button)(f, "cmdDelItem").PerformClick()
            Assert.Equal(1, items.Rows.Count)
            Assert.Equal(100D, CDec(C(Of TextBox)(f, "txtTotal_TOTPAY1").Text))
            ' There is still only the one warning from the start; a delete with a row selected
            ' shows no dialog.
            Assert.Equal(1, d.Seen.Count)
        End Using
    End Sub

    Private Shared Sub InsertItems(ByVal table As String, ByVal prefix As String)
        ' Puts two rows in each lookup table. A costs 120; B costs 50 and is named so that a name
        ' search finds only it. The codes are the prefix followed by A or B.
        TestDatabase.Sql(String.Format("insert into {0} (code, maininscl, name, unit, cost) values ('{1}A', 'UCS', 'T9 item A', 'u', 120), ('{1}B', 'UCS', 'T9 item B twelve', 'u', 50)", table, prefix))
    End Sub

    ''' <summary>
    ''' The pop-ups the registration forms open with maininscl, gdate (dateAdmit.Text) and ReadonlyMode
    ''' (frmRegis_OPD.16 / frmRegis_IPD.11 cmdSev6/7/8/12/13/15, cmdFindIcu, cmdFindMedsup): on Close
    ''' the items go to their EclaimModule table and the totals to the claim; the claim (OPD or IPD)
    ''' saves them and reloads them, and the pop-up opened again shows them.
    ''' </summary>
    <Theory>
    <InlineData("frmCalSev6", "l_sev6", "dtSev6", "SEV06", "IPD", "SaveSev6")>
    <InlineData("frmCalSev7", "l_sev7", "dtSev7", "SEV07", "OPD", "SaveSev7")>
    <InlineData("frmCalSev8", "l_sev8", "dtSev8", "SEV08", "IPD", "SaveSev8")>
    <InlineData("frmCalSev12", "l_sev12", "dtSev12", "SEV12", "OPD", "SaveSev12")>
    <InlineData("frmSev13", "l_sev13", "dtSev13", "SEV13", "IPD", "SaveSev13")>
    <InlineData("frmSev15", "l_sev15", "dtSev15", "SEV15", "OPD", "SaveSev15")>
    <InlineData("frmCalculateICU", "l_intensive_care_units", "dtIcu", "SEV01", "IPD", "SaveIcu")>
    <InlineData("frmCalculateMedSupply", "l_medical_supplies", "dtMedSup", "SEV05", "OPD", "SaveMedicalSupplies")>
    Public Sub ItemPopup_FindsComputesAddsDeletes_AndItsItemsAreSavedWithTheClaim(ByVal form As String, ByVal lookup As String, ByVal target As String, ByVal sev As String, ByVal claim As String, ByVal saveMember As String)
        ' The screen is OPD or IPD, as the fifth InlineData value says; SaveAndReload looks up the
        ' save member on this screen's type.
        Dim regis As PatientForm = If(claim = "OPD", CType(New frmRegis_OPD, PatientForm), New frmRegis_IPD)
        ' "T9" plus the form name's last four characters: frmCalSev6 gives T9Sev6, frmCalculateICU
        ' gives T9eICU and frmCalculateMedSupply gives T9pply. Each table's codes therefore start
        ' with T9, as Cleanup expects.
        Dim prefix = "T9" & form.Substring(form.Length - 4)
        InsertItems(lookup, prefix)
        ' The module field is found by name because the InlineData gives it as text; clearing it
        ' makes the pop-up open with no items.
        Dim field = GetType(frmCalSev12).Assembly.GetType("_eClaim.Framework.WinApp.EclaimModule").GetField(target)
        field.SetValue(Nothing, Nothing)
        ' The pop-up is late bound through Object, so maininscl, gdate and ReadonlyMode are set by
        ' name on whichever form the InlineData names. The same function opens it again after the
        ' reload.
        Dim popup = Function() As Form
                        Dim p As Object = Activator.CreateInstance(GetType(frmCalSev12).Assembly.GetType("_eClaim.Framework.WinApp." & form))
                        p.maininscl = "UCS"
                        p.gdate = AdmitText
                        p.ReadonlyMode = False
                        p.Show()
                        Return CType(p, Form)
                    End Function
        Dim f = popup()
        FindComputeAddDelete(f, prefix & "A", "T9 item B twelve", prefix & "B")
        C(Of Button)(f, "cmdClose").PerformClick()
        ' Close moved the one remaining item, B, into the module table named by target.
        Dim dt = CType(field.GetValue(Nothing), DataTable)
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal(prefix & "B", dt.Rows(0)("CODE"))
        ' CallByName reads the claim total named by sev, for example SEV07; 100 is B's claim.
        Assert.Equal(100D, CDec(CallByName(EclaimModule.Reg, sev, CallType.Get)))

        SaveAndReload(regis, saveMember)
        ' The new pop-up reads the module table that LoadServiceItem refilled, so it shows B again
        ' with its total.
        f = popup()
        Dim items = C(Of DataGridView)(f, "dgvItem")
        Assert.Equal(1, items.Rows.Count)
        Assert.Equal(prefix & "B", CStr(items.Rows(0).Cells("CODEDataGridViewTextBoxColumn").Value))
        Assert.Equal(100D, CDec(C(Of TextBox)(f, "txtTotal_TOTPAY1").Text))
    End Sub

    ''' <summary>frmRegis_OPD.9 cmdFindOth: transport and other services, kept as list items.</summary>
    <Fact>
    Public Sub ServiceOther_FindsComputesAddsDeletes_AndItsItemsAreSavedWithTheClaim()
        ' Both rows are valid from 2020 through 2030, around the admit year 2026.
        TestDatabase.Sql("insert into l_serviceother (code, maininscl, name, unit, cost, startdate, expdate) values ('T9SOA', 'UCS', 'T9 item A', 'u', 120, '2020-01-01', '2030-12-31'), ('T9SOB', 'UCS', 'T9 other B', 'u', 50, '2020-01-01', '2030-12-31')")
        EclaimModule.lviServiceOth = Nothing
        Dim regis As New frmRegis_IPD
        Dim f As New frmCalculateSeviceOth
        f.maininscl = "UCS"
        f.ReadonlyMode = False
        ' This pop-up takes gdate as DateofStr gives it: yyyyMMdd with the Buddhist year
        ' ("25691215"), not the screen's text.
        f.gdate = _eClaim.Framework.Common.clsFunction.DateofStr(AdmitText)
        f.Show()
        Using d As New Dialogs
            f.txtServiceCode.Text = "T9NONE"
            ' When nothing is found, the result grid is hidden rather than left empty.
            Assert.False(f.dvgDisplayServiceOther.Visible)
            f.cmdAdd_Service.PerformClick()
            Assert.Equal(0, f.lsvServiceOtherList.Items.Count)

            ' A part of the name finds B alone, since A is named "T9 item A".
            f.txtServiceCode.Text = "T9 other"
            Assert.Equal("T9SOB", CStr(Assert.Single(f.dvgDisplayServiceOther.Rows.Cast(Of DataGridViewRow)).Cells(0).Value))

            f.txtServiceCode.Text = "T9SOA"
            Pick(f.dvgDisplayServiceOther, 0)
            Assert.Equal("T9 item A", f.txtServiceName.Text)
            f.txtService_QTY.Text = "3"
            Assert.Equal("360.00", f.txtService_RATECOST.Text)
            f.txtService_TOTPAY1.Text = "450"
            Raise(f.txtService_TOTPAY1, "OnLeave", EventArgs.Empty)
            ' The claim is capped at 3 × 120 = 360 on Leave, with 450 − 360 = 90 as excess.
            Assert.Equal("360.00", f.txtService_TOTPAY1.Text)
            Assert.Equal("90.00", f.txtService_TOTCOPAY.Text)
            f.cmdAdd_Service.PerformClick()

            f.txtServiceCode.Text = "T9SOB"
            Pick(f.dvgDisplayServiceOther, 0)
            f.txtService_QTY.Text = "2"
            f.txtService_TOTPAY1.Text = "100"
            Raise(f.txtService_TOTPAY1, "OnLeave", EventArgs.Empty)
            f.cmdAdd_Service.PerformClick()
            Assert.Equal(2, f.lsvServiceOtherList.Items.Count)
            ' The totals are text with two decimals: 360 + 100.
            Assert.Equal("460.00", f.txtTotal_TOTPAY1.Text)

            ' Only A is selected, so the delete leaves B's 100.
            f.lsvServiceOtherList.Items(0).Selected = True
            f.cmdDel_Service.PerformClick()
            Assert.Equal("100.00", f.txtTotal_TOTPAY1.Text)
            ' The single dialog is the warning from the add when nothing was found.
            Assert.Contains("กรุณาเลือกรหัสรายการก่อน", Assert.Single(d.Seen))
        End Using
        f.cmdClose.PerformClick()
        ' Close hands the list over as ListViewItems, with the code in SubItems(0), and passes B's
        ' claim to SEV19 as text.
        Assert.Equal("T9SOB", Assert.Single(EclaimModule.lviServiceOth).SubItems(0).Text)
        Assert.Equal("100.00", EclaimModule.Reg.SEV19)

        ' The member name is spelled as the screen declares it.
        SaveAndReload(regis, "SaveSeriveOther")
        ' Opened without maininscl or gdate, the pop-up still lists what lviServiceOth holds after
        ' the reload.
        f = New frmCalculateSeviceOth
        f.Show()
        Assert.Equal("T9SOB", Assert.Single(f.lsvServiceOtherList.Items.Cast(Of ListViewItem)).SubItems(0).Text)
        Assert.Equal("100.00", f.txtTotal_TOTPAY1.Text)
    End Sub

    ''' <summary>
    ''' frmCalculateSeviceOth: an XXX19 row keeps its claim and excess in each other's columns;
    ''' loading it for editing and adding it again leaves them where they were.
    ''' </summary>
    <Fact>
    Public Sub ServiceOther_AnXXX19RowEditedAndAddedAgain_KeepsItsClaimAndExcess()
        ' One XXX19 row, with a unit cost of 100, valid around the admit date.
        TestDatabase.Sql("insert into l_serviceother (code, maininscl, name, unit, cost, startdate, expdate) values ('XXX19', 'UCS', 'T9 XXX19', 'u', 100, '2020-01-01', '2030-12-31')")
        EclaimModule.lviServiceOth = Nothing
        Dim f As New frmCalculateSeviceOth
        f.maininscl = "UCS"
        f.ReadonlyMode = False
        f.gdate = _eClaim.Framework.Common.clsFunction.DateofStr(AdmitText)
        f.Show()
        f.txtServiceCode.Text = "XXX19"
        Pick(f.dvgDisplayServiceOther, 0)
        f.txtService_QTY.Text = "1"
        f.txtService_TOTPAY1.Text = "150"
        ' 1 × 100 = 100 caps the 150 requested, leaving an excess of 50.
        Raise(f.txtService_TOTPAY1, "OnLeave", EventArgs.Empty)
        f.cmdAdd_Service.PerformClick()
        Dim item = Assert.Single(f.lsvServiceOtherList.Items.Cast(Of ListViewItem))
        ' For XXX19 the item holds 50 in SubItems(6) and 100 in SubItems(7), each in the other's
        ' usual column. The texts are kept to compare after the edit.
        Dim stored = {item.SubItems(6).Text, item.SubItems(7).Text}
        Assert.Equal({50D, 100D}, stored.Select(Function(x) CDec(x)))

        item.Selected = True
        ' The double-click loads the selected row back into the fields for editing.
        Raise(f.lsvServiceOtherList, "OnDoubleClick", EventArgs.Empty)
        Using d As New Dialogs   ' the add asks before it overwrites the row
            d.OnDialog = Sub(dlg) dlg.DialogResult = DialogResult.Yes
            f.cmdAdd_Service.PerformClick()
        End Using
        item = Assert.Single(f.lsvServiceOtherList.Items.Cast(Of ListViewItem))
        ' The row is replaced, not added, and both columns keep their exact text.
        Assert.Equal(stored, {item.SubItems(6).Text, item.SubItems(7).Text})
    End Sub

    ''' <summary>
    ''' frmRegis_OPD.13 (refer-out costs): special diagnostic items; each item's group decides which SEV
    ''' total of the claim it adds to.
    ''' </summary>
    <Fact>
    Public Sub SpecialDiag_FindsComputesAddsDeletes_TotalsEachGroup_AndIsSavedWithTheClaim()
        ' The two rows differ in group (7 and 8) and costtype (1 and 0); the group decides which
        ' SEV total an item adds to.
        TestDatabase.Sql("insert into l_specialdiag (code, name, unit, cost, diaggroup, costtype) values ('T9SDA', 'T9 item A', 'u', 120, '7', '1'), ('T9SDB', 'T9 special B', 'u', 50, '8', '0')")
        EclaimModule.lviServiceDetail = Nothing
        Dim regis As New frmRegis_OPD
        Dim f As New frmCalculateSpecialDiag
        ' This pop-up takes gdate as a Date, the same day as AdmitText.
        f.gdate = New Date(2026, 12, 15)
        f.ReadonlyMode = False
        f.Show()
        Using d As New Dialogs
            f.txtServiceCode.Text = "T9NONE"
            Assert.False(f.dvgDisplayServiceDetail.Visible)
            f.cmdAdd_Service.PerformClick()
            Assert.Equal(0, f.lsvServiceDetailList.Items.Count)

            f.txtServiceCode.Text = "T9 special"
            Assert.Equal("T9SDB", CStr(Assert.Single(f.dvgDisplayServiceDetail.Rows.Cast(Of DataGridViewRow)).Cells(0).Value))

            f.txtServiceCode.Text = "T9SDA"
            Pick(f.dvgDisplayServiceDetail, 0)
            Assert.Equal("T9 item A", f.txtServiceName.Text)
            f.txtService_QTY.Text = "3"
            Assert.Equal("360.00", f.txtService_RATECOST.Text)
            f.txtService_TOTPAY1.Text = "450"
            Raise(f.txtService_TOTPAY1, "OnLeave", EventArgs.Empty)
            Assert.Equal("360.00", f.txtService_TOTPAY1.Text)
            Assert.Equal("90.00", f.txtService_TOTCOPAY.Text)
            f.cmdAdd_Service.PerformClick()

            ' A is picked and given a quantity again, then B, which is not price-limited, instead.
            f.txtServiceCode.Text = "T9SDA"
            Pick(f.dvgDisplayServiceDetail, 0)
            ' B's pick must replace A's values in the fields, so B's request of 100 is checked
            ' against B's own 2 × 50 = 100.
            f.txtService_QTY.Text = "3"
            f.txtServiceCode.Text = "T9SDB"
            Pick(f.dvgDisplayServiceDetail, 0)
            f.txtService_QTY.Text = "2"
            f.txtService_TOTPAY1.Text = "100"
            Raise(f.txtService_TOTPAY1, "OnLeave", EventArgs.Empty)
            f.cmdAdd_Service.PerformClick()
            Assert.Equal(2, f.lsvServiceDetailList.Items.Count)
            ' 360 for A plus 100 for B.
            Assert.Equal("460.00", f.txtTotal_TOTPAY1.Text)
            ' Opened again for editing, B's larger claim is not capped.
            f.lsvServiceDetailList.Items(1).Selected = True
            Raise(f.lsvServiceDetailList, "OnDoubleClick", EventArgs.Empty)
            f.txtService_TOTPAY1.Text = "500"
            Raise(f.txtService_TOTPAY1, "OnLeave", EventArgs.Empty)
            ' For B, 500 stays as typed and the excess is 0.00.
            Assert.Equal({"500.00", "0.00"}, {f.txtService_TOTPAY1.Text, f.txtService_TOTCOPAY.Text})

            ' B is still selected, so the delete leaves A's 360. The one dialog is the warning
            ' from the add when nothing was found.
            f.cmdDel_Service.PerformClick()
            Assert.Equal("360.00", f.txtTotal_TOTPAY1.Text)
            Assert.Contains("กรุณาเลือกรหัสรายการก่อน", Assert.Single(d.Seen))
        End Using
        f.cmdClose.PerformClick()
        Assert.Equal("T9SDA", Assert.Single(EclaimModule.lviServiceDetail).SubItems(0).Text)
        ' A is in group 7, so its 360 goes to SEV07 and its excess of 90 to SEV07U. With B gone,
        ' group 8's SEV08 is 0.
        Assert.Equal(360D, CDec(EclaimModule.Reg.SEV07))
        Assert.Equal(90D, CDec(EclaimModule.Reg.SEV07U))
        Assert.Equal(0D, CDec(EclaimModule.Reg.SEV08))

        SaveAndReload(regis, "Save_SpecialDiag")
        f = New frmCalculateSpecialDiag
        f.Show()
        Dim item = Assert.Single(f.lsvServiceDetailList.Items.Cast(Of ListViewItem))
        ' After the reload, the item's claim is in SubItems(5), its group in SubItems(6) and its
        ' excess in SubItems(7). CDec with "0.00" makes the check independent of how many decimals
        ' the database returns.
        Assert.Equal({"T9SDA", "T9 item A", "360.00", "7", "90.00"}, {item.SubItems(0).Text, item.SubItems(1).Text, CDec(item.SubItems(5).Text).ToString("0.00"), item.SubItems(6).Text, CDec(item.SubItems(7).Text).ToString("0.00")})
        Assert.Equal("360.00", f.txtTotal_TOTPAY1.Text)
    End Sub

    ''' <summary>frmCalculateSpecialDiag: of the items a partly typed code lists, the one picked is taken.</summary>
    <Fact>
    Public Sub SpecialDiag_PickingTheSecondItemAPartCodeLists_TakesThatItem()
        ' Unlike the test above, both rows have costtype 1.
        TestDatabase.Sql("insert into l_specialdiag (code, name, unit, cost, diaggroup, costtype) values ('T9SDA', 'T9 item A', 'u', 120, '7', '1'), ('T9SDB', 'T9 special B', 'u', 50, '8', '1')")
        EclaimModule.lviServiceDetail = Nothing
        Dim f As New frmCalculateSpecialDiag
        f.gdate = New Date(2026, 12, 15)
        f.ReadonlyMode = False
        f.Show()
        f.txtServiceCode.Text = "T9SD"
        ' "T9SD" is part of both codes, so both rows are listed.
        Assert.Equal(2, f.dvgDisplayServiceDetail.Rows.Count)
        ' Row 1 is B.
        Pick(f.dvgDisplayServiceDetail, 1)
        Assert.Equal({"T9SDB", "T9 special B"}, {f.txtServiceCode.Text, f.txtServiceName.Text})
        ' This is B's unit cost from its lookup row.
        Assert.Equal(50D, CDec(f.txtService_Cost.Text))
    End Sub

    ''' <summary>frmRegis_OPD.9 cmdFindInstrument: prostheses and instruments (no serial number here).</summary>
    <Fact>
    Public Sub Instrument_FindsComputesAddsDeletes_AndItsItemsAreSavedWithTheClaim()
        ' Two instruments, A with ptype B and B with ptype O; the pop-up, opened with ptype "OP",
        ' finds both.
        TestDatabase.Sql("insert into l_instrumentitem (code, name, unit, cost, choice, sn, flag1, maininscl, ptype) values ('T9INA', 'T9 item A', 'u', 120, '', 'N', '', 'UCS', 'B'), ('T9INB', 'T9 instrument B', 'u', 50, '', 'N', '', 'UCS', 'O')")
        EclaimModule.lviInstrument = Nothing
        Dim regis As New frmRegis_OPD
        Dim f As New frmCalculateInstrument
        f.ptype = "OP"
        f.ReadonlyMode = False
        f.maininscl = "UCS"
        f.gdate = AdmitText
        f.Show()
        Using d As New Dialogs
            f.txtInstrumentID.Text = "T9NONE"
            Assert.False(f.dvgDisplayInstrument.Visible)
            f.cmdAdd_INSTRUMENT.PerformClick()
            Assert.Equal(0, f.lsvInstrumentList.Items.Count)

            f.txtInstrumentID.Text = "T9 instrument"
            Assert.Equal("T9INB", CStr(Assert.Single(f.dvgDisplayInstrument.Rows.Cast(Of DataGridViewRow)).Cells(0).Value))

            f.txtInstrumentID.Text = "T9INA"
            Pick(f.dvgDisplayInstrument, 0)
            Assert.Equal("T9 item A", f.txtInstrumentName.Text)
            f.txtInstrument_QYT.Text = "3"
            ' 3 × 120 = 360.
            Assert.Equal("360.00", f.txtInstrument_RateCost.Text)
            f.txtInstrument_TOTPay1.Text = "450"
            Raise(f.txtInstrument_TOTPay1, "OnLeave", EventArgs.Empty)
            ' The claim is capped on Leave, leaving an excess of 450 − 360 = 90.
            Assert.Equal("360.00", f.txtInstrument_TOTPay1.Text)
            Assert.Equal("90.00", f.txtInstrument_TOTCOPay.Text)
            f.cmdAdd_INSTRUMENT.PerformClick()

            f.txtInstrumentID.Text = "T9INB"
            Pick(f.dvgDisplayInstrument, 0)
            f.txtInstrument_QYT.Text = "2"
            f.txtInstrument_TOTPay1.Text = "100"
            Raise(f.txtInstrument_TOTPay1, "OnLeave", EventArgs.Empty)
            f.cmdAdd_INSTRUMENT.PerformClick()
            Assert.Equal(2, f.lsvInstrumentList.Items.Count)
            Assert.Equal("460.00", f.txtTotal_TOTPAY1.Text)
            ' The excess total is A's 90 alone.
            Assert.Equal("90.00", f.txtTotal_TOTCOPAY.Text)

            f.lsvInstrumentList.Items(0).Selected = True
            f.cmdDel_INSTRUMENT.PerformClick()
            ' The delete removes A, leaving B's 100.
            Assert.Equal("100.00", f.txtTotal_TOTPAY1.Text)
            Assert.Contains("กรุณาเลือกรหัสรายการ", Assert.Single(d.Seen))
        End Using
        f.cmdClose.PerformClick()
        Assert.Equal("T9INB", Assert.Single(EclaimModule.lviInstrument).SubItems(0).Text)
        ' Close hands B to lviInstrument and passes its claim to SEV02 as text.
        Assert.Equal("100.00", EclaimModule.Reg.SEV02)

        SaveAndReload(regis, "SaveInstrument")
        f = New frmCalculateInstrument
        f.Show()
        ' Reopened without its properties, the pop-up lists what lviInstrument holds after the
        ' reload.
        Assert.Equal("T9INB", Assert.Single(f.lsvInstrumentList.Items.Cast(Of ListViewItem)).SubItems(0).Text)
        Assert.Equal("100.00", f.txtTotal_TOTPAY1.Text)
    End Sub

    ''' <summary>
    ''' frmRegis_IPD.5 (leave-day button): leaves between admission and discharge, the leave days of each
    ''' and their sum, handed back in lviLeaveDay and WinApp_Los.
    ''' </summary>
    <Fact>
    Public Sub LeaveDay_AddsCountsAndDeletesLeaves()
        EclaimModule.lviLeaveDay = Nothing
        Dim f As New frmCalculateLeaveDay
        ' Admission runs from day 1 at 08:00 to discharge on day 10 at 10:00 of the same month.
        f.SetTimeAdm = "08:00"
        f.SetTimeDsc = "10:00"
        f.SetDateAdmit = New Date(2026, 12, 1)
        f.SetDateDsc = New Date(2026, 12, 10)
        f.Show()
        Using d As New Dialogs
            ' a leave ending after discharge is refused
            f.ccBackHomeDate.Value = New Date(2026, 12, 9)
            f.txtBackHomeTime.Text = "09:00"
            f.ccBackHosDate.Value = New Date(2026, 12, 11)
            f.txtBackHosTime.Text = "09:00"
            f.btnAddLeaveDay.PerformClick()
            ' The return on day 11 falls after discharge on day 10, so no leave is added.
            Assert.Equal(0, f.lsvLeaveDetails.Items.Count)
            Assert.Contains("มากกว่าวันที่จำหน่าย", Assert.Single(d.Seen))

            f.ccBackHomeDate.Value = New Date(2026, 12, 3)
            f.txtBackHomeTime.Text = "09:00"
            f.ccBackHosDate.Value = New Date(2026, 12, 5)
            f.txtBackHosTime.Text = "09:00"
            f.btnAddLeaveDay.PerformClick()
            f.ccBackHomeDate.Value = New Date(2026, 12, 6)
            f.txtBackHomeTime.Text = "09:00"
            f.ccBackHosDate.Value = New Date(2026, 12, 7)
            f.txtBackHosTime.Text = "09:00"
            f.btnAddLeaveDay.PerformClick()
            Assert.Equal(2, f.lsvLeaveDetails.Items.Count)
            ' Days 3 to 5 give 2 days and days 6 to 7 give 1, so 3 in all.
            Assert.Equal("3", f.txtLeaveDay.Text)

            f.lsvLeaveDetails.Items(0).Selected = True
            f.cmdDel.PerformClick()
            ' Deleting the first leave leaves 1 day.
            Assert.Equal("1", f.txtLeaveDay.Text)
            ' The only dialog is the refusal of the leave that ran past discharge.
            Assert.Equal(1, d.Seen.Count)
        End Using
        f.cmdClose.PerformClick()
        ' lviLeaveDay holds the remaining leave, with its day count in SubItems(4).
        Dim leave = Assert.Single(EclaimModule.lviLeaveDay)
        Assert.Equal("1", leave.SubItems(4).Text)
        ' WinApp_Los gets the leave-day sum as text.
        Assert.Equal("1", ClsVariableShare.WinApp_Los)
        ' frmRegis_IPD.3 Save stores the dates through DateofStr (yyyyMMdd, Buddhist year)
        Assert.Equal({"25691206", "25691207"}, {_eClaim.Framework.Common.clsFunction.DateofStr(leave.SubItems(0).Text), _eClaim.Framework.Common.clsFunction.DateofStr(leave.SubItems(2).Text)})
    End Sub

    ''' <summary>
    ''' frmCalculateLeaveDay opened again with the claim's leaves refuses a new leave that starts
    ''' before the last of them ends, as it does while they are being entered.
    ''' </summary>
    <Fact>
    Public Sub LeaveDay_OpenedAgain_RefusesALeaveOverlappingAnEarlierOne()
        EclaimModule.lviLeaveDay = Nothing
        Dim seen As New List(Of String)
        ' The second leave, days 4 to 6, starts before the first ends on day 5. Each round uses a
        ' new pop-up, which finds the earlier leave through lviLeaveDay.
        For Each leave In {({3, 5}), ({4, 6})}
            Dim f As New frmCalculateLeaveDay
            f.SetTimeAdm = "08:00"
            f.SetTimeDsc = "10:00"
            f.SetDateAdmit = New Date(2026, 12, 1)
            f.SetDateDsc = New Date(2026, 12, 10)
            f.Show()
            Using d As New Dialogs
                f.ccBackHomeDate.Value = New Date(2026, 12, leave(0))
                f.txtBackHomeTime.Text = "09:00"
                f.ccBackHosDate.Value = New Date(2026, 12, leave(1))
                f.txtBackHosTime.Text = "09:00"
                f.btnAddLeaveDay.PerformClick()
                ' The dialogs of both rounds are gathered; only the second round shows one.
                seen.AddRange(d.Seen)
            End Using
            f.cmdClose.PerformClick()
        Next
        Assert.Contains("การลาครั้งล่าสุด", Assert.Single(seen))
        ' Only the first leave is kept; its start is in SubItems(0) as dd/MM/yyyy with the
        ' Buddhist year.
        Assert.Equal("03/12/2569", Assert.Single(EclaimModule.lviLeaveDay).SubItems(0).Text)
    End Sub

    ''' <summary>
    ''' frmRegis_OPD.16 cmdFindDrug: the drug catalogue; home drugs (category 3 for an OPD claim) total
    ''' into SEV04, drugs used in hospital into SEV03.
    ''' </summary>
    <Fact>
    Public Sub DrugCatalog_FindsComputesAddsDeletes_AndItsDrugsAreSavedWithTheClaim()
        ' Two catalogue drugs, A at 120 and B at 50 a unit, both effective from 2020.
        TestDatabase.Sql("insert into l_drug_catalog (hospdrugcode, tmtid, genericname, tradename, content, dosageform, strength, unitprice, ised, ndc24, updateflag, dateeffective) values " &
                         "('T9DRA', '1', 'T9 item A', 'T9 trade A', 'tab', 'T9TAB', '1 mg', 120, 'E', 'T9NDCA', 'A', '2020-01-01'), ('T9DRB', '2', 'T9 drug B', 'T9 trade B', 'tab', 'T9CAP', '5 mg', 50, 'E', 'T9NDCB', 'A', '2020-01-01')")
        ' Adds the dr01 group only when it is missing; Cleanup removes groups by grpname, so a
        ' dr01 row already there is left alone.
        TestDatabase.Sql("insert into l_drug_group (grpcode, grpname) select 'dr01', 'T9 essential' from dual where not exists (select 1 from l_drug_group where grpcode = 'dr01')")
        EclaimModule.dtDrug = Nothing
        Dim regis As New frmRegis_IPD
        Dim f As New frmDrugCatalog
        ' With PersonType "O", the drug is stored as category 3, which sends its total to SEV04.
        f.PersonType = "O"
        f.ReadonlyMode = False
        ' This pop-up takes gdate as the Date's text in the current culture.
        f.gdate = CStr(New Date(2026, 12, 15))
        f.maininscl = "UCS"
        f.Show()
        Using d As New Dialogs
            f.txtDrugID.Text = "T9NONE"
            Assert.False(f.dvgDisplayDrug.Visible)
            f.cmdAdd.PerformClick()
            Assert.Equal(0, f.dgvDrug.Rows.Count)

            f.txtDrugID.Text = "T9 drug"
            Assert.Equal("T9DRB", CStr(Assert.Single(f.dvgDisplayDrug.Rows.Cast(Of DataGridViewRow)).Cells("COLHOSPDRUGCODE").Value))

            f.txtDrugID.Text = "T9DRA"
            Pick(f.dvgDisplayDrug, 0)
            Assert.Equal("T9 item A", f.txtDrugName.Text)
            f.txtDrug_QYT.Text = "3"
            ' The drug pop-up computes on LostFocus, not Leave; 3 × 120 = 360 fills the claim
            ' itself.
            Raise(f.txtDrug_QYT, "OnLostFocus", EventArgs.Empty)
            Assert.Equal(360D, CDec(f.txtDrug_TOTPay1.Text))
            f.cmdAdd.PerformClick()

            f.txtDrugID.Text = "T9DRB"
            Pick(f.dvgDisplayDrug, 0)
            f.txtDrug_QYT.Text = "2"
            Raise(f.txtDrug_QYT, "OnLostFocus", EventArgs.Empty)
            f.cmdAdd.PerformClick()
            ' 360 + 100 gives the 460.00 total.
            Assert.Equal(2, f.dgvDrug.Rows.Count)
            Assert.Equal("460.00", f.txtTotal_TOTPAY1.Text)

            f.dgvDrug.ClearSelection()
            ' Only A is selected, so the delete leaves B's 100.
            f.dgvDrug.Rows(0).Selected = True
            f.cmdDel.PerformClick()
            Assert.Equal("100.00", f.txtTotal_TOTPAY1.Text)
            Assert.Contains("กรุณาเลือกรหัสรายการก่อน", Assert.Single(d.Seen))
        End Using
        f.cmdClose.PerformClick()
        ' dtDrug holds typed M_DRUGRow rows rather than list items.
        Dim drug = Assert.Single(EclaimModule.dtDrug.Rows.Cast(Of _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGRow))
        Assert.Equal("T9DRB", drug.DID)
        Assert.Equal("3", drug.CATEGORY)
        Assert.Equal(100D, CDec(EclaimModule.Reg.SEV04))
        ' No drug is used in hospital, so SEV03 is 0.
        Assert.Equal(0D, CDec(EclaimModule.Reg.SEV03))

        ' Save_mdrug is not a member of the screen, so SaveAndReload finds it on Helper.
        SaveAndReload(regis, "Save_mdrug")
        f = New frmDrugCatalog
        f.Show()
        ' After the reload, the drug grid shows B from dtDrug.
        Assert.Equal("T9DRB", CStr(Assert.Single(f.dgvDrug.Rows.Cast(Of DataGridViewRow)).Cells("DIDDataGridViewTextBoxColumn").Value))
        Assert.Equal("100.00", f.txtTotal_TOTPAY1.Text)
    End Sub

    ''' <summary>
    ''' frmDrugCatalog's search button opens frmDrugSearch: name, strength and dosage form filter the
    ''' catalogue; the chosen drug fills the catalogue's item.
    ''' </summary>
    <Fact>
    Public Sub DrugSearch_FiltersTheCatalogue_AndFillsTheChosenDrugIn()
        TestDatabase.Sql("insert into l_drug_catalog (hospdrugcode, tmtid, genericname, tradename, content, dosageform, strength, unitprice, ised, ndc24, updateflag, dateeffective) values " &
                         "('T9DRA', '1', 'T9 item A', 'T9 trade A', 'tab', 'T9TAB', '1 mg', 120, 'E', 'T9NDCA', 'A', '2020-01-01'), ('T9DRB', '2', 'T9 drug B', 'T9 trade B', 'cap', 'T9CAP', '5 mg', 50, 'E', 'T9NDCB', 'A', '2020-01-01')")
        ' Dosage forms for the search dialog's combo box.
        TestDatabase.Sql("insert into l_drug_dosageform (dosageform) values ('T9TAB'), ('T9CAP')")
        TestDatabase.Sql("insert into l_drug_group (grpcode, grpname) select 'dr01', 'T9 essential' from dual where not exists (select 1 from l_drug_group where grpcode = 'dr01')")
        EclaimModule.dtDrug = Nothing
        Dim f As New frmDrugCatalog
        f.PersonType = "O"
        f.gdate = CStr(New Date(2026, 12, 15))
        f.maininscl = "UCS"
        f.Show()
        Dim found As New List(Of Integer)
        Using d As New Dialogs
            ' The search dialog is driven from here while it is shown; found collects the row
            ' count of each search.
            d.OnDialog = Sub(dlg)
                             Dim s = DirectCast(dlg, frmDrugSearch)
                             ' T9NONE finds 0. "T9" with dosage form T9CAP finds B alone.
                             ' Resetting the dosage box to index 0 drops that filter, and strength
                             ' "1 mg" then finds A alone.
                             s.tbxDrugName.Text = "T9NONE"
                             s.btnDrugSearch.PerformClick()
                             found.Add(s.dgvDruglist.Rows.Count)
                             s.tbxDrugName.Text = "T9"
                             s.cboDosegefm.SelectedValue = "T9CAP"
                             s.btnDrugSearch.PerformClick()
                             found.Add(s.dgvDruglist.Rows.Count)
                             s.cboDosegefm.SelectedIndex = 0
                             s.tbxStrength.Text = "1 mg"
                             s.btnDrugSearch.PerformClick()
                             found.Add(s.dgvDruglist.Rows.Count)
                             ' Button1 takes row 0, A, for the catalogue.
                             s.dgvDruglist.Rows(0).Selected = True
                             s.Button1.PerformClick()
                         End Sub
            ' the designer hides the button (Visible = False), so its click is raised directly
            Raise(f.btnDrugSearch, "OnClick", EventArgs.Empty)
        End Using
        Assert.Equal({0, 1, 1}, found)
        Assert.Equal("T9DRA", f.txtDrugID.Text)
        Assert.Equal("T9 trade A", f.txtDrugName.Text)
        ' The catalogue shows A's trade name and dosage form.
        Assert.Equal("T9TAB", f.txtDrug_Dosageform.Text)
    End Sub

    ''' <summary>frmDrugSearch's select button before any search: no row is chosen and the dialog stays open.</summary>
    <Fact>
    Public Sub DrugSearch_SelectBeforeSearching_ChoosesNothing()
        Dim s As New frmDrugSearch
        s.Show()
        s.Button1.PerformClick()
        ' Nothing was picked, so selectRow stays Nothing and the dialog stays visible.
        Assert.Null(s.selectRow)
        Assert.True(s.Visible)
    End Sub

    ''' <summary>frmRegis_OPD.6 btnCASearch: cancer formulas by group, protocol and formula.</summary>
    <Fact>
    Public Sub CASearch_ListsTheFormulasOfAGroupAndProtocol_AndReturnsTheChosenOne()
        ' T9G2 has no protocol or formula.
        TestDatabase.Sql("insert into l_cagroup (cagcode, cagname) values ('T9G1', 'T9 group'), ('T9G2', 'T9 empty group')")
        TestDatabase.Sql("insert into l_caprotocol (capcode, capname, cagcode) values ('T9P1', 'T9 protocol', 'T9G1')")
        TestDatabase.Sql("insert into l_caformula (caf_claimcode, cafname, capcode, cagcode, ca_type, caf_rate) values ('T9F1', 'T9 formula one', 'T9P1', 'T9G1', 'C', 1000), ('T9F2', 'T9 formula two', 'T9P1', 'T9G1', 'C', 2000)")
        Dim f As New frmCASearch
        f.cyear = "2026"
        ' checkdate is yyyyMMdd with the Buddhist year; cyear is the Gregorian year.
        f.checkdate = _eClaim.Framework.Common.clsFunction.DateofStr(AdmitText)
        f.Show()
        f.cboCaGroup.SelectedValue = "T9G2"
        f.btnCASearch.PerformClick()
        ' The empty group lists nothing.
        Assert.Equal(0, f.dgvCAlist.Rows.Count)

        f.cboCaGroup.SelectedValue = "T9G1"
        f.cboCaProtocol.SelectedValue = "T9P1"
        f.btnCASearch.PerformClick()
        ' The group and protocol list both formulas.
        Assert.Equal(2, f.dgvCAlist.Rows.Count)
        f.cboCaFormula.SelectedValue = "T9F2"
        ' The formula box shows the code and the name.
        Assert.Equal("T9F2 T9 formula two", f.cboCaFormula.Text)
        f.btnCASearch.PerformClick()
        ' The formula filter narrows the list to T9F2.
        Assert.Equal(1, f.dgvCAlist.Rows.Count)

        Pick(f.dgvCAlist, 0)
        ' The pick hides the dialog; selectRow holds the chosen row together with its protocol and
        ' group names.
        Assert.False(f.Visible)
        Assert.Equal("T9F2", f.selectRow("caf_claimcode"))
        Assert.Equal("T9 protocol", f.selectRow("capname"))
        Assert.Equal("T9 group", f.selectRow("cagname"))
    End Sub

    ''' <summary>
    ''' frmRegis_IPD.10 cmdFindIcu: an intensive-care item may name the hospitel it was given in, from
    ''' the hospitels enabled for that item; the hospitel is saved with the item.
    ''' </summary>
    <Fact>
    Public Sub Icu_FindsTheItemsHospitel_AndSavesItWithTheItem()
        ' One ICU item and two hospitels, each enabled for a different item code.
        TestDatabase.Sql("insert into l_intensive_care_units (code, maininscl, name, unit, cost) values ('T9ICH1', 'UCS', 'T9 room', 'day', 120)")
        TestDatabase.Sql("insert into l_hospitel (maininscl, enabled, code, name, hcode, hname) values ('UCS', 'Y', 'T9ICH1', 'T9 room', 'T9H01', 'T9 hospitel one'), ('UCS', 'Y', 'T9ICH2', 'T9 other room', 'T9H02', 'T9 hospitel two')")
        EclaimModule.dtIcu = Nothing
        Dim regis As New frmRegis_IPD
        Dim f As New frmCalculateICU
        f.maininscl = "UCS"
        f.gdate = AdmitText
        f.ReadonlyMode = False
        f.Show()
        f.txtCode.Text = "T9ICH1"
        Pick(f.dgvDisplayItem, 0)
        ' Picking the item enables the hospitel box.
        Assert.True(f.txtCodeHotel.Enabled)
        f.txtCodeHotel.Text = "T9H02"
        ' T9H02 belongs to T9ICH2, so nothing is listed for this item.
        Assert.False(f.dgvDisplayItemHotel.Visible)
        f.txtCodeHotel.Text = "hospitel"
        ' "hospitel" is in both names, but only T9H01 is enabled for T9ICH1.
        Assert.Equal("T9H01", CStr(Assert.Single(f.dgvDisplayItemHotel.Rows.Cast(Of DataGridViewRow)).Cells(0).Value))
        Pick(f.dgvDisplayItemHotel, 0)
        Assert.Equal("T9 hospitel one", f.txtNameHotel.Text)
        f.txtQty.Text = "1"
        f.txtTOTPay1.Text = "120"
        Raise(f.txtTOTPay1, "OnLeave", EventArgs.Empty)
        f.cmdAddItem.PerformClick()
        f.cmdClose.PerformClick()
        ' Close hands the item to dtIcu together with its hospitel.
        Assert.Equal("T9H01", EclaimModule.dtIcu(0).HOSPITEL)

        SaveAndReload(regis, "SaveIcu")
        ' The hospitel comes back from the database after the reload.
        Assert.Equal("T9H01", EclaimModule.dtIcu(0).HOSPITEL)
    End Sub

    ''' <summary>
    ''' frmRegis_OPD.16 cmdSev7: a lab item found by its TMLT code or name brings its lab code, TMLT
    ''' and LOINC codes, which are saved with the item.
    ''' </summary>
    <Fact>
    Public Sub Sev7_FindsALabItemByTmlt_AndSavesItsCodes()
        ' A lab row with its lab code, TMLT code and name, and LOINC code.
        TestDatabase.Sql("insert into l_sev7 (code, maininscl, name, unit, cost, labcode, tmltcode, tmltname, hcode_price, loinc) values ('T9LAB1', 'UCS', 'T9 lab', 'test', 80, 'T9LC1', 'T9TMLT1', 'T9 tmlt glucose', 75, 'T9-LOINC')")
        EclaimModule.dtSev7 = Nothing
        Dim regis As New frmRegis_OPD
        Dim f As New frmCalSev7
        ' anc and proj are set empty before Show.
        f.anc = ""
        f.proj = ""
        f.maininscl = "UCS"
        f.gdate = AdmitText
        f.ReadonlyMode = False
        f.Show()
        Assert.True(f.txtTMLTCode.Enabled)
        f.txtTMLTCode.Text = "T9NONE"
        ' An unknown TMLT code hides the TMLT grid.
        Assert.False(f.dgvDisplayItemTMLT.Visible)
        f.txtTMLTCode.Text = "tmlt glucose"
        ' A part of the TMLT name lists the row.
        Assert.Equal(1, f.dgvDisplayItemTMLT.Rows.Count)
        f.txtTMLTCode.Text = "T9TMLT1"
        Pick(f.dgvDisplayItemTMLT, 0)
        ' Picking the TMLT row fills the item's code and name along with its lab and LOINC codes.
        Assert.Equal({"T9LAB1", "T9 lab", "T9LC1", "T9-LOINC"}, {f.txtCode.Text, f.txtName.Text, f.txtCodeLab.Text, f.txtLOINC.Text})
        f.txtQty.Text = "1"
        f.txtTOTPay1.Text = "80"
        Raise(f.txtTOTPay1, "OnLeave", EventArgs.Empty)
        f.cmdAddItem.PerformClick()
        f.cmdClose.PerformClick()

        SaveAndReload(regis, "SaveSev7")
        Dim item = EclaimModule.dtSev7(0)
        ' All four codes are in dtSev7 after the save and reload.
        Assert.Equal({"T9LAB1", "T9LC1", "T9TMLT1", "T9-LOINC"}, {item.CODE, item.LABCODE, item.TMLTCODE, item.LOINC})
    End Sub

    ''' <summary>A control of the registration screen by its name (PatientForm's controls are Protected).</summary>
    Private Shared Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' Controls.Find with True searches nested containers; a missing name fails on index 0.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks a registration screen's button as a user does: its tab brought to the front, then a click if it can be clicked.</summary>
    Private Shared Sub ClickAsUser(ByVal f As Form, ByVal name As String)
        Dim b = Find(Of Button)(f, name)
        Dim p As Control = b.Parent
        ' Brings every TabPage between the button and the form to the front in its TabControl,
        ' since a control on a hidden page reports Visible as False.
        While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = CType(p, TabPage)
            p = p.Parent
        End While
        ' The name in the message tells which button could not be clicked.
        Assert.True(b.Visible AndAlso b.Enabled, name)
        b.PerformClick()
    End Sub

    ''' <summary>
    ''' Answers the dialogs of a claim entered on a registration screen: confirms its save, keeps it as
    ''' saved when the screen closes, and in each claim-item pop-up adds one item when the pop-up is
    ''' empty, notes what the pop-up lists and closes it with its Close button.
    ''' </summary>
    Private Shared Sub DriveClaimDialogs(ByVal dlg As Form, ByVal seen As List(Of String))
        If dlg.Text = "คำยืนยัน" Then dlg.DialogResult = DialogResult.Yes
        If dlg.Text = "ตรวจสอบ?" Then dlg.DialogResult = DialogResult.No
        Select Case dlg.GetType().Name
            Case "frmCalculateLeaveDay"
                Dim l = DirectCast(dlg, frmCalculateLeaveDay)
                ' Adds an item only to an empty pop-up; on the second opening the claim's saved
                ' items are already there and are only recorded.
                If l.lsvLeaveDetails.Items.Count = 0 Then
                    ' Days 3 to 5 lie inside the claim's stay of day 1 to day 10 and give 2 leave
                    ' days.
                    l.ccBackHomeDate.Value = New Date(2024, 3, 3)
                    l.txtBackHomeTime.Text = "09:00"
                    l.ccBackHosDate.Value = New Date(2024, 3, 5)
                    l.txtBackHosTime.Text = "09:00"
                    l.btnAddLeaveDay.PerformClick()
                End If
                ' Recorded as "leave start-end:days", for example "leave 03/03/2567-05/03/2567:2".
                seen.AddRange(l.lsvLeaveDetails.Items.Cast(Of ListViewItem).Select(Function(x) "leave " & x.SubItems(0).Text & "-" & x.SubItems(2).Text & ":" & x.SubItems(4).Text))
                l.cmdClose.PerformClick()
            Case "frmCalculateInstrument"
                Dim i = DirectCast(dlg, frmCalculateInstrument)
                If i.lsvInstrumentList.Items.Count = 0 Then
                    i.txtInstrumentID.Text = "T9INA"
                    Pick(i.dvgDisplayInstrument, 0)
                    i.txtInstrument_QYT.Text = "3"
                    ' 3 × 120 = 360, so the claim is not capped.
                    i.txtInstrument_TOTPay1.Text = "360"
                    Raise(i.txtInstrument_TOTPay1, "OnLeave", EventArgs.Empty)
                    i.cmdAdd_INSTRUMENT.PerformClick()
                End If
                seen.AddRange(i.lsvInstrumentList.Items.Cast(Of ListViewItem).Select(Function(x) "instrument " & x.SubItems(0).Text & ":" & i.txtTotal_TOTPAY1.Text))
                i.cmdClose.PerformClick()
            Case "frmCalSev7", "frmCalculateICU"
                Dim items = C(Of DataGridView)(dlg, "dgvItem")
                If items.Rows.Count = 0 Then
                    ' These codes come from InsertItems: "T9Sev7" or "T9eICU" followed by A.
                    C(Of TextBox)(dlg, "txtCode").Text = If(TypeOf dlg Is frmCalSev7, "T9Sev7A", "T9eICUA")
                    Pick(C(Of DataGridView)(dlg, "dgvDisplayItem"), 0)
                    C(Of TextBox)(dlg, "txtQty").Text = "3"
                    C(Of TextBox)(dlg, "txtTOTPay1").Text = "360"
                    Raise(C(Of TextBox)(dlg, "txtTOTPay1"), "OnLeave", EventArgs.Empty)
                    C(Of Button)(dlg, "cmdAddItem").PerformClick()
                End If
                ' Recorded as the form name, the code and the pop-up's total.
                seen.AddRange(items.Rows.Cast(Of DataGridViewRow).Select(Function(x) dlg.GetType().Name & " " & CStr(x.Cells("CODEDataGridViewTextBoxColumn").Value) & ":" & C(Of TextBox)(dlg, "txtTotal_TOTPAY1").Text))
                C(Of Button)(dlg, "cmdClose").PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Enters a claim on a registration screen, opens the given pop-ups from its buttons (each adds one
    ''' item), saves it, opens the claim again (SearchReg, as the search screen does), switches to Edit
    ''' and opens the pop-ups again. Returns what the pop-ups listed, in that order.
    ''' </summary>
    Private Shared Function EnterSaveAndReopenClaim(ByVal newForm As Func(Of PatientForm), ByVal hn As String, ByVal fill As Action(Of PatientForm), ByVal buttons As String()) As List(Of String)
        For Each row In RegistrationLookups
            ' The lookup rows the screen reads; Cleanup removes each by its first column.
            TestDatabase.Sql("insert into " & row)
        Next
        ' Adds the hospital configuration only when l_confighcode is empty.
        TestDatabase.Sql("insert into l_confighcode (hcode, province_id) select '10009', '97' from dual where not exists (select 1 from l_confighcode)")
        ClsVariableShare.WinApp_UserName = "b9user"
        ' The Datas\Attach folder under the start-up path is made before the claim is entered.
        IO.Directory.CreateDirectory(Application.StartupPath & "\Datas\Attach\")
        Dim seen As New List(Of String)
        Using d As New Dialogs
            d.OnDialog = Sub(dlg) DriveClaimDialogs(dlg, seen)
            Dim f = newForm()
            f.Show()
            ' cmdAdd starts a new claim before its fields are filled.
            Find(Of Button)(f, "cmdAdd").PerformClick()
            Find(Of TextBox)(f, "txtHN").Text = hn
            Find(Of MaskedTextBox)(f, "txtID_Card").Text = "3100600123468"
            Find(Of TextBox)(f, "txtFname").Text = "สมชาย"
            Find(Of TextBox)(f, "txtLname").Text = "ทดสอบเก้า"
            Find(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateBirth").Value = New Date(1980, 5, 1)
            Find(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateAdmit").Value = New Date(2024, 3, 1)
            Find(Of MaskedTextBox)(f, "txtTimeAdmit").Text = "0800"
            ' fill sets the fields the OPD or IPD screen needs beyond the common ones.
            fill(f)
            For Each b In buttons
                ' Each button opens its pop-up, where DriveClaimDialogs adds one item and records
                ' it.
                ClickAsUser(f, b)
            Next
            ' Separates what the first pass records from what the second pass records.
            seen.Add("--")
            ClickAsUser(f, "cmdSave")
            Assert.Contains(d.Seen, Function(x) x.Contains("เสร็จเรียบร้อยแล้ว"))
            f.Close()

            Dim cmd = _eClaim.Framework.DataAccess.clsDataAccess.Lc_DataAcc.getCommand()
            ' The save gives the claim its number, so the claim is found by its HN. The HN is
            ' unique to this test and starts with H9, so Cleanup removes it.
            cmd.CommandText = "select eclaim_no from m_registerdata where hn = '" & hn & "'"
            Dim claimNo = CStr(cmd.ExecuteScalar())
            ' Emptied as in SaveAndReload, so the reopened claim shows only what came from the
            ' database.
            For Each m In GetType(frmCalSev12).Assembly.GetType("_eClaim.Framework.WinApp.EclaimModule").GetFields()
                If m.Name.StartsWith("dt") OrElse m.Name.StartsWith("lvi") Then m.SetValue(Nothing, Nothing)
            Next
            f = newForm()
            f.Show()
            ' SearchReg loads the saved claim into the new screen.
            f.SearchReg(claimNo)   ' the search screen ignores its result
            ' In edit mode, ClickAsUser then requires each pop-up button to be visible and
            ' enabled.
            ClickAsUser(f, "cmdEdit")
            For Each b In buttons
                ' In the second pass the pop-ups already hold the loaded items, so the items are
                ' only recorded.
                ClickAsUser(f, b)
            Next
            f.Close()
        End Using
        Return seen
    End Function

    ''' <summary>
    ''' An IPD claim entered on frmRegis_IPD keeps the items of its leave-day and intensive-care
    ''' pop-ups through its Save and shows them again when it is opened again.
    ''' </summary>
    <Fact>
    Public Sub IpdClaim_SavesThePopupsItems_AndShowsThemAgainWhenReopened()
        ' ICU lookup rows with codes T9eICUA and T9eICUB, the same prefix that frmCalculateICU
        ' gets in the theory.
        InsertItems("l_intensive_care_units", "T9eICU")
        Dim seen = EnterSaveAndReopenClaim(Function() New frmRegis_IPD, "H9000001",
            Sub(f)
                Find(Of TextBox)(f, "txtAN").Text = "T9AN0001"
                ' Discharge is on day 10, so the leave of days 3 to 5 lies within the stay.
                Find(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateDsc").Value = New Date(2024, 3, 10)
                Find(Of MaskedTextBox)(f, "txtTimeDsc").Text = "1000"
                For Each name In {"cboDISCHS", "cboDISCHT"}   ' their lists are made when they take the focus
                    Dim cbo = Find(Of ComboBox)(f, name)
                    Raise(cbo, "OnGotFocus", EventArgs.Empty)
                    ' Index 0 is chosen after the focus has filled the list.
                    cbo.SelectedIndex = 0
                Next
            End Sub, {"cmdCalLos", "cmdFindIcu"})
        Dim saved = {"leave 03/03/2567-05/03/2567:2", "frmCalculateICU T9eICUA:360.00"}
        ' Both passes must record the same two items, split by "--".
        Assert.Equal(saved.Concat({"--"}).Concat(saved), seen)
    End Sub

    ''' <summary>
    ''' An OPD claim entered on frmRegis_OPD (a claim type whose cost page is open) keeps the items of
    ''' its lab and instrument pop-ups through its Save and shows them again when it is opened again.
    ''' </summary>
    <Fact>
    Public Sub OpdClaim_SavesThePopupsItems_AndShowsThemAgainWhenReopened()
        InsertItems("l_sev7", "T9Sev7")
        ' This is the instrument that DriveClaimDialogs picks as T9INA.
        TestDatabase.Sql("insert into l_instrumentitem (code, name, unit, cost, choice, sn, flag1, maininscl, ptype) values ('T9INA', 'T9 item A', 'u', 120, '', 'N', '', 'UCS', 'B')")
        ' A claim type with the cost page (PAGE7); its seq is its place in the claim-type box, which the
        ' reopened claim selects by seq.
        TestDatabase.Sql("insert into l_demand (seq, name, maininscl, demand_claim, svctype, page7, page8) select count(*), 'T9 OP', 'UCS', 'T9OP', 'O', 'Y', 'N' from l_demand where maininscl = 'UCS'")
        Dim seen = EnterSaveAndReopenClaim(Function() New frmRegis_OPD, "H9000002",
            Sub(f)
                Dim ae = Find(Of ComboBox)(f, "cboAE")
                For k = 0 To ae.Items.Count - 1
                    ' The claim type is found by its text. SelectionChangeCommitted is raised by
                    ' hand, because setting SelectedIndex in code does not raise it.
                    If ae.GetItemText(ae.Items(k)) = "T9 OP" Then ae.SelectedIndex = k
                Next
                Raise(ae, "OnSelectionChangeCommitted", EventArgs.Empty)
            End Sub, {"cmdSev7", "cmdFindInstrument"})
        Dim saved = {"frmCalSev7 T9Sev7A:360.00", "instrument T9INA:360.00"}
        ' Both passes record the same lab and instrument items.
        Assert.Equal(saved.Concat({"--"}).Concat(saved), seen)
    End Sub

    ''' <summary>A new claim begun on frmRegis_OPD (cmdAdd) with a claim type whose cost page (PAGE7) is open.</summary>
    Private Shared Function NewOpdClaim() As frmRegis_OPD
        For Each row In RegistrationLookups
            TestDatabase.Sql("insert into " & row)
        Next
        ' Same setup as for an entered claim: the lookups, a hospital configuration if there is
        ' none, and a claim type with PAGE7 "Y".
        TestDatabase.Sql("insert into l_confighcode (hcode, province_id) select '10009', '97' from dual where not exists (select 1 from l_confighcode)")
        TestDatabase.Sql("insert into l_demand (seq, name, maininscl, demand_claim, svctype, page7, page8) select count(*), 'T9 OP', 'UCS', 'T9OP', 'O', 'Y', 'N' from l_demand where maininscl = 'UCS'")
        Dim f As New frmRegis_OPD
        f.Show()
        Find(Of Button)(f, "cmdAdd").PerformClick()
        Dim ae = Find(Of ComboBox)(f, "cboAE")
        ' FindStringExact gives the index of "T9 OP"; the commit event is raised by hand, because
        ' setting the index does not raise it.
        ae.SelectedIndex = ae.FindStringExact("T9 OP")
        Raise(ae, "OnSelectionChangeCommitted", EventArgs.Empty)
        Return f
    End Function

    ''' <summary>
    ''' frmRegis_OPD.16 cmdFindDrug: the catalogue a claim opens lists the drugs valid on its admit
    ''' date, also on a one-digit day (05/11/2567) as on a two-digit one (15/11/2567).
    ''' </summary>
    <Fact>
    Public Sub DrugCatalog_OpenedFromAClaim_ListsTheDrugsValidOnAOneDigitDayToo()
        TestDatabase.Sql("insert into l_drug_catalog (hospdrugcode, tmtid, genericname, tradename, content, dosageform, strength, unitprice, ised, ndc24, updateflag, dateeffective) values ('T9DRA', '1', 'T9 item A', 'T9 trade A', 'tab', 'T9TAB', '1 mg', 120, 'E', 'T9NDCA', 'A', '2020-01-01')")
        Dim listed As New List(Of Integer)
        Using d As New Dialogs
            d.OnDialog = Sub(dlg)
                             ' Only the drug catalogue is answered; it records how many rows T9DRA
                             ' lists.
                             Dim cat = TryCast(dlg, frmDrugCatalog)
                             If cat Is Nothing Then Return
                             cat.txtDrugID.Text = "T9DRA"
                             listed.Add(cat.dvgDisplayDrug.Rows.Count)
                         End Sub
            Dim f = NewOpdClaim()
            For Each day In {5, 15}
                ' Days 5 and 15 of the same month give the admit texts 05/11/2567 and 15/11/2567
                ' (2024 + 543).
                Find(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "dateAdmit").Value = New Date(2024, 11, day)
                ClickAsUser(f, "cmdFindDrug")
            Next
        End Using
        ' The drug is listed once each time.
        Assert.Equal({1, 1}, listed)
    End Sub

    ''' <summary>
    ''' frmRegis_OPD.6 btnCASearch (scheme SSS): the formula picked with OK in frmCASearch fills the
    ''' claim's formula boxes, and the claim's screen answers again afterwards.
    ''' </summary>
    <Fact>
    Public Sub CASearch_OpenedFromAClaim_FillsTheFormula_AndTheClaimAnswersAgain()
        TestDatabase.Sql("insert into l_cagroup (cagcode, cagname) values ('T9G1', 'T9 group')")
        TestDatabase.Sql("insert into l_caprotocol (capcode, capname, cagcode) values ('T9P1', 'T9 protocol', 'T9G1')")
        TestDatabase.Sql("insert into l_caformula (caf_claimcode, cafname, capcode, cagcode, ca_type, caf_rate) values ('T9F1', 'T9 formula one', 'T9P1', 'T9G1', 'C', 1000)")
        Using d As New Dialogs
            d.OnDialog = Sub(dlg)
                             Dim s = TryCast(dlg, frmCASearch)
                             If s Is Nothing Then Return
                             ' Chooses the group, searches, and confirms with OK on the first
                             ' formula listed.
                             s.cboCaGroup.SelectedValue = "T9G1"
                             s.btnCASearch.PerformClick()
                             s.btnSubmit.PerformClick()
                         End Sub
            Dim f = NewOpdClaim()
            ' Right_id "SSS" sets the claim's scheme before the CA search.
            Find(Of ComboInscl)(f, "cboMainInscl").Right_id = "SSS"
            ClickAsUser(f, "btnCASearch")
            ' The code and the name land in two separate boxes on the screen.
            Assert.Equal("T9F1 T9 formula one", Find(Of TextBox)(f, "txtCaFormula").Text & " " & Find(Of TextBox)(f, "txtCAFNAME").Text)
            Assert.True(f.Enabled) ' disabled while frmCASearch is shown; under Mono a hidden (not ended) dialog left it so
        End Using
    End Sub

    ''' <summary>
    ''' frmRegis_opd.7 btnCaEdit: a chemotherapy item whose edit is refused (quantity 0) stays in the
    ''' claim's list.
    ''' </summary>
    <Fact>
    Public Sub CAItem_WhoseEditIsRefused_StaysInTheClaim()
        TestDatabase.Sql("insert into l_cagroup (cagcode, cagname) values ('T9G1', 'T9 group')")
        TestDatabase.Sql("insert into l_caprotocol (capcode, capname, cagcode) values ('T9P1', 'T9 protocol', 'T9G1')")
        TestDatabase.Sql("insert into l_caformula (caf_claimcode, cafname, capcode, cagcode, ca_type, caf_rate) values ('T9F1', 'T9 formula one', 'T9P1', 'T9G1', 'C', 1000)")
        Using d As New Dialogs
            d.OnDialog = Sub(dlg)
                             Dim s = TryCast(dlg, frmCASearch)
                             If s Is Nothing Then Return
                             s.cboCaGroup.SelectedValue = "T9G1"
                             s.btnCASearch.PerformClick()
                             s.btnSubmit.PerformClick()
                         End Sub
            Dim f = NewOpdClaim()
            Find(Of ComboInscl)(f, "cboMainInscl").Right_id = "SSS"
            ClickAsUser(f, "btnCASearch")
            ' A rate of 500 lets btnCaAdd add the formula to the claim's list.
            Find(Of TextBox)(f, "txtCaRateCost").Text = "500"
            ClickAsUser(f, "btnCaAdd")
            Find(Of DataGridView)(f, "dgvCAlist").Rows(0).Selected = True
            ' The first btnCaEdit loads the row; the second, after the quantity is set to 0, is
            ' refused.
            ClickAsUser(f, "btnCaEdit")
            Find(Of TextBox)(f, "txtCaQty").Text = "0"
            ClickAsUser(f, "btnCaEdit")
            ' The refusal is the last dialog shown.
            Assert.Contains("ยังไม่ได้ระบุจำนวน", d.Seen.Last())
            ' The item is still in dtHC_CA, with its formula code in CA_BREAST_NAME.
            Assert.Equal("T9F1", Assert.Single(EclaimModule.dtHC_CA).CA_BREAST_NAME)
        End Using
    End Sub

End Class
