' Runs the drug-entry form for a claim. It copies the shared drug list EclaimModule.dtDrug into
' the local table dt and lets the user find a drug by code, through a live result grid or the
' frmDrugSearch dialog. The chosen drug's details and its amount (quantity times unit price) fill
' the editor, and addDrug appends the drug to dt once the checks pass. The fields didstd, did,
' tmtid, regno, grpcode and company carry the chosen drug from the selection handlers to addDrug.
' Double-clicking a saved row moves it back into the editor and removes it from dt, so an edit is
' a remove followed by a re-add. On close, update_serviceItem writes dt back to the module and
' splits the totals by category into Reg; maininscl and PersonType must be set before Load, which
' builds the category list from them.
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess

Public Class frmDrugCatalog
    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    Dim Lc_checkClear As Boolean = True
    ''' <summary>
    ''' Reason lookup rows; at load each DRUG_REMARK_DESC is rewritten to "code description", and
    ''' loadData and the row editor rely on the code being its first two characters.
    ''' </summary>
    Dim nedReason As DataTable
    ''' <summary>
    ''' Read only by form_Shown and dgvDrug_CellDoubleClick, so it has to be set before the form is
    ''' shown.
    ''' </summary>
    Dim _readonly As Boolean = False

    Property ReadonlyMode As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    ''' <summary>
    ''' Working copy bound to dgvDrug; it reaches EclaimModule.dtDrug only through
    ''' update_serviceItem, so cmdCancel leaves the module list untouched.
    ''' </summary>
    Dim dt As EclaimDS.M_DRUGDataTable
    ''' <summary>
    ''' Identifiers of the drug now in the editor, set by select_drug, btnDrugSearch_Click or
    ''' dgvDrug_CellDoubleClick and consumed by addDrug.
    ''' </summary>
    Dim didstd As String, did As String, tmtid As String
    Dim category As DataTable
    ''' <summary>
    ''' Date passed to the catalog search in SearchDrug; only the write-only gdate property sets it.
    ''' </summary>
    Dim _gdate As Date
    Dim _maininscl As String
    ''' <summary>
    ''' Defaults to "I"; when it is "O", Load preselects category "3".
    ''' </summary>
    Dim person_type As String = "I"

    WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = clsFunction.eclaimDateToDate(clsFunction.DateofStr(value))
        End Set
    End Property
    Property maininscl() As String
        Get
            Return _maininscl
        End Get
        Set(ByVal value As String)
            ' The drug-source panel is usable only when the scheme is "UCS"; any other value
            ' disables it.
            pnlDrugSource.Enabled = (value = "UCS")
            _maininscl = value
        End Set
    End Property
    Property PersonType() As String
        Get
            Return person_type
        End Get
        Set(ByVal value As String)
            person_type = value
            ' Only "I" changes the radio buttons; other values leave their state as it was.
            If value = "I" Then
                rbnDrug01.Checked = True
            End If
        End Set
    End Property


    Private Sub frmCalculateDrug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Brought to the front so the result list, once visible, draws over the neighbouring
            ' controls.
            dvgDisplayDrug.BringToFront()
            ' Only the designer columns are shown; select_drug reads cells by those column names,
            ' such as COLDIDSTD.
            dvgDisplayDrug.AutoGenerateColumns = False


            dgvDrug.AutoGenerateColumns = False

            ' Restores the last chosen source from user settings, which RadioButton2_Click writes
            ' back; any value other than "2" selects RadioButton1.
            If My.Settings.drugSource = "2" Then
                RadioButton2.Checked = True
            Else
                RadioButton1.Checked = True
            End If

            Dim ds As DataSet = Nothing
            Dim params() As String = Nothing

            ' The database type and path are set before any of the business lookups below run.
            clsDataAccess.Lc_DataAcc.TypeDB = WinApp_DBType
            clsDataAccess.G_DBPathName = WinApp_DBPath


            '----- สร้าง table reason
            nedReason = clsBusiness.Lc_Business.LkTableL_DrugRemark
            ' A placeholder row with code "-" is inserted at index 0 as the prompt; addDrug treats
            ' "-" as no reason.
            Dim firstRow = nedReason.NewRow
            firstRow("DRUG_REMARK_CODE") = "-"
            firstRow("DRUG_REMARK_DESC") = "กรุณาเลือกเหตุผลการใช้ยานอกบัญชียาหลัก"
            nedReason.Rows.InsertAt(firstRow, 0)

            ' Prefixes each description with its code, so code "AB" with description "X" becomes
            ' "AB X"; the placeholder row gets the same treatment.
            For Each r As DataRow In nedReason.Rows
                r("DRUG_REMARK_DESC") = String.Format("{0} {1}", r("DRUG_REMARK_CODE").ToString, r("DRUG_REMARK_DESC").ToString)
            Next
            cboNedReason.DataSource = nedReason
            cboNedReason.ValueMember = "drug_remark_code"
            cboNedReason.DisplayMember = "DRUG_REMARK_DESC"


            ' Categories "2" and "3" are always offered; "4" and "5" are added only for OFC, LGO
            ' and NHS.
            category = New DataTable
            category.Columns.Add("value")
            category.Columns.Add("name")
            category.Rows.Add("2", "ยาและสารอาหารทางเส้นเลือดที่ใช้ใน รพ.")
            category.Rows.Add("3", "ยาที่นำไปใช้ต่อที่บ้าน")

            If maininscl = "OFC" Or maininscl = "LGO" Or maininscl = "NHS" Then
                category.Rows.Add("4", "ยาส่วนที่เกิน 2 สัปดาห์ (ยากลับบ้าน)")
                category.Rows.Add("5", "ยาโรคเรื้อรัง (ยากลับบ้าน)")
            End If

            cboCategory.DataSource = category
            cboCategory.ValueMember = "value"
            cboCategory.DisplayMember = "name"
            If PersonType = "O" Then
                cboCategory.SelectedValue = "3"
            End If


            ' Runs last because loadData looks names up in category and nedReason.
            loadData()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Locks every entry control but leaves cmdClose enabled, so update_serviceItem still runs
        ' on exit.
        If ReadonlyMode Then
            txtDrugID.ReadOnly = True
            btnDrugSearch.Enabled = False
            cmdAdd.Enabled = False
            cmdDel.Enabled = False

            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If

    End Sub

    Public Sub loadData()
        ' Works on a copy so that edits stay local until update_serviceItem writes them back.
        If Not EclaimModule.dtDrug Is Nothing Then
            dt = EclaimModule.dtDrug.Copy

            If Not category Is Nothing Then
                For Each r As EclaimDS.M_DRUGRow In dt.Rows
                    ' An empty category name is filled from the category list; a code not in that
                    ' list (e.g. "4" for a scheme without the extra categories) is shown as the
                    ' bare code.
                    If r.CATENAME = "" Then
                        Dim cat = (From x In category Where x("value") = r.CATEGORY).FirstOrDefault
                        If cat Is Nothing Then
                            r.CATENAME = r.CATEGORY
                        Else
                            r.CATENAME = cat("name")
                        End If

                    End If
                    If r.GRPNAME = "" Then
                        r.GRPNAME = DrugGrpMap(r.GRPCODE)
                    End If

                    ' A stored two-character code is expanded to the "code description" text that
                    ' addDrug would store; values that are already expanded are longer and are
                    ' skipped.
                    If Not r.DRUG_REMARK_CODE Is Nothing AndAlso r.DRUG_REMARK_CODE.Length = 2 Then
                        ' Single quotes are doubled so that the value is a valid literal in the
                        ' DataTable.Select filter.
                        Dim c = nedReason.Select(String.Format("DRUG_REMARK_CODE='{0}'", Replace(r.DRUG_REMARK_CODE, "'", "''")))
                        If c.Length > 0 Then
                            r.DRUG_REMARK_CODE = c(0)("DRUG_REMARK_DESC").ToString
                        End If
                    End If

                Next
            End If
        Else
            dt = New EclaimDS.M_DRUGDataTable
        End If
        ' Rows are coloured and the totals refreshed only after the grid is bound to the new
        ' table.
        dgvDrug.DataSource = dt
        paintDgv()

        CalculateCost()
    End Sub

    Public Sub update_serviceItem()
        ' An empty list is stored as Nothing, so a later loadData starts with a fresh table.
        If dt.Rows.Count > 0 Then
            EclaimModule.dtDrug = dt.Copy
        Else
            EclaimModule.dtDrug = Nothing
        End If

        Dim totpay As Decimal = 0
        Dim totpayrx As Decimal = 0

        Dim copay As Decimal = 0
        Dim copayrx As Decimal = 0

        ' Category "2" feeds SEV03/SEV03U and every other category feeds SEV04/SEV04U; a "2" row
        ' paying 100 plus a "3" row paying 50 with copay 20 gives SEV03=100, SEV04=50, SEV04U=20.
        For Each r As EclaimDS.M_DRUGRow In dt.Rows
            Select Case r.CATEGORY
                Case "2" ' ยาและสารอาหารทางเส้นเลือดที่ใช้ใน รพ.
                    totpay += clsFunction.CastDec(r.TOTPAY1)
                    copay += clsFunction.CastDec(r.TOTCOPAY)

                Case Else
                    totpayrx += clsFunction.CastDec(r.TOTPAY1)
                    copayrx += clsFunction.CastDec(r.TOTCOPAY)

            End Select

        Next
        Reg.SEV03 = totpay
        Reg.SEV04 = totpayrx

        Reg.SEV03U = copay
        Reg.SEV04U = copayrx
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            ' Writes the list back before closing; cmdCancel closes without doing this.
            update_serviceItem()

            Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Dim iskeyup As Boolean

    Private Sub txtDrugID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDrugID.KeyDown
        Try
            iskeyup = False
            If e.KeyCode = Keys.Enter Then
                ' Enter with no results moves on to the quantity box and clears the code that
                ' matched nothing.
                If dvgDisplayDrug.Rows.Count = 0 Then
                    txtDrug_QYT.Focus()
                    txtDrug_QYT.SelectAll()
                    dvgDisplayDrug.Visible = False
                    txtDrugID.Text = ""
                    Exit Sub
                End If

                Dim index As Integer = dvgDisplayDrug.CurrentRow.Index

                If e.KeyCode = Keys.Enter Then
                    select_drug(index)
                End If

            End If

            ' Down on an empty box runs the search with an empty code; otherwise it moves focus
            ' into the result grid so the arrow keys move through the results.
            If e.KeyCode = Keys.Down Then
                If txtDrugID.Text = "" Then
                    SearchDrug()
                Else
                    dvgDisplayDrug.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtDrugID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDrugID.KeyUp
        iskeyup = True
    End Sub

    Private Sub txtDrugID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDrugID.TextChanged
        Try

            Dim ds As DataSet = Nothing

            ' Skips the search while the grid has focus, so the code that select_drug writes back
            ' during a grid selection does not start a new search.
            If dvgDisplayDrug.Focused Then
                Exit Sub
            End If

            txtDrugName.Text = ""

            ' An empty code clears and hides the result list without querying.
            If txtDrugID.Text = "" Then
                dvgDisplayDrug.DataSource = Nothing
                dvgDisplayDrug.Visible = False
                Exit Sub
            End If

            SearchDrug()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SearchDrug()
        ' This local dt hides the form's dt, so the search results never touch the working list.
        Dim dt = clsBusiness.Lc_Business.FnDrugCatalog(txtDrugID.Text.Trim, _gdate, Me.PersonType, Me._maininscl)
        If dt.Rows.Count <> 0 Then
            Dim index As Integer = 0
            dvgDisplayDrug.Visible = True
            With dvgDisplayDrug
                .DataSource = dt
            End With
            dvgDisplayDrug.Visible = True

        Else
            dvgDisplayDrug.DataSource = Nothing
            dvgDisplayDrug.Visible = False
        End If
    End Sub


    Private Sub select_drug(ByVal index As Integer)
        Try
            tmtid = ""
            did = ""
            regno = ""


            Dim d_desc As String = dvgDisplayDrug.Rows(index).Cells("COLGENERICNAME").Value.ToString
            ' Falls back to the trade name when the generic name is empty.
            If d_desc = "" Then
                d_desc = dvgDisplayDrug.Rows(index).Cells("COLTRADENAME").Value.ToString
            End If

            didstd = dvgDisplayDrug.Rows(index).Cells("COLDIDSTD").Value.ToString
            did = dvgDisplayDrug.Rows(index).Cells("COLHOSPDRUGCODE").Value.ToString
            tmtid = dvgDisplayDrug.Rows(index).Cells("COLTMTID").Value.ToString
            company = dvgDisplayDrug.Rows(index).Cells("COLCOMPANYNAME").Value.ToString

            txtDrug_Unit.Text = dvgDisplayDrug.Rows(index).Cells("COLUNIT").Value.ToString
            txtDrug_Dosageform.Text = dvgDisplayDrug.Rows(index).Cells("COLDOSAGEFORM").Value.ToString
            txtDrug_Strength.Text = dvgDisplayDrug.Rows(index).Cells("COLSTRENGTH").Value.ToString
            Dim rate As String = dvgDisplayDrug.Rows(index).Cells("COLCOST").Value.ToString
            ' An empty cost counts as "0.00"; the format then gives, e.g., "1234.5" as "1,234.50".
            rate = IIf(rate = "", "0.00", rate)
            txtDrug_RateCost.Text = Convert.ToDouble(rate).ToString("#,#0.00")

            grpcode = dvgDisplayDrug.Rows(index).Cells("COLGRPCODE").Value.ToString
            ' The raw group code is normalised by MapGrpCode before it names the group and decides
            ' whether a reason is needed.
            grpcode = MapGrpCode(grpcode)
            txtGrpname.Text = DrugGrpMap(grpcode).ToString

            ' A reason can be chosen only for group "dr02".
            cboNedReason.Enabled = grpcode = "dr02"
            ' The box shows the standard code when rdDrugSource1 is checked and the hospital code
            ' otherwise; addDrug stores whichever is shown as DID.
            If rdDrugSource1.Checked Then
                txtDrugID.Text = didstd
            Else
                txtDrugID.Text = did
            End If

            ' The name is set after the code because changing the code raises TextChanged, which
            ' clears the name and may search again; for the same reason the result list is cleared
            ' and hidden afterwards.
            txtDrugName.Text = d_desc
            dvgDisplayDrug.DataSource = Nothing

            dvgDisplayDrug.Hide()

            txtDrug_QYT.Text = "1"
            ' If the quantity is already "1", the TextChanged handler does not fire, so the
            ' calculation is done here as well.
            CalCost()
            txtDrug_QYT.Focus()
            txtDrug_QYT.SelectAll()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub dvgDisplayDrug_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayDrug.CellDoubleClick
        select_drug(e.RowIndex)
    End Sub

    Private Sub dvgDisplayDrug_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayDrug.KeyDown

        Try
            If dvgDisplayDrug.Rows.Count = 0 Then Exit Sub
            ' Enter in the result grid selects its current row, as Enter in the code box does.
            Dim index As Integer = dvgDisplayDrug.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                select_drug(index)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub txtDrug_QYT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrug_QYT.TextChanged
        Dim strPoint As String = "." ' String ที่อยู่ในเงื่อนไขที่ 1
        Dim iPoint As Object = txtDrug_QYT.Text.IndexOf(strPoint) ' ตำแหน่งที่พบ String ในเงื่อนไขที่ 1
        ' The decimal places are checked only when a point appears within the first five
        ' characters. For example, "2.12345" has five decimals, so it is reset to "0".
        If iPoint >= 0 And iPoint <= 4 Then
            Dim strResult As String = txtDrug_QYT.Text.Substring(iPoint + strPoint.Length) ' ตัด String ในเงื่อนไขที1 ทิ้ง
            If Len(strResult) < 5 Then
                Console.WriteLine("RESULT: {0}", strResult)
                CalCost()
            Else
                MsgBox("จำกัดจำนวนทศนิยมไม่เกิน 4 ตำแหน่ง")
                ' Setting "0" raises TextChanged again, which recalculates the amount to zero.
                txtDrug_QYT.Text = "0"

            End If


        Else
            CalCost()
        End If

    End Sub

    Private Sub CalCost()
        ' The Decimal product is turned into text without thousands separators; e.g. quantity 3
        ' and price 12.50 give "37.50".
        txtDrug_TOTPay1.Text = clsFunction.CastDec(txtDrug_QYT.Text) * clsFunction.CastDec(txtDrug_RateCost.Text)
    End Sub

    Private Sub txtInstrument_TOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDrug_TOTPay1.Leave
        Try
            Dim rateDrug As String = txtDrug_RateCost.Text
            Dim totpayDrug As String = txtDrug_TOTPay1.Text

            If CDbl(totpayDrug) > CDbl(rateDrug) Then
            Else
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub addDrug()
        Dim params() As String = Nothing
        Try

            ' Checks run in this order, and each failure focuses the control concerned and stops
            ' the add.
            If cboCategory.SelectedItem Is Nothing Then
                MessageBox.Show("กรุณาเลือกหมวดยา", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                cboCategory.Focus()
                Exit Sub
            End If

            If txtDrugName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDrugID.Focus()
                Exit Sub
            End If

            If txtDrug_QYT.Text = "0" Or txtDrug_QYT.Text = "" Then
                MessageBox.Show("กรุณาระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDrug_QYT.SelectAll()
                txtDrug_QYT.Focus()
                Exit Sub
            End If

            ' A zero or blank amount is accepted only when the reason combo is enabled and its
            ' value is "EF".
            If (txtDrug_TOTPay1.Text = "0.00" Or txtDrug_TOTPay1.Text.Trim = "") _
            And Not (cboNedReason.Enabled And cboNedReason.SelectedValue = "EF") Then
                MessageBox.Show("กรุณาระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDrug_TOTPay1.SelectAll()
                txtDrug_TOTPay1.Focus()
                Exit Sub
            End If

            Dim category = ""
            Dim category_txt = ""
            category = cboCategory.SelectedValue
            category_txt = cboCategory.Text
            If dt.Rows.Count > 0 Then
                ' A duplicate is the same DID, TMTID, category and unit price; the same drug at
                ' another price or in another category is accepted. The placeholders are numbered
                ' out of order, with {3} taking tmtid.
                If dt.Select(String.Format("DID='{0}' and TMTID='{3}' and CATEGORY='{1}' and DCOST={2} ", Replace(txtDrugID.Text, "'", "''"), Replace(category, "'", "''"), clsFunction.CastDec(txtDrug_RateCost.Text), Replace(tmtid, "'", "''"))).Length > 0 Then
                    MessageBox.Show("คุณเลือกรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK)
                    txtDrugID.SelectAll()
                    txtDrugID.Focus()
                    Exit Sub
                End If
            End If

            Dim reason As String = ""
            ' The reason is read only for group "dr02"; for other groups it stays empty.
            If grpcode = "dr02" Then
                reason = cboNedReason.SelectedValue
            End If
            Dim x As EclaimDS.M_DRUGRow = dt.NewM_DRUGRow

            x.DIDSTD = didstd
            x.DID = txtDrugID.Text
            x.TMTID = tmtid
            x.DIDNAME = txtDrugName.Text
            x.REGNO = regno
            x.COMPANYNAME = company
            x.GRPCODE = grpcode
            x.GRPNAME = txtGrpname.Text
            x.UNIT = clsFunction.SafeSubString(txtDrug_Unit.Text, 0, 50)
            x.STRENGTH = txtDrug_Strength.Text
            x.DOSAGEFORM = txtDrug_Dosageform.Text
            x.QTY = txtDrug_QYT.Text
            x.COST = txtDrug_RateCost.Text
            x.DCOST = clsFunction.CastDec(x.COST)
            x.CATEGORY = category
            x.CATENAME = category_txt
            x.SIGCODE = txtSigcode.Text
            x.SIGTEXT = txtSigtext.Text

            If grpcode = "dr02" And reason <> "-" Then
                ' Stores the displayed "code description" text, which loadData leaves as it is and
                ' the row editor cuts back to the first two characters.
                x.DRUG_REMARK_CODE = cboNedReason.Text
            End If
            x.PA_NO = txtPA.Text
            ' For reason "EF" or code "XXXX3" the whole amount is booked as TOTCOPAY with TOTPAY1
            ' at zero; otherwise it all goes to TOTPAY1.
            If reason = "EF" Or txtDrugID.Text = "XXXX3" Then
                x.TOTPAY1 = "0.00"
                x.TOTCOPAY = txtDrug_TOTPay1.Text
            Else
                x.TOTPAY1 = txtDrug_TOTPay1.Text
                x.TOTCOPAY = "0.00"
            End If
            dt.AddM_DRUGRow(x)

            ' The quantity is reset before the price and amount, so the recalculation it triggers
            ' is then overwritten by the "0.00" amount below.
            txtDrugName.Text = ""
            txtDrugID.Text = ""
            txtDrug_Unit.Text = ""
            txtDrug_QYT.Text = "0.0000"
            txtDrug_TOTPay1.Text = "0.00"
            txtDrug_Strength.Text = ""
            txtDrug_Dosageform.Text = ""
            txtDrug_RateCost.Text = "0.00"
            txtGrpname.Text = ""
            txtPA.Text = ""
            txtSigcode.Text = ""
            txtSigtext.Text = ""
            paintDgv()
            CalculateCost()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub


    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        addDrug()
    End Sub


    Private Sub dgvDrug_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDrug.CellDoubleClick
        Try
            If ReadonlyMode Then Exit Sub

            ' Header clicks (RowIndex -1) and an empty grid are ignored.
            If dgvDrug.RowCount = 0 Or e.RowIndex < 0 Then Exit Sub
            Dim dr As DataGridViewRow = dgvDrug.Rows(e.RowIndex)
            Dim row As EclaimDS.M_DRUGRow = CType(TryCast(dr.DataBoundItem, DataRowView).Row, EclaimDS.M_DRUGRow)

            cboCategory.SelectedValue = row.CATEGORY
            txtDrugID.Text = row.DID
            txtDrugName.Text = row.DIDNAME
            dvgDisplayDrug.Visible = False
            txtDrug_Dosageform.Text = row.DOSAGEFORM
            txtDrug_Strength.Text = row.STRENGTH
            txtDrug_RateCost.Text = row.COST

            txtDrug_Unit.Text = row.UNIT
            ' The quantity is set after the price because its TextChanged recalculates the amount;
            ' the amount is then overwritten on the next line.
            txtDrug_QYT.Text = row.QTY
            ' addDrug put the whole amount into one of the two columns, so their sum restores the
            ' amount that was entered.
            txtDrug_TOTPay1.Text = clsFunction.CastDec(row.TOTPAY1) + clsFunction.CastDec(row.TOTCOPAY)
            txtGrpname.Text = row.GRPNAME

            txtPA.Text = row.PA_NO
            txtSigcode.Text = row.SIGCODE
            txtSigtext.Text = row.SIGTEXT

            did = row.DID
            didstd = row.DIDSTD
            tmtid = row.TMTID
            regno = row.REGNO
            grpcode = row.GRPCODE
            company = row.COMPANYNAME
            cboNedReason.Enabled = (grpcode = "dr02")
            ' The reason code is the first two characters of the stored "code description" text; a
            ' missing or shorter value selects the placeholder.
            If cboNedReason.Enabled AndAlso Not row.DRUG_REMARK_CODE Is Nothing AndAlso row.DRUG_REMARK_CODE.Length >= 2 Then
                cboNedReason.SelectedValue = row.DRUG_REMARK_CODE.Substring(0, 2)
            Else
                cboNedReason.SelectedIndex = 0
            End If

            ' The row leaves dt at once and exists only in the editor until cmdAdd adds it again;
            ' closing before that leaves it out of the saved list.
            dt.Rows.Remove(row)

            CalculateCost()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Try
            ' Only the first selected row is removed.
            If dgvDrug.SelectedRows.Count = 0 Then Exit Sub
            Dim dr As DataGridViewRow = dgvDrug.SelectedRows(0)
            CType(dr.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row
            ' Committing the delete drops the row from dt, so the loops in CalculateCost and
            ' update_serviceItem never reach a deleted row.
            dt.AcceptChanges()
            CalculateCost()
            paintDgv()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub btnDrugSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrugSearch.Click
        Try
            Dim frm As New frmDrugSearch
            frm.Location = Me.Location
            frm.ShowDialog()
            If Not frm.selectRow Is Nothing Then
                Dim row As DataRow = frm.selectRow

                ' Maps the dialog's columns onto the editor; registration number and company are
                ' left blank for this path.
                txtDrugID.Text = row("hospdrugcode").ToString
                tmtid = row("tmtid").ToString
                didstd = row("ndc24").ToString
                regno = ""
                company = ""

                txtDrugName.Text = row("tradename").ToString

                txtDrug_Unit.Text = row("content").ToString
                txtDrug_Dosageform.Text = row("dosageform").ToString
                txtDrug_Strength.Text = row("strength").ToString
                txtDrug_RateCost.Text = row("unitprice").ToString
                txtDrug_QYT.Text = "1"
                ' The claim amount stays 0.00 here. It is reset after quantity "1" recalculates it.
                txtDrug_TOTPay1.Text = "0.00"

                ' The dialog's ised value passes through the same MapGrpCode step as in
                ' select_drug.
                grpcode = row("ised").ToString
                grpcode = MapGrpCode(grpcode)
                txtGrpname.Text = DrugGrpMap(grpcode).ToString

                cboNedReason.Enabled = grpcode = "dr02"

                dvgDisplayDrug.Hide()
                txtDrug_QYT.Focus()
            End If
            ' The dialog is closed and disposed whether or not a row was chosen.
            frm.Close()
            frm.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click
        ' Saves the choice so that the next Load restores it.
        If RadioButton2.Checked Then
            My.Settings.drugSource = "2"
        Else
            My.Settings.drugSource = "1"
        End If

    End Sub

    Private Sub CalculateCost()
        Try
            Dim nTotPay1, nTotcopay1 As Decimal
            ' Sums every row of dt and formats the results with "#,##0.00", e.g. 1234.5 becomes
            ' "1,234.50".
            For Each row As EclaimDS.M_DRUGRow In dt
                nTotPay1 += clsFunction.CastDec(row.TOTPAY1)
                nTotcopay1 += clsFunction.CastDec(row.TOTCOPAY)
            Next

            txtTotal_TOTPAY1.Text = nTotPay1.ToString("#,##0.00")
            txtTotal_TOTCOPAY.Text = nTotcopay1.ToString("#,##0.00")
        Catch ex As Exception

        End Try
    End Sub


    Private Sub cboDrugCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDrugCode.TextChanged
        Dim ds As DataSet = New DataSet
        ' RadioButton2 chooses FnTableDrug2 over FnTableDrug; both are queried with the text of
        ' txtDrugID, not the combo's own text.
        If RadioButton2.Checked = True Then
            ds = clsBusiness.Lc_Business.FnTableDrug2(txtDrugID.Text.Trim, "")
        Else
            ds = clsBusiness.Lc_Business.FnTableDrug(txtDrugID.Text.Trim, "")
        End If
        cboDrugCode.DataSource = ds.Tables(0)
    End Sub

    Private Sub rdDrugSource1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdDrugSource1.CheckedChanged
        ' The two source buttons are visible only while rdDrugSource1 is checked.
        RadioButton1.Visible = rdDrugSource1.Checked
        RadioButton2.Visible = rdDrugSource1.Checked

    End Sub
    Dim company As String = ""
    Dim regno As String = ""
    Dim grpcode As String = ""
    Private Sub paintDgv()
        For Each r As DataGridViewRow In dgvDrug.Rows
            ' Rows whose sixth cell is empty are drawn in red; it is called again after binding,
            ' adding, deleting and sorting.
            If r.Cells(5).Value.ToString = "" Then
                r.DefaultCellStyle.ForeColor = Color.Red
            End If
        Next

    End Sub
    Public Sub New()
        Me.InitializeComponent()
        ' Loads the reason table at construction; Load replaces it with a fresh copy before
        ' binding.
        Me.nedReason = clsBusiness.Lc_Business.LkTableL_DrugRemark
    End Sub
    Private Sub dgvDrug_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDrug.Sorted
        paintDgv()
    End Sub

    Private Sub txtTotal_TOTCOPAY_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTotal_TOTCOPAY.Leave

    End Sub

End Class
