Imports Xunit
Imports _eClaim.Framework.WinApp

''' <summary>
''' Claim entry (frmRegis_OPD, frmRegis_IPD on PatientForm) with the search and attachment screens
''' they open, driven as a user does. Hospital 10008, HNs H8....
''' </summary>
Public Class RegistrationTests
    Implements IDisposable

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
        "l_config(configkey,configval) values('ATTACHSIZE','1024')",
        "l_icd101(code,desc_r,valid) values('J008','Test eight nasopharyngitis','T')",
        "l_icd101(code,desc_r,valid) values('J018','Test eight sinusitis','T')",
        "l_icdcm(code,desc_r,valid) values('8808','Test eight procedure','T')",
        "l_instrumentitem(code,name,unit,cost,maininscl,startdate,expdate) values('XXXX2','อุปกรณ์ทดสอบแปด','ชิ้น',100,'UCS','2000-01-01','2099-12-31')"}

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test and Dispose after
    ''' it. Shared fields are reset first, then Cleanup clears leftovers, then the lookup rows go
    ''' in, so each test starts from the same rows.
    ''' </summary>
    Public Sub New()
        TestDatabase.Connect()
        ' What the login and an earlier screen leave in the shared fields.
        ClsVariableShare.WinApp_UserName = "b8user"
        ' These shared fields are static, so values left by an earlier test would otherwise carry
        ' into this one.
        ClsVariableShare.WinApp_HCode = ""
        ClsVariableShare.WinApp_ClaimNo = ""
        ClsVariableShare.WinApp_ParentClaimNo = ""
        ClsVariableShare.WinApp_12FID = ""
        ClsVariableShare.WinApp_ModeSave = ""
        ' Module-level objects shared by the screens; they are cleared so a test never starts with
        ' another test's registration or attachment objects.
        EclaimModule.Reg = Nothing
        EclaimModule.attachment = Nothing
        ' Cleanup also runs before the inserts, so rows left by an interrupted earlier run are
        ' removed first; "insert ignore" then skips a row whose key still exists instead of
        ' failing.
        Cleanup()
        For Each row In Lookups
            TestDatabase.Sql("insert ignore into " & row)
        Next
        EclaimModule.icd10DS = Nothing ' the screens cache ICD-10 once; an earlier screen's copy lacks these rows
        ' Every l_confighcode row is removed so the screens see only the mapping of hospital 10008
        ' to province 98; Cleanup later removes just this one row.
        TestDatabase.Sql("delete from l_confighcode")
        TestDatabase.Sql("insert into l_confighcode(hcode,province_id) values('10008','98')")
    End Sub

    ''' <summary>
    ''' Runs after each test and removes the same rows, claims and files that the constructor's
    ''' Cleanup call removes.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Cleanup()
    End Sub

    ''' <summary>
    ''' Works from the Lookups text itself, so adding a row to Lookups also covers its removal. The
    ''' claim tables are cleared before m_registerdata and the 12-file tables after their child,
    ''' because each delete finds its rows through the parent.
    ''' </summary>
    Private Sub Cleanup()
        For Each row In Lookups
            ' Worked example: "l_config(configkey,configval) values('ATTACHSIZE','1024')" gives
            ' table "l_config", the columns {configkey, configval} and the values {'ATTACHSIZE',
            ' '1024'}, which become "delete from l_config where configkey='ATTACHSIZE' and
            ' configval='1024'".
            Dim table = row.Substring(0, row.IndexOf("("))
            Dim cols = row.Substring(row.IndexOf("(") + 1, row.IndexOf(")") - row.IndexOf("(") - 1).Split(","c)
            ' The values keep their quotes, so text compares as text and unquoted numbers compare
            ' as numbers; TrimEnd strips the closing parenthesis of the values list.
            Dim vals = row.Substring(row.IndexOf("values(") + 7).TrimEnd(")"c).Split(","c)
            ' The indexed Select overload pairs the i-th column with the i-th value, so both lists
            ' must have the same count.
            Dim where = String.Join(" and ", cols.Select(Function(c, i) c & "=" & vals(i)))
            TestDatabase.Sql("delete from " & table & " where " & where)
        Next
        ' l_confighcode is not in Lookups, because the constructor inserts it separately.
        TestDatabase.Sql("delete from l_confighcode where hcode='10008'")
        ' The claims of hospital 10008 and every row under them.
        For Each table In EclaimModule.GetMTableExceptRegister().Where(Function(t) t <> "M_SUM_SUBFUND") ' no claim column
            TestDatabase.Sql("delete from " & table & " where eclaim_no in (select eclaim_no from m_registerdata where hcode like '10008%')")
        Next
        ' "like '10008%'" also catches any hcode that starts with 10008, not only the exact code.
        TestDatabase.Sql("delete from m_registerdata where hcode like '10008%'")
        ' The imported (12-file) records of these tests.
        TestDatabase.Sql("delete from m_12_adp where id in (select id from m_12_registerdata where hn like 'H8%')")
        TestDatabase.Sql("delete from m_12_registerdata where hn like 'H8%'")
        ' The attachment folder the program has beside its exe (the build makes it).
        IO.Directory.CreateDirectory(Application.StartupPath & "\Datas\Attach\")
        ' The attachment test expects saved files named "10008_<claim>_*.png", so this prefix
        ' removes exactly what these tests create.
        For Each file In IO.Directory.GetFiles(Application.StartupPath & "\Datas\Attach\", "10008_*")
            IO.File.Delete(file)
        Next
    End Sub

    ''' <summary>A control by its Name (PatientForm's controls are Protected).</summary>
    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' Find searches nested controls too; the first match is taken, a missing name throws an
        ' index error and a wrong type throws a cast error.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A button, with the tab pages that hold it brought to the front as a user does before clicking.</summary>
    Private Shared Function Btn(ByVal f As Form, ByVal name As String) As Button
        ' Every TabPage above the button is brought to the front, outer and inner alike.
        ' Button.PerformClick does nothing unless the button can be selected, and a button on a
        ' hidden tab page cannot be.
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
        ' GetMethod on the form's type does not see private methods of its base classes. The loop
        ' therefore checks each type's own declarations, from the form's type upwards, and invokes
        ' the first match. A name found nowhere ends with t = Nothing and an exception.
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
        ' The handler name is built as box & "_KeyDown", so it depends on the form's naming of its
        ' handlers.
        Raise(f, box & "_KeyDown", t, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Clicks an item of the form's ExplorerBar by its text, as the link in the bar does.</summary>
    Private Shared Sub ClickBar(ByVal f As Form, ByVal text As String)
        ' Only direct children of the bar are checked. The bar's non-public Link_LinkClicked is
        ' invoked with the link as sender and no event arguments.
        Dim bar = C(Of Janus.Windows.ExplorerBar.ExplorerBar)(f, "ExplorerBar1")
        For Each link As Control In bar.Controls
            If link.Text = text Then
                bar.GetType().GetMethod("Link_LinkClicked", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {link, Nothing})
                Return
            End If
        Next
        ' An unknown item text fails the test instead of doing nothing silently.
        Throw New ArgumentException(text)
    End Sub

    Private Shared Function Cal(ByVal f As Form, ByVal name As String) As Janus.Windows.CalendarCombo.CalendarCombo
        Return C(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, name)
    End Function

    Private Shared Function Txt(ByVal f As Form, ByVal name As String) As TextBox
        Return C(Of TextBox)(f, name)
    End Function

    Private Shared Function Value(ByVal sql As String) As String
        ' Uses the program's own data-access command, so these queries reach the same database as
        ' the screens.
        Dim cmd = _eClaim.Framework.DataAccess.clsDataAccess.Lc_DataAcc.getCommand()
        cmd.CommandText = sql
        ' ExecuteScalar returns the first column of the first row; Convert.ToString turns a
        ' missing row and a NULL value into the same result.
        Return Convert.ToString(cmd.ExecuteScalar())
    End Function

    ''' <summary>Answers Yes to the save question and picks the first claim of an HN in the search screen.</summary>
    Private Shared Function Answering(ByVal hn As String) As Dialogs
        ' The callback is handed each dialog. It answers Yes to the one titled as checked here. On
        ' the search screen it types the HN, searches, selects the first result and raises its
        ' click, as a user picking the claim does.
        Dim d As New Dialogs
        d.OnDialog = Sub(dlg)
                         If dlg.Text = "คำยืนยัน" Then dlg.DialogResult = DialogResult.Yes
                         If TypeOf dlg Is frmSearchDataOPDandIPD Then
                             Txt(dlg, "txtHN").Text = hn
                             Btn(dlg, "cmdSearchData").PerformClick()
                             Dim lv = C(Of ListView)(dlg, "lsvResult")
                             ' Items(0) throws when the search found nothing, so a claim that was
                             ' never saved fails here.
                             lv.Items(0).Selected = True
                             Raise(dlg, "lsvResult_Click", lv, EventArgs.Empty)
                         End If
                     End Sub
        Return d
    End Function

    ''' <summary>A new claim: patient, admit date and time, principal and secondary diagnosis, a procedure, a cost.</summary>
    Private Shared Sub EnterClaim(ByVal f As PatientForm, ByVal hn As String, ByVal pid As String, ByVal fname As String)
        ' cmdAdd starts a blank claim; the fields are filled only after it, because that click
        ' would otherwise clear them.
        Btn(f, "cmdAdd").PerformClick()
        Txt(f, "txtHN").Text = hn
        C(Of MaskedTextBox)(f, "txtID_Card").Text = pid
        Txt(f, "txtFname").Text = fname
        Txt(f, "txtLname").Text = "ทดสอบแปด"
        Cal(f, "dateBirth").Value = New Date(1980, 5, 1)
        Cal(f, "dateAdmit").Value = New Date(2024, 3, 10)
        C(Of MaskedTextBox)(f, "txtTimeAdmit").Text = "0930"
        ' Enter takes the first pop-up row, which also fills the name box that Shown later reads.
        TypeCode(f, "txtICD10_1", "J008")
        TypeCode(f, "txtICD10_2", "J018")
        ' The type must be chosen before cmdAdd_ICD101 puts the secondary diagnosis in the list
        ' that is saved to m_diagnosis.
        C(Of ComboBox)(f, "cboTypeICD").SelectedIndex = 0
        Btn(f, "cmdAdd_ICD101").PerformClick()
        TypeCode(f, "txtICDCM", "8808")
        Btn(f, "cmdAdd_ICDCM").PerformClick()
        Txt(f, "txtCost_SEV01").Text = "2500.00"
    End Sub

    ''' <summary>The claim as saved: count, name, principal diagnosis, type, admit date, secondary diagnosis, procedure, cost.</summary>
    Private Shared Function Saved(ByVal hn As String) As String
        ' The subquery assumes one claim per HN; the count at the front of Saved checks this.
        Dim claim = "(select eclaim_no from m_registerdata where hn='" & hn & "')"
        ' Worked example from the OPD test: "1|สมชาย J008 1 25670310|J018|8808|2500.00" means one
        ' claim, name, principal diagnosis, person type 1 (2 on the IPD screen), and the admit
        ' date saved with the year raised by 543 (2024+543=2567).
        Return String.Join("|", Value("select count(*) from m_registerdata where hn='" & hn & "'"),
                           Value("select concat(fname,' ',pdx,' ',person_type,' ',dateadm) from m_registerdata where hn='" & hn & "'"),
                           Value("select group_concat(sdx1) from m_diagnosis where eclaim_no=" & claim),
                           Value("select group_concat(proc1) from m_procedures where eclaim_no=" & claim),
                           Value("select sev01 from m_serviceitem where servicetype='0' and eclaim_no=" & claim))
    End Function

    ''' <summary>The claim as the form shows it.</summary>
    Private Shared Function Shown(ByVal f As PatientForm) As String
        ' The date is formatted with the invariant culture, so the year shows in the Gregorian
        ' calendar whatever the thread culture is. Items(0) throws if either list is empty.
        Return String.Join("|", Txt(f, "txtFname").Text, Txt(f, "txtICD10_1").Text, Txt(f, "txtNameICD10_1").Text,
                           C(Of ListView)(f, "lsvICD101List").Items(0).Text, C(Of ListView)(f, "lsvICDCMList").Items(0).Text,
                           Txt(f, "txtCost_SEV01").Text, Cal(f, "dateAdmit").Value.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))
    End Function

    <Fact>
    Public Sub OpdClaimIsSavedFoundReloadedAndEditedAgain()
        ' Dialogs stays open across both forms, so its Seen list collects the messages of both
        ' saves.
        Using d = Answering("H8000001")
            Dim f As New frmRegis_OPD
            f.Show()
            EnterClaim(f, "H8000001", "3100600123468", "สมชาย")
            Btn(f, "cmdSave").PerformClick()
            Assert.Equal("1|สมชาย J008 1 25670310|J018|8808|2500.00", Saved("H8000001"))
            f.Close()

            f = New frmRegis_OPD
            f.Show()
            ' This opens the search screen, and Answering picks this HN's claim, which loads it
            ' into the new form.
            ClickBar(f, "ค้นหาข้อมูลผู้ป่วยนอก")
            Assert.Equal("สมชาย|J008|Test eight nasopharyngitis|J018|8808|2500.00|2024-03-10", Shown(f))

            Btn(f, "cmdEdit").PerformClick()
            Txt(f, "txtFname").Text = "สมศักดิ์"
            Btn(f, "cmdSave").PerformClick()
            ' A count still of 1 shows the edit updated the claim rather than adding a second one.
            Assert.Equal("1|สมศักดิ์ J008 1 25670310|J018|8808|2500.00", Saved("H8000001"))
            ' One message per save: the first save and the edit.
            Assert.Equal(2, d.Seen.Where(Function(s) s.Contains("เสร็จเรียบร้อยแล้ว")).Count())
            f.Close()
        End Using
    End Sub

    ''' <summary>An OPD claim keeps its preventive items whose names are short (10 and 15 characters with the code).</summary>
    <Fact>
    Public Sub OpdClaimIsSavedWithItsPreventiveItemsOfShortNames()
        ' The preventive items are added straight to the shared dtPPCom table after EnterClaim,
        ' since cmdAdd in EnterClaim would clear them.
        Using d = Answering("H8000009")
            Dim f As New frmRegis_OPD
            f.Show()
            EnterClaim(f, "H8000009", "3100600123468", "สมชาย")
            For Each name In {"30001 ตรวจ", "30002 ตรวจเลือด"}
                Dim pp = EclaimModule.dtPPCom.NewM_PPCOMRow
                ' The other text columns get a single space each, and the child date matches the
                ' admit date.
                pp.GR_ITEMNAME = "1 ทดสอบแปด" : pp.ITEMNAME = name : pp.UNIT = " " : pp.COST = " " : pp.CHECKSTATUS = " " : pp.CHILD_DOB = New Date(2024, 3, 10)
                EclaimModule.dtPPCom.AddM_PPCOMRow(pp)
            Next
            Btn(f, "cmdSave").PerformClick()
            ' The ordered group_concat makes the result independent of insert order.
            Assert.Equal("30001 ตรวจ,30002 ตรวจเลือด", Value("select group_concat(itemname order by itemname) from m_ppcom where eclaim_no=(select eclaim_no from m_registerdata where hn='H8000009')"))
            Assert.Contains(d.Seen, Function(s) s.Contains("เสร็จเรียบร้อยแล้ว"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub IpdClaimIsSavedFoundReloadedAndEditedAgain()
        Using d = Answering("H8000002")
            Dim f As New frmRegis_IPD
            f.Show()
            EnterClaim(f, "H8000002", "3100600123468", "สมหญิง")
            ' The AN and discharge fields exist only on the IPD screen; they are set before
            ' saving.
            Txt(f, "txtAN").Text = "A8000002"
            Cal(f, "dateDsc").Value = New Date(2024, 3, 14)
            C(Of MaskedTextBox)(f, "txtTimeDsc").Text = "1000"
            ' Each discharge combo is filled on GotFocus, so index 0 exists only after its handler
            ' has run.
            Raise(f, "cboDISCHS_GotFocus", Nothing, EventArgs.Empty) ' the lists are filled when the box is entered
            C(Of ComboBox)(f, "cboDISCHS").SelectedIndex = 0
            Raise(f, "cboDISCHT_GotFocus", Nothing, EventArgs.Empty)
            C(Of ComboBox)(f, "cboDISCHT").SelectedIndex = 0
            Btn(f, "cmdSave").PerformClick()
            Assert.Equal("1|สมหญิง J008 2 25670310|J018|8808|2500.00", Saved("H8000002"))
            ' The discharge date is saved with the same 543-year shift as the admit date, and the
            ' time is saved as typed.
            Assert.Equal("A8000002 25670314 1000", Value("select concat(an,' ',datedsc,' ',timedsc) from m_registerdata where hn='H8000002'"))
            f.Close()

            f = New frmRegis_IPD
            f.Show()
            ClickBar(f, "ค้นหาข้อมูลผู้ป่วยใน")
            Assert.Equal("สมหญิง|J008|Test eight nasopharyngitis|J018|8808|2500.00|2024-03-10", Shown(f))
            Assert.Equal("A8000002 2024-03-14", Txt(f, "txtAN").Text & " " & Cal(f, "dateDsc").Value.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture))

            Btn(f, "cmdEdit").PerformClick()
            Txt(f, "txtFname").Text = "สมศรี"
            Btn(f, "cmdSave").PerformClick()
            Assert.Equal("1|สมศรี J008 2 25670310|J018|8808|2500.00", Saved("H8000002"))
            Assert.Equal(2, d.Seen.Where(Function(s) s.Contains("เสร็จเรียบร้อยแล้ว")).Count())
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub AttachmentIsAddedListedAndKeptWithTheClaim()
        ' The file only has to exist under a .png name; its saved copy is matched later by the
        ' .png pattern.
        Dim scan = IO.Path.Combine(IO.Path.GetTempPath(), "b8scan.png")
        IO.File.WriteAllBytes(scan, New Byte() {137, 80, 78, 71, 13, 10, 26, 10})
        Dim listed As New List(Of Integer)
        Using d = Answering("H8000003")
            ' The base answers are kept and run first, so the save question and the search screen
            ' are still handled.
            Dim answer = d.OnDialog
            d.OnDialog = Sub(dlg)
                             answer(dlg)
                             If TypeOf dlg Is frmAttachment Then
                                 ' Only the first opening of the attachment screen picks a file;
                                 ' later openings just record how many files it lists.
                                 If listed.Count = 0 Then
                                     ' The file dialog opens inside this one: a second timer picks the file (and
                                     ' closes the note the dialog may show about the last folder it remembers).
                                     ' Mono's file dialog opens in the last folder it remembers, else in the desktop folder.
                                     IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                                     ' The timer runs on the UI thread while the modal dialogs run
                                     ' their own message loops, so it can act inside them.
                                     Dim t As New Timer With {.Interval = 50}
                                     Dim ticks As Integer = 0
                                     AddHandler t.Tick, Sub()
                                                            Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot dlg AndAlso o.Modal AndAlso o.Visible).ToList()
                                                            ticks += 1
                                                            ' 100 ticks of 50 ms is about five seconds; after
                                                            ' that every open modal is closed so the test fails
                                                            ' instead of hanging.
                                                            If ticks > 100 Then open.ForEach(Sub(o) o.Close()) : Return ' fail rather than hang
                                                            ' Any modal window without an "Open" button is taken
                                                            ' to be the note and is closed before the file is
                                                            ' chosen.
                                                            Dim note = open.FirstOrDefault(Function(o) Not o.Controls.OfType(Of Button)().Any(Function(b) b.Text = "Open"))
                                                            If note IsNot Nothing Then note.Close() : Return
                                                            If open.Count = 0 Then Return
                                                            Dim fd = open(0)
                                                            ' Only exact ComboBox types count; the last one is
                                                            ' the file-name box that receives the path.
                                                            fd.Controls.OfType(Of ComboBox)().Where(Function(cb) cb.GetType() Is GetType(ComboBox)).Last().Text = scan
                                                            Dim openButton = fd.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open")
                                                            ' BeginInvoke posts the click, so the tick handler
                                                            ' returns before the file dialog closes.
                                                            fd.BeginInvoke(New MethodInvoker(AddressOf openButton.PerformClick))
                                                        End Sub
                                     t.Start()
                                     Btn(dlg, "btnAttach").PerformClick()
                                     ' PerformClick returns only after the attachment's modal
                                     ' dialogs close, so the timer is no longer needed.
                                     t.Dispose()
                                 End If
                                 listed.Add(C(Of ListView)(dlg, "ListView1").Items.Count)
                             End If
                         End Sub
            Dim f As New frmRegis_OPD
            f.Show()
            EnterClaim(f, "H8000003", "3100600123468", "สมปอง")
            C(Of CheckBox)(f, "chkRefer").Checked = True ' the refer part holds the attach button
            TypeCode(f, "txtHmainRef", "10008")
            Btn(f, "btnAttachOprefer").PerformClick()
            ' The label shows the number of attached files the screen kept.
            Assert.Equal("1 ไฟล์แนบ", C(Of Label)(f, "lblAttachOprefer").Text)
            Btn(f, "cmdSave").PerformClick()
            Dim claim = Value("select eclaim_no from m_registerdata where hn='H8000003'")
            ' Exactly one copy, named with the hospital code and the new claim number.
            Assert.Single(IO.Directory.GetFiles(Application.StartupPath & "\Datas\Attach\", "10008_" & claim & "_*.png"))
            f.Close()

            f = New frmRegis_OPD
            f.Show()
            ClickBar(f, "ค้นหาข้อมูลผู้ป่วยนอก")
            Btn(f, "cmdEdit").PerformClick()
            Btn(f, "btnAttachOprefer").PerformClick()
            ' Both openings list one file, so the attachment stayed with the claim after saving
            ' and reloading.
            Assert.Equal({1, 1}, listed)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SaveShowsTheMessageAndSavesNothingForAnEmptyIdCardOrAnEmptyName()
        ' The search branch of Answering is not reached here; only the answers to the save
        ' question are used.
        Using d = Answering("")
            Dim opd As New frmRegis_OPD
            opd.Show()
            EnterClaim(opd, "H8000004", "0000000000000", "สมใจ")
            Btn(opd, "cmdSave").PerformClick()
            ' d.Seen.Last is the message raised by this save; the assertion checks the message
            ' text between its bars.
            Assert.Contains("| กรุณากรอกเลขที่บัตรประจำตัวประชาชน |", d.Seen.Last())
            opd.Close()

            Dim ipd As New frmRegis_IPD
            ipd.Show()
            EnterClaim(ipd, "H8000005", "3100600123468", "")
            Txt(ipd, "txtAN").Text = "A8000005"
            Btn(ipd, "cmdSave").PerformClick()
            Assert.Contains("กรุณากรอก ชื่อผู้ป่วย", d.Seen.Last())
            ipd.Close()
        End Using
        ' Checked after both forms close: the refused saves wrote no row for either HN.
        Assert.Equal("0", Value("select count(*) from m_registerdata where hn in ('H8000004','H8000005')"))
    End Sub

    <Fact>
    Public Sub SearchHandsOnTheRowOfTheClaimOpenedAfterADeleteAbove()
        ' Three claims of one HN are inserted directly, so the search lists three rows.
        For Each no In {"1", "2", "3"}
            TestDatabase.Sql("insert into m_registerdata(eclaim_no,hcode,hn,pid,person_type,maininscl,status,fname) values('10008S00" & no & "','10008','H8000006','3100600123468','1','UCS','0','สมพร" & no & "')")
        Next
        ' Answering Yes to this title lets the delete go ahead.
        Using d As New Dialogs With {.OnDialog = Sub(dlg) If dlg.Text = "ยืนยัน" Then dlg.DialogResult = DialogResult.Yes}
            Dim f As New frmSearchDataOPDandIPD
            f.SetPERSON_TYPE = "1"
            f.Show()
            Txt(f, "txtHN").Text = "H8000006"
            Btn(f, "cmdSearchData").PerformClick()
            Dim lv = C(Of ListView)(f, "lsvResult")
            lv.Items(0).Selected = True
            Btn(f, "cmdDelete").PerformClick()
            ' After the delete, the first row is selected again and clicked.
            lv.Items(0).Selected = True
            Raise(f, "lsvResult_Click", lv, EventArgs.Empty)
        End Using
        ' The claim number and the quick-navigation row at WinApp_SelectedRow must both be
        ' 10008S002, so the selected index must stay aligned with the table after the row above is
        ' removed.
        Assert.Equal("10008S002", ClsVariableShare.WinApp_ClaimNo)
        Assert.Equal("10008S002", ClsVariableShare.WinApp_DSForQuickNav.Rows(ClsVariableShare.WinApp_SelectedRow)("ECLAIM_NO").ToString)
    End Sub

    ''' <summary>
    ''' An imported OPD record (12 files) opened on frmRegis_OPD: its instrument row of the special
    ''' code XXXX2 goes whole to the patient's part, also when the import gives the row's amount.
    ''' </summary>
    <Fact>
    Public Sub OpdImportedRecord_PutsTheWholeAmountOfASpecialInstrumentCodeOnThePatient()
        ' The import holds dates as 543-shifted yyyyMMdd text, as m_registerdata does.
        TestDatabase.Sql("insert into m_12_registerdata(hn,seq,dateadm,timeadm,person_type,pid,fname,lname,dob,sex,inscl,idtype,nations) values('H8000007','1','25670310','0930','1','3100600123468','สมบัติ','ทดสอบแปด','25230501','1','UCS','1','099')")
        Dim id = Value("select id from m_12_registerdata where hn='H8000007'")
        ' One row of code XXXX2: type 2, quantity 1, rate 500, totpay 500 and no copay.
        TestDatabase.Sql("insert into m_12_adp(id,code,type,qty,rate,totpay,totcopay) values('" & id & "','XXXX2','2','1','500',500,0)")
        Using d As New Dialogs
            Dim f As New frmRegis_OPD
            f.Show()
            f.search12F(id)
            ' SEV02 stays 0 and SEV02U gets the whole 500.
            Assert.Equal({0D, 500D}, {CDec(Txt(f, "txtCost_SEV02").Text), CDec(Txt(f, "txtCost_SEV02U").Text)})
            ' No dialog was raised while loading.
            Assert.Empty(d.Seen)
            f.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The same on both screens, with a second instrument row whose code has no rate: that row is
    ''' left out of the claim and the user is told so, with its code.
    ''' </summary>
    <Theory>
    <InlineData(GetType(frmRegis_OPD))>
    <InlineData(GetType(frmRegis_IPD))>
    Public Sub ImportedRecord_PutsASpecialCodeOnThePatient_AndNamesARowItLeavesOut(ByVal form As Type)
        TestDatabase.Sql("insert into m_12_registerdata(hn,an,seq,dateadm,timeadm,datedsc,timedsc,person_type,pid,fname,lname,dob,sex,inscl,idtype,nations) values('H8000008','A8000008','1','25670310','0930','25670312','1000','1','3100600123468','สมบัติ','ทดสอบแปด','25230501','1','UCS','1','099')")
        Dim id = Value("select id from m_12_registerdata where hn='H8000008'")
        ' T8NORATE has no l_instrumentitem row, unlike XXXX2.
        TestDatabase.Sql("insert into m_12_adp(id,code,type,qty,rate,totpay,totcopay) values('" & id & "','XXXX2','2','1','500',500,0),('" & id & "','T8NORATE','2','1','300',300,0)")
        Using d As New Dialogs
            ' Activator creates either screen from the test data; the cast works because both
            ' derive from PatientForm, which has search12F.
            Dim f = CType(Activator.CreateInstance(form), PatientForm)
            f.Show()
            f.search12F(id)
            Assert.Equal({0D, 500D}, {CDec(Txt(f, "txtCost_SEV02").Text), CDec(Txt(f, "txtCost_SEV02U").Text)})
            ' Exactly one message, and it names the code that was left out.
            Assert.Single(d.Seen)
            Assert.Contains("T8NORATE", d.Seen(0))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub IpdTotalAddsUpTheCostsWhileThePPBoxIsEmpty()
        Using d As New Dialogs
            Dim f As New frmRegis_IPD
            f.Show()
            Btn(f, "cmdAdd").PerformClick()
            ' An empty box must still let the total add up, as zero.
            Txt(f, "txtCost_PPCom").Text = "" ' the user clears the 0 the new claim put there
            Txt(f, "txtCost_SEV01").Text = "2500.00"
            Txt(f, "txtCost_SEV02").Text = "500.00"
            ' 2500.00 + 500.00 = 3000, shown with a thousands separator and two decimals.
            Assert.Equal("3,000.00", Txt(f, "txtCost_SUMSALL").Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PrincipalDiagnosisStaysWhenItsBoxGetsEnterAgainAfterTheSecondIsTyped()
        Using d As New Dialogs
            Dim f As New frmRegis_IPD
            f.Show()
            Btn(f, "cmdAdd").PerformClick()
            TypeCode(f, "txtICD10_1", "J008")
            Txt(f, "txtICD10_2").Text = "J018" ' filters the second list, not the first
            ' A second Enter in the first box must keep its code and name, though the second box's
            ' list was filtered in between.
            TypeCode(f, "txtICD10_1", "J008")
            Assert.Equal("J008|Test eight nasopharyngitis", Txt(f, "txtICD10_1").Text & "|" & Txt(f, "txtNameICD10_1").Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub IpdImportedDrugWithRemarkEFKeepsItsAmountAsCopayAndIsUsedInHospital()
        ' The form is never shown; only its loader is called through reflection.
        Dim f As New frmRegis_IPD
        Dim dru As New DataTable
        ' Every column is text, as the loader receives it from the import.
        For Each col In {"DID", "AMOUNT", "DRUGPRIC", "DRUGREMARK", "PA_NO", "TOTPAY", "SIGCODE", "SIGTEXT", "DIDSTD", "TOTCOPAY", "USE_STATUS"}
            dru.Columns.Add(col)
        Next
        dru.Rows.Add("XXXX3", "2", "50", "EF", "", "100", "", "", "", "0", "0") ' USE_STATUS 0: no category of its own
        ' The loader frmRegis_IPD.search12F runs on the drugs of an imported 12-file record.
        GetType(PatientForm).GetMethod("searchDrugDbf", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {dru, New Date(2024, 3, 14)})
        ' The loader fills the shared dtDrug table; its first row is the drug just loaded.
        Dim drug = EclaimModule.dtDrug(0)
        ' Category 2 and TOTPAY1 0, with the whole 100 of TOTPAY moved to TOTCOPAY.
        Assert.Equal("2|0|100", drug.CATEGORY & "|" & CDec(drug.TOTPAY1) & "|" & CDec(drug.TOTCOPAY))
        ' Dispose releases the form, which was never shown and so never closed.
        f.Dispose()
    End Sub

End Class
