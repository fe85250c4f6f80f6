' Lets the user build a list of drug lines for a claim, split into two categories chosen by radio
' button, and totals their claimed and co-paid amounts. On load it fills a group-name lookup and a
' reason list, then copies the shared dtDrug table into the private table dt that the lower grid
' shows. Every add, edit and delete works only on that copy. Typing a code searches one of two
' drug sources into a popup grid, and picking a row fills the editor fields that addDrug turns
' into a new row. Only the close button calls update_serviceItem, which writes dt back to dtDrug
' and the per-category sums to Reg; cancel closes without writing back.
Imports System.Data.SqlClient
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business
Public Class frmCalculateDrug

    Private Lc_Edit As Boolean = False
    Private Lc_EditRow As Integer
    Private Lc_checkClear As Boolean = True
    ''' <summary>
    ''' Remark reasons bound to cboNedReason. After load, each description starts with its code, and
    ''' row 0 is a "-" placeholder meaning no reason.
    ''' </summary>
    Private nedReason As DataTable
    Private _readonly As Boolean = False
    ''' <summary>
    ''' Working copy of dtDrug shown in dgvDrug; added, edited and deleted rows change only this
    ''' table until update_serviceItem copies it back.
    ''' </summary>
    Private dt As _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGDataTable
    ''' <summary>
    ''' Maps group code to group name; it is filled once on load and read by select_drug for the
    ''' picked drug's group.
    ''' </summary>
    Private drug_group As Hashtable

    ''' <summary>
    ''' When set before the form is shown, form_Shown disables the editing controls and the list
    ''' double-click handler does nothing, leaving only close active.
    ''' </summary>
    Public Property ReadonlyMode As Boolean
        Get
            Return _readonly
        End Get
        Set(value As Boolean)
            _readonly = value
        End Set
    End Property

    Private Sub frmCalculateDrug_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            dvgDisplayDrug.BringToFront()
            AddHandler txtDrugID.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            ' A drugSource of "2" makes the code search use FnTableDrug2; any other value uses
            ' FnTableDrug.
            If My.Settings.drugSource = "2" Then
                RadioButton2.Checked = True
            Else
                RadioButton1.Checked = True
            End If

            Dim Dst As DataSet = Nothing
            Dim DtC() As String = Nothing

            ' The data access layer gets its database type and path here, before the business
            ' calls below run their queries.
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            drug_group = New Hashtable
            Dim dtGroup As DataTable = ClsBusiness.Lc_Business.FnTableL_Drug_Group("").Tables(0)
            ' Hashtable.Add throws on a repeated grpcode; the Catch then shows the error, and the
            ' reason list and loadData are skipped.
            For Each r As DataRow In dtGroup.Rows
                drug_group.Add(r("grpcode").ToString, r("grpname").ToString)
            Next


            nedReason = ClsBusiness.Lc_Business.LkTableL_DrugRemark
            ' The placeholder goes at index 0, so SelectedIndex 0 means no reason chosen;
            ' dgvDrug_CellDoubleClick relies on that when it falls back.
            Dim newRow As DataRow = nedReason.NewRow
            newRow("DRUG_REMARK_CODE") = "-"
            newRow("DRUG_REMARK_DESC") = "ไม่ระบุเหตุผล -"
            nedReason.Rows.InsertAt(newRow, 0)

            ' Each description is rewritten as "code description", so code EF becomes "EF "
            ' followed by its text. loadData and addDrug store this display text in
            ' DRUG_REMARK_CODE, and the edit handler reads back its first two characters as the
            ' code.
            For Each r As DataRow In nedReason.Rows
                r("DRUG_REMARK_DESC") = String.Format("{0} {1}", r("DRUG_REMARK_CODE").ToString, r("DRUG_REMARK_DESC").ToString)
            Next

            cboNedReason.DataSource = nedReason
            cboNedReason.ValueMember = "drug_remark_code"
            cboNedReason.DisplayMember = "DRUG_REMARK_DESC"
            ' loadData must run after nedReason is filled, since it looks remark codes up in that
            ' table.
            loadData()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If ReadonlyMode Then
            txtDrugID.ReadOnly = True
            btnDrugSearch.Enabled = False
            cmdAdd.Enabled = False
            cmdDel.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds dt from dtDrug and fills display names that stored rows may lack; when dtDrug is
    ''' Nothing it starts an empty typed table. In both cases it binds the grid and refreshes the
    ''' totals.
    ''' </summary>
    Public Sub loadData()
        If dtDrug IsNot Nothing Then
            ' Working on a copy leaves the shared table unchanged until update_serviceItem writes
            ' the edited copy back.
            dt = DirectCast(dtDrug.Copy, _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGDataTable)
            For Each dr As _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGRow In dt.Rows
                ' Category "2" takes the first radio button's text and "3" the second's, matching
                ' the codes addDrug assigns; other categories keep a blank name.
                If dr.CATENAME = "" Then
                    Dim _catType As String = dr.CATEGORY
                    If _catType = "2" Then
                        dr.CATENAME = rbnDrug01.Text
                    ElseIf _catType = "3" Then
                        dr.CATENAME = rbnDrug02.Text
                    End If
                End If

                ' Only dr01, dr02 and dr03 get a fixed group name here; a blank name under any
                ' other code stays blank.
                If dr.GRPNAME = "" Then
                    Dim _grpType As String = dr.GRPCODE
                    If _grpType = "dr01" Then
                        dr.GRPNAME = "ยาในบัญชียาหลัก"
                    ElseIf _grpType = "dr02" Then
                        dr.GRPNAME = "ยานอกบัญชียาหลัก"
                    ElseIf _grpType = "dr03" Then
                        dr.GRPNAME = "ยาเบิกจากส่วนกลาง"
                    End If
                End If

                ' A two-character value is treated as a bare code and replaced by its "code
                ' description" text. Longer values are already in display form and are left alone,
                ' and codes not found in nedReason stay as they are.
                If Not dr.DRUG_REMARK_CODE Is Nothing AndAlso dr.DRUG_REMARK_CODE.Length = 2 Then
                    Dim resultAF As DataRow() = nedReason.Select( _
                                  String.Format("DRUG_REMARK_CODE='{0}'", dr.DRUG_REMARK_CODE))
                    If resultAF.Length > 0 Then
                        dr.DRUG_REMARK_CODE = resultAF(0)("DRUG_REMARK_DESC").ToString
                    End If
                End If


            Next
        Else
            dt = New _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGDataTable
        End If
        dgvDrug.DataSource = dt
        CalculateCost()
    End Sub

    ''' <summary>
    ''' Writes the edited list back for the caller, where an empty list sets dtDrug to Nothing
    ''' rather than to an empty table, which loadData treats as a fresh start. It then sums the
    ''' amounts by category into Reg.
    ''' </summary>
    Public Sub update_serviceItem()
        If dt.Rows.Count > 0 Then
            dtDrug = dt.Copy
        Else
            dtDrug = Nothing
        End If

        Dim _totpay1 As Decimal = 0D
        Dim _totpay1_u As Decimal = 0D
        Dim _totcopay As Decimal = 0D
        Dim _totcopay_u As Decimal = 0D

        ' Category "2" sums go to SEV03 and SEV03U, and category "3" sums go to SEV04 and SEV04U.
        ' Rows of any other category count in the on-screen totals but not here. For example, two
        ' category 2 rows with TOTPAY1 100 and 50 give SEV03 = 150.
        For Each r As _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGRow In dt.Rows
            Dim _catType As String = r.CATEGORY
            If _catType = "2" Then
                _totpay1 += clsFunction.CastDec(r.TOTPAY1)
                _totcopay += clsFunction.CastDec(r.TOTCOPAY)
            ElseIf _catType = "3" Then
                _totpay1_u += clsFunction.CastDec(r.TOTPAY1)
                _totcopay_u += clsFunction.CastDec(r.TOTCOPAY)
            End If
        Next
        Reg.SEV03 = _totpay1
        Reg.SEV04 = _totpay1_u

        Reg.SEV03U = _totcopay
        Reg.SEV04U = _totcopay_u
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            ' Writing back comes before closing, so if it throws, the form stays open and shows
            ' the error.
            update_serviceItem()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)

        End Try
    End Sub

    Dim iskeyup As Boolean

    ''' <summary>
    ''' Enter on an empty popup moves on to the quantity box and clears the code; otherwise it picks
    ''' the popup's current row. Down with an empty code lists every drug from the first source;
    ''' with text already typed, it just moves focus into the popup so the arrows browse it.
    ''' </summary>
    Private Sub txtDrugID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDrugID.KeyDown
        Try
            iskeyup = False
            If e.KeyCode = Keys.Enter Then
                If dvgDisplayDrug.Rows.Count = 0 Then
                    txtDrug_QYT.Focus()
                    txtDrug_QYT.SelectAll()
                    dvgDisplayDrug.Visible = False
                    txtDrugID.Text = ""
                    Exit Sub
                End If
                Dim index As Integer = dvgDisplayDrug.CurrentRow.Index
                If e.KeyCode = Windows.Forms.Keys.Enter Then
                    Me.select_drug(index)
                End If
            End If

            If e.KeyCode = Keys.Down Then
                If txtDrugID.Text = "" Then
                    Dim ds As New DataSet
                    ds = ClsBusiness.Lc_Business.FnTableDrug("", "Code")
                    dvgDisplayDrug.DataSource = ds.Tables(0)
                    dvgDisplayDrug.ReadOnly = True
                    dvgDisplayDrug.Columns(0).Width = 160
                    dvgDisplayDrug.Columns(1).Width = 140
                    dvgDisplayDrug.Columns(2).Width = 140
                    dvgDisplayDrug.Columns(3).Visible = False
                    dvgDisplayDrug.Show()
                    dvgDisplayDrug.Focus()
                Else : dvgDisplayDrug.Focus()
                End If

            End If
            Exit Sub
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtDrugID_KeyUp(sender As Object, e As KeyEventArgs) Handles txtDrugID.KeyUp
        iskeyup = True
    End Sub

    ''' <summary>
    ''' Searches on every change of the code text and shows the matches in the popup. The popup is
    ''' hidden when the text is empty or nothing matches, and any error is silently ignored.
    ''' </summary>
    Private Sub txtDrugID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrugID.TextChanged
        Try
            Dim Dst As DataSet = Nothing

            ' While the popup has focus, text set by select_drug must not start a new search that
            ' would replace the rows being picked from.
            If dvgDisplayDrug.Focused Then
                Exit Sub
            End If
            ' The name is cleared on every edit of the code, so addDrug's empty-name check blocks
            ' adding a code that was typed but never picked.
            txtDrugName.Text = ""
            If txtDrugID.Text = "" Then
                dvgDisplayDrug.DataSource = Nothing
                dvgDisplayDrug.Visible = False
                Exit Sub
            Else
                Dst = New DataSet
                If RadioButton2.Checked Then
                    Dst = ClsBusiness.Lc_Business.FnTableDrug2(txtDrugID.Text.Trim, "")
                Else
                    Dst = ClsBusiness.Lc_Business.FnTableDrug(txtDrugID.Text.Trim, "")
                End If

                If Dst.Tables("Table1").Rows.Count <> 0 Then
                    Dim x As Integer = 0
                    ' The fixed word is removed from every company name before binding, so the
                    ' company column shows only the rest of each name.
                    For x = 0 To Dst.Tables(0).Rows.Count - 1
                        Dst.Tables(0).Rows(x)("companyname") = Dst.Tables(0).Rows(x)("companyname").ToString.Replace("บริษัท", "")
                    Next
                    dvgDisplayDrug.Visible = True
                    ' Columns 3 and 8 hold the registration number and cost in select_drug's
                    ' column list; they are hidden here but select_drug still reads them.
                    With dvgDisplayDrug
                        .DataSource = Dst.Tables("Table1")
                        .ReadOnly = True
                        .Columns(0).Width = 160
                        .Columns(1).Width = 140
                        .Columns(2).Width = 140
                        .Columns(3).Visible = False
                        .Columns(4).Width = 140
                        .Columns(5).Width = 80
                        .Columns(6).Width = 60
                        .Columns(7).Width = 50
                        .Columns(8).Visible = False
                    End With
                    dvgDisplayDrug.Visible = True
                Else
                    dvgDisplayDrug.DataSource = Nothing
                    dvgDisplayDrug.Visible = False
                End If
            End If
            Dst.Dispose()
        Catch ex As Exception
        End Try
    End Sub


    Dim company As String = ""
    Dim regno As String = ""
    Dim grpcode As String = ""
    ''' <summary>
    ''' Copies the picked popup row into the editor boxes and into the company, regno and grpcode
    ''' fields that addDrug reads, then hides the popup and readies the quantity box.
    ''' </summary>
    Private Sub select_drug(ByVal index As Integer)
        Try
            ' The code is set before the name because setting it raises TextChanged, which clears
            ' txtDrugName.
            txtDrugID.Text = dvgDisplayDrug.Rows(index).Cells(0).Value.ToString
            txtDrugName.Text = dvgDisplayDrug.Rows(index).Cells(1).Value.ToString

            ' With no trade name, the generic name from column 2 is used.
            If txtDrugName.Text = "" Then
                txtDrugName.Text = dvgDisplayDrug.Rows(index).Cells(2).Value.ToString
            End If

            regno = dvgDisplayDrug.Rows(index).Cells(3).Value.ToString
            company = dvgDisplayDrug.Rows(index).Cells(4).Value.ToString

            txtDrug_Unit.Text = dvgDisplayDrug.Rows(index).Cells(7).Value.ToString
            txtDrug_Dosageform.Text = dvgDisplayDrug.Rows(index).Cells(6).Value.ToString
            txtDrug_Strength.Text = dvgDisplayDrug.Rows(index).Cells(5).Value.ToString


            Dim _price As String = dvgDisplayDrug.Rows(index).Cells(8).Value.ToString
            _price = IIf(_price = "", "0.00", _price)
            txtDrug_RateCost.Text = Convert.ToDouble(_price).ToString("#,#0.00")

            '0 - รหัสยา
            '1 - ชื่อการค้า
            '2 - ชื่อสามัญ
            '3 - regno
            '4 - company name
            '5 - strength
            '6 - dosageform
            '7 - unit
            '8 - Drug_cost

            grpcode = dvgDisplayDrug.Rows(index).Cells(9).Value.ToString
            ' A group code missing from drug_group makes the lookup return Nothing, so ToString
            ' throws and the message box shows the error before the popup is hidden.
            txtGrpname.Text = drug_group(grpcode).ToString

            ' Only dr02 drugs can carry a reason, and addDrug reads the combo only for dr02.
            cboNedReason.Enabled = grpcode = "dr02"

            dvgDisplayDrug.DataSource = Nothing
            dvgDisplayDrug.Hide()
            dvgDisplayDrug.Visible = False

            ' Setting the quantity to 1 raises txtDrug_QYT_TextChanged, which zeroes the claim
            ' amount, so the amount is always entered again after a pick.
            txtDrug_QYT.Text = "1"
            txtDrug_QYT.Focus()
            txtDrug_QYT.SelectAll()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub dvgDisplayDrug_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayDrug.CellDoubleClick
        Try
            select_drug(e.RowIndex)
        Catch ex As Exception
        End Try

    End Sub


    Private Sub dvgDisplayDrug_KeyDown(sender As Object, e As KeyEventArgs) Handles dvgDisplayDrug.KeyDown
        Try
            If dvgDisplayDrug.Rows.Count = 0 Then
                Exit Sub
            End If
            Dim index As Integer = dvgDisplayDrug.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                Me.select_drug(index)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtDrug_QYT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrug_QYT.TextChanged
        Try
            ' Any quantity change clears the claim amount, so a figure entered for an old quantity
            ' is not kept.
            txtDrug_TOTPay1.Text = "0"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtInstrument_TOTPay1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrug_TOTPay1.Leave
        Try
            Dim ratecost As String = txtDrug_RateCost.Text
            Dim cost As String = txtDrug_TOTPay1.Text
            If CDbl(cost) > CDbl(ratecost) Then

            Else

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates the editor, then builds a new row in dt from the editor boxes and the fields
    ''' select_drug set. It then clears the editor and recomputes the totals.
    ''' </summary>
    Private Sub addDrug()
        Dim DtC() As String = Nothing
        Try

            If txtDrugName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDrugID.Focus()
                Exit Sub
            End If

            ' Only the exact text "0" or a blank box is rejected here; the text is stored in QTY
            ' as typed.
            If txtDrug_QYT.Text = "0" Or txtDrug_QYT.Text = "" Then
                MessageBox.Show("ระบุจำนวนก่อนครับ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDrug_QYT.SelectAll()
                txtDrug_QYT.Focus()
                Exit Sub
            End If

            ' A zero or blank amount is refused unless the enabled reason combo is on EF. The
            ' amount is read as a number, so "0", "0.00" and blank all count as zero.
            If clsFunction.CastDec(txtDrug_TOTPay1.Text) = 0 And Not (cboNedReason.Enabled And cboNedReason.SelectedValue = "EF") Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิกก่อนครับ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtDrug_TOTPay1.SelectAll()
                txtDrug_TOTPay1.Focus()
                Exit Sub
            End If

            Dim catType As String = ""
            Dim catName As String = ""

            ' The first radio button maps to category "2", and any other state maps to "3".
            If rbnDrug01.Checked Then
                catType = "2"
                catName = rbnDrug01.Text
            Else
                catType = "3"
                catName = rbnDrug02.Text
            End If


            ' A drug may appear once per category: the same code under "2" and under "3" is
            ' allowed, but a second row with the same code and category is refused.
            If dt.Rows.Count > 0 AndAlso dt.Select( _
                              String.Format("DIDSTD='{0}' and CATEGORY='{1}' ", txtDrugID.Text, catType)).Length > 0 Then
                MessageBox.Show("คุณเลือกรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK)
                txtDrugID.SelectAll()
                txtDrugID.Focus()
                Exit Sub
            End If

            Dim _rem As String = ""
            ' _rem holds the bare reason code and is used to choose the amount column, while the
            ' row stores the combo's display text.
            If grpcode = "dr02" Then _rem = cboNedReason.SelectedValue

            Dim r As _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGRow = dt.NewM_DRUGRow
            r.DIDSTD = txtDrugID.Text
            r.DIDNAME = txtDrugName.Text
            r.REGNO = regno
            r.COMPANYNAME = company
            r.GRPCODE = grpcode
            r.GRPNAME = txtGrpname.Text
            r.UNIT = txtDrug_Unit.Text
            r.STRENGTH = txtDrug_Strength.Text
            r.DOSAGEFORM = txtDrug_Dosageform.Text
            r.QTY = txtDrug_QYT.Text
            r.COST = txtDrug_RateCost.Text
            r.CATEGORY = catType
            r.CATENAME = catName
            ' The "-" placeholder stores no remark, so the column keeps its default.
            If grpcode = "dr02" And _rem <> "-" Then r.DRUG_REMARK_CODE = cboNedReason.Text
            r.PA_NO = txtPA.Text
            ' With reason EF, the whole amount goes to TOTCOPAY and TOTPAY1 is 0.00; otherwise it
            ' is the reverse. For example, an amount of 150 with EF gives TOTPAY1 0.00 and
            ' TOTCOPAY 150; without EF it gives TOTPAY1 150 and TOTCOPAY 0.00.
            If _rem = "EF" Then
                r.TOTPAY1 = "0.00"
                r.TOTCOPAY = txtDrug_TOTPay1.Text
            Else
                r.TOTPAY1 = txtDrug_TOTPay1.Text
                r.TOTCOPAY = "0.00"
            End If


            dt.AddM_DRUGRow(r)

            txtDrugName.Text = ""
            txtDrugID.Text = ""
            txtDrug_Unit.Text = ""
            ' The quantity is reset before the amount, so the amount ends as 0.00 rather than the
            ' "0" written by the quantity change handler.
            txtDrug_QYT.Text = "0"
            txtDrug_TOTPay1.Text = "0.00"
            txtDrug_Strength.Text = ""
            txtDrug_Dosageform.Text = ""
            txtDrug_RateCost.Text = "0.00"
            txtGrpname.Text = ""
            txtPA.Text = ""

            CalculateCost()

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        addDrug()
    End Sub

    ''' <summary>
    ''' Moves a listed row back into the editor for change: it restores every field, then deletes
    ''' the row from dt, so the user must press add to keep it.
    ''' </summary>
    Private Sub dgvDrug_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDrug.CellDoubleClick
        Try
            If ReadonlyMode Then Exit Sub
            If dgvDrug.RowCount = 0 Then Exit Sub
            Dim dgr As DataGridViewRow = dgvDrug.Rows(e.RowIndex)
            Dim r As _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGRow = DirectCast(TryCast(dgr.DataBoundItem, DataRowView).Row, _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGRow)

            If r.CATEGORY = "2" Then
                rbnDrug01.Checked = True
                rbnDrug02.Checked = False
            Else
                rbnDrug02.Checked = True
                rbnDrug01.Checked = False
            End If

            txtDrugID.Text = r.DIDSTD
            txtDrugName.Text = r.DIDNAME
            dvgDisplayDrug.Visible = False
            txtDrug_Dosageform.Text = r.DOSAGEFORM
            txtDrug_Strength.Text = r.STRENGTH
            txtDrug_RateCost.Text = r.COST
            txtDrug_Unit.Text = r.UNIT
            ' The quantity is set before the amount because its TextChanged handler zeroes the
            ' amount. The amount shown is TOTPAY1 plus TOTCOPAY; since addDrug puts the whole
            ' amount in one of them, values of 0.00 and 150 restore 150.
            txtDrug_QYT.Text = r.QTY
            txtDrug_TOTPay1.Text = clsFunction.CastDec(r.TOTPAY1) + clsFunction.CastDec(r.TOTCOPAY)
            txtGrpname.Text = r.GRPNAME
            txtPA.Text = r.PA_NO
            regno = r.REGNO
            grpcode = r.GRPCODE
            company = r.COMPANYNAME


            cboNedReason.Enabled = grpcode = "dr02"

            ' The stored remark starts with its two-letter code, so Substring(0, 2) selects the
            ' matching combo entry. A row outside dr02, or a shorter value, falls back to the
            ' placeholder at index 0.
            If cboNedReason.Enabled AndAlso r.DRUG_REMARK_CODE.Length >= 2 Then
                cboNedReason.SelectedValue = r.DRUG_REMARK_CODE.Substring(0, 2)
            Else
                cboNedReason.SelectedIndex = 0
            End If

            ' Removing the row now also keeps addDrug's duplicate check from refusing the same
            ' drug and category when it is added back.
            dt.Rows.Remove(r)
            Call CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub



    ''' <summary>
    ''' Removing the selected grid row deletes its bound row in dt. AcceptChanges then drops rows
    ''' left marked as deleted, so CalculateCost and update_serviceItem, which read every row's
    ''' fields, do not meet them.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Try
            If dgvDrug.SelectedRows.Count = 0 Then Exit Sub
            Dim selectedRow As DataGridViewRow = dgvDrug.SelectedRows(0)
            dgvDrug.Rows.Remove(selectedRow)
            dt.AcceptChanges()
            Call CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without calling update_serviceItem, so dtDrug keeps the list it held before the
        ' form opened.
        Me.Close()
    End Sub

    Private Sub btnDrugSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrugSearch.Click
    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler; it stores the chosen drug source in the setting that
    ''' the load handler reads.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click, RadioButton1.Click
        If RadioButton2.Checked Then
            My.Settings.drugSource = "2"
        Else
            My.Settings.drugSource = "1"
        End If
    End Sub

    ''' <summary>
    ''' Sums both amount columns over all rows, whatever their category; TOTPAY1 values of 1000.5
    ''' and 234 show "1,234.50". On any error the previous totals stay on screen.
    ''' </summary>
    Private Sub CalculateCost()
        Try
            Dim _totpay1 As Decimal = 0D
            Dim _totcopay As Decimal = 0D
            For Each row As _eClaim.Framework.BusinessEntity.EclaimDS.M_DRUGRow In dt
                _totpay1 += clsFunction.CastDec(row.TOTPAY1)
                _totcopay += clsFunction.CastDec(row.TOTCOPAY)

            Next

            txtTotal_TOTPAY1.Text = _totpay1.ToString("#,##0.00")
            txtTotal_TOTCOPAY.Text = _totcopay.ToString("#,##0.00")

        Catch ex As Exception
        End Try
    End Sub

    Private Sub PanelMainDrug_Paint(sender As Object, e As PaintEventArgs) Handles PanelMainDrug.Paint

    End Sub

End Class
