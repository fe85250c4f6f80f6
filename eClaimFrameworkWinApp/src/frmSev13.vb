' A WinForms dialog for editing a list of instrument line items, held in a typed M_INSTRUMENT
' table. It works on a copy of the shared EclaimModule.dtSev13 table, so edits stay local until
' the dialog closes. The code box fills the dgvDisplayItem lookup grid from
' ClsBusiness.Lc_Business.FnTableSev13, filtered by maininscl and the date set through gdate, and
' select_item copies the picked row into the input fields. The quantity and the claimed amount
' then give the rate cost and the co-pay, cmdAdd_Click validates the inputs and appends a row, and
' CalculateCost refreshes the totals. cmdClose_Click writes the table and two totals back to
' EclaimModule, while cmdCancel_Click closes without writing anything back.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity

Public Class frmSev13
    Dim Lc_Edit As Boolean = False 'แก้ไข หรือ เพิ่มใหม่
    Dim Lc_EditRow As Integer
    Dim Lc_checkClear As Boolean = True
    ''' <summary>
    ''' Working table bound to dgvItem. Adds, deletes and totals all use it, and only
    ''' update_serviceitem pushes it back to the shared module.
    ''' </summary>
    Private dt As EclaimDS.M_INSTRUMENTDataTable
    Private _readonly As Boolean = False
    Private _maininscl As String
    Private _gdate As Date

    Public Property ReadonlyMode() As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    Public Property maininscl() As String
        Get
            Return _maininscl
        End Get
        Set(ByVal value As String)
            _maininscl = value
        End Set
    End Property

    ''' <summary>
    ''' The string is parsed by DateofStr and then eclaimDateToDate into _gdate, which every
    ''' FnTableSev13 lookup uses as its date argument. Set it before the user searches, or lookups
    ''' run with the default Date.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = clsFunction.eclaimDateToDate(clsFunction.DateofStr(value))
        End Set
    End Property

    Private Sub form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Adds the shared KeyPress handler from CustomEvent to the code box, alongside the
            ' KeyDown and TextChanged handlers in this form.
            AddHandler txtCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            ' The lookup grid's columns come from the designer. select_item reads cells 0 to 3 by
            ' position as code, name, cost and unit, so the column order must match.
            dgvDisplayItem.AutoGenerateColumns = False
            dgvDisplayItem.BringToFront()

            loaddata()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ReadonlyMode is read here on Shown, so it must be set before the form is shown. Close stays
    ''' enabled, and it still writes back through update_serviceitem.
    ''' </summary>
    Private Sub form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If ReadonlyMode Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' With no stored table, a fresh empty one is used and CalculateCost is not called, so the
    ''' total boxes keep their designer values.
    ''' </summary>
    Public Sub loaddata()
        If EclaimModule.dtSev13 IsNot Nothing Then
            dt = EclaimModule.dtSev13.Copy
            dgvItem.DataSource = dt
            CalculateCost()
        Else
            dt = New EclaimDS.M_INSTRUMENTDataTable
        End If
        dgvItem.DataSource = dt
    End Sub

    ''' <summary>
    ''' An empty list is stored as Nothing, so the next loaddata starts from a new table. The two
    ''' total texts are written to Reg whether or not there are rows.
    ''' </summary>
    Public Sub update_serviceitem()
        If dt.Rows.Count > 0 Then
            EclaimModule.dtSev13 = dt.Copy()
        Else
            EclaimModule.dtSev13 = Nothing
        End If
        EclaimModule.Reg.SEV13 = txtTotal_TOTPAY1.Text
        EclaimModule.Reg.SEV13U = txtTotal_TOTCOPAY.Text
    End Sub

    ''' <summary>
    ''' A zero cost unlocks the co-pay box for typing; otherwise the co-pay is locked and is set in
    ''' txtTOTPay1_Leave. Setting txtQty to "0" fires txtQty_TextChanged, which also resets the
    ''' claimed amount.
    ''' </summary>
    Sub select_item(ByVal index As Integer)
        Dim code As String = dgvDisplayItem.Rows(index).Cells(0).Value.ToString()
        Dim name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString()
        Dim cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString()
        Dim unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString()
        txtCode.Text = code
        txtName.Text = name
        txtCost.Text = cost
        txtUnit.Text = unit
        If clsFunction.CastDbl(txtCost.Text) = 0 Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If

        dgvDisplayItem.Visible = False
        txtQty.Text = "0"
        txtQty.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            update_serviceitem()
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        Try

            ' Enter with an empty lookup clears the code. Otherwise it selects the grid's current
            ' row.
            If e.KeyCode = Keys.Enter Then
                Console.WriteLine(_gdate)
                If dgvDisplayItem.Rows.Count = 0 Then
                    dgvDisplayItem.Visible = False
                    txtCode.Text = ""
                    Return
                End If
                Dim index As Integer = dgvDisplayItem.CurrentRow.Index
                If e.KeyCode = Keys.Enter Then
                    Call select_item(index)
                End If
            End If


            ' Down with an empty code fetches the unfiltered list by passing an empty filter.
            ' Otherwise it moves focus to the already filtered grid, so the arrow keys navigate
            ' it.
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    Console.WriteLine(_gdate)
                    Dim dtdropdown As DataTable = ClsBusiness.Lc_Business.FnTableSev13("", maininscl, _gdate)
                    dgvDisplayItem.DataSource = dtdropdown
                    dgvDisplayItem.Show()
                    dgvDisplayItem.Focus()
                Else
                    dgvDisplayItem.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        Try
            Dim dt As DataTable = Nothing

            ' Picking from the focused grid sets txtCode.Text, and this early return keeps that
            ' from clearing the name and re-querying. When select_item is reached from the code
            ' box instead, it sets txtName and hides the grid after this handler runs, so the pick
            ' still stands.
            If dgvDisplayItem.Focused Then Return

            ' Clearing the name marks that no item is picked. cmdAdd_Click refuses to add while
            ' the name is empty, so any edit to the code forces a new pick.
            txtName.Text = ""

            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Return
            End If

            Console.WriteLine(_gdate)

            dt = ClsBusiness.Lc_Business.FnTableSev13(txtCode.Text.Trim, maininscl, _gdate)

            If dt.Rows.Count <> 0 Then
                dgvDisplayItem.Visible = True
                With dgvDisplayItem
                    .DataSource = dt
                End With
                dgvDisplayItem.Visible = True
            Else
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub dgvDisplayItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplayItem.CellDoubleClick
        Try
            select_item(e.RowIndex)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub dgvDisplayItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItem.KeyDown
        Try
            If dgvDisplayItem.Rows.Count = 0 Then
                Return
            End If
            dgvDisplayItem.Focus()
            Dim index As Integer = dgvDisplayItem.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                Call select_item(index)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try

            txtTOTPay1.Text = "0"
            ' Example: quantity 3 at cost 150 gives "450.00". The claimed amount is reset to 0, so
            ' it must be entered again after each quantity change.
            txtRateCost.Text = (clsFunction.CastDbl(txtQty.Text) * clsFunction.CastDbl(txtCost.Text)).ToString("#,##0.00")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim ratecost As String = txtRateCost.Text
            Dim totpaty1 As String = txtTOTPay1.Text
            ' A claim above the rate cost is capped, and the excess goes to co-pay. Example: rate
            ' 450 with 500 entered gives co-pay 50.00 and claim 450.00. Any other case, including
            ' a zero rate cost, sets co-pay to 0.
            If (clsFunction.CastDbl(ratecost) > 0) And (clsFunction.CastDbl(totpaty1) > clsFunction.CastDbl(ratecost)) Then
                txtTOTCOPay.Text = Math.Abs(clsFunction.CastDbl(totpaty1) - clsFunction.CastDbl(ratecost)).ToString("#,##0.00")
                txtTOTPay1.Text = ratecost
            Else
                txtTOTCOPay.Text = "0"
            End If
            cmdAddItem.Focus()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub CalculateCost()

        Try
            ' Each Sum is a Decimal assigned straight to Text, so the totals are not formatted
            ' with "#,##0.00" like the per-item fields.
            txtTotal_RATECOST.Text = dt.Sum(Function(c) clsFunction.CastDec(c.RATECOST))
            txtTotal_TOTPAY1.Text = dt.Sum(Function(c) clsFunction.CastDec(c.TOTPAY1))
            txtTotal_TOTCOPAY.Text = dt.Sum(Function(c) clsFunction.CastDec(c.TOTCOPAY))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim lck_selection() As String = Nothing
        Try

            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.Focus()
                Exit Sub
            End If

            If txtQty.Text = "0" Or txtQty.Text = "" Then
                MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtQty.SelectAll()
                txtQty.Focus()
                Exit Sub
            End If

            If clsFunction.CastDbl(txtTOTPay1.Text) = 0 Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtTOTPay1.SelectAll()
                txtTOTPay1.Focus()
                Exit Sub
            End If

            ' Single quotes are doubled so that a code containing an apostrophe still makes a
            ' valid DataTable.Select filter expression.
            If dt.Select(String.Format("code = '{0}'", txtCode.Text.Replace("'", "''"))).Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If

            Dim row As EclaimDS.M_INSTRUMENTRow = dt.NewM_INSTRUMENTRow



            row.CODE = txtCode.Text
            row.NAME = txtName.Text
            row.UNIT = txtUnit.Text
            row.COST = txtCost.Text
            row.QTY = txtQty.Text
            row.RATECOST = txtRateCost.Text
            ' For the code XXX13, the two amounts are stored swapped: the co-pay box goes into
            ' TOTPAY1 and the claim box into TOTCOPAY. Other codes store each box in its matching
            ' column.
            If txtCode.Text = "XXX13" Then
                row.TOTPAY1 = txtTOTCOPay.Text
                row.TOTCOPAY = txtTOTPay1.Text
            Else
                row.TOTPAY1 = txtTOTPay1.Text
                row.TOTCOPAY = txtTOTCOPay.Text
            End If
            dt.AddM_INSTRUMENTRow(row)

            ' Totals are refreshed before ClearControl empties the input panel for the next item.
            CalculateCost()
            Helper.ClearControl(pnlInput)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click
        Try
            If dgvItem.SelectedRows.Count = 0 Then
                Return
            End If

            Dim selectedRow As DataGridViewRow = dgvItem.SelectedRows(0)

            CType(selectedRow.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row

            ' A deleted row stays in the table in the Deleted state until AcceptChanges removes
            ' it. Without this step, the sums in CalculateCost and the row count in
            ' update_serviceitem would still see it.
            dt.AcceptChanges()

            CalculateCost()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without calling update_serviceitem, so all edits to the copied table are
        ' discarded.
        Me.Close()
    End Sub
End Class
