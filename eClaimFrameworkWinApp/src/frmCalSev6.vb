' A Windows form for building a list of service items, each with quantity, unit cost, claimed
' amount and co-payment. It edits a private copy of the shared table EclaimModule.dtSev6 and
' writes that copy and its totals back only when Close is pressed. Typing a code runs FnTableSev6
' with the code, maininscl and the date from gdate, and shows the matches in the dgvDisplayItem
' popup. select_item copies the picked row into the input boxes. Add and Delete change the working
' table and recompute the totals. Cancel closes without writing back, so its edits are dropped.
Imports _eClaim.Framework
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common

Public Class frmCalSev6
    Inherits System.Windows.Forms.Form

    Private Lc_Edit As Boolean = False
    Private Lc_EditRow As Integer
    Private Lc_checkClear As Boolean = True
    ''' <summary>
    ''' Working copy of the shared item table; the grid binds to it, and it reaches EclaimModule
    ''' only through update_serviceitem.
    ''' </summary>
    Private dt As EclaimDS.M_SEV6DataTable
    Private _readonly As Boolean = False
    Private _maininscl As String
    Private _gdate As DateTime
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
    ''' Write-only: the text is parsed by DateofStr and converted by eclaimDateToDate, and the
    ''' result is passed as the date filter to every code lookup, so it should be set before the
    ''' form is used.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = clsFunction.eclaimDateToDate(clsFunction.DateofStr(value))
        End Set
    End Property
    Private Sub form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler txtCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            dgvDisplayItem.AutoGenerateColumns = False
            ' Brought to the front so the lookup popup draws over the input panel and the item
            ' grid.
            dgvDisplayItem.BringToFront()
            loaddata()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Applied in Shown, after Load has bound the data. Close stays enabled so the user can
        ' still leave; it writes back the unchanged copy.
        If ReadonlyMode = True Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub
    Sub loaddata()
        If EclaimModule.dtSev6 IsNot Nothing Then
            ' Copied so that edits, including ones dropped by Cancel, never touch the shared table
            ' until update_serviceitem runs.
            dt = EclaimModule.dtSev6.Copy()
            dgvItem.DataSource = dt
            CalculateCost()
        Else
            dt = New EclaimDS.M_SEV6DataTable
        End If
        dgvItem.DataSource = dt
    End Sub
    Sub update_serviceitem()
        ' An empty list is stored as Nothing, so the next loaddata starts a fresh table instead of
        ' copying an empty one.
        If dt.Rows.Count > 0 Then
            EclaimModule.dtSev6 = dt.Copy
        Else
            EclaimModule.dtSev6 = Nothing
        End If
        ' The totals are taken from the text boxes filled by CalculateCost, so that method must
        ' have run after the last add or delete.
        EclaimModule.Reg.SEV06 = txtTotal_TOTPAY1.Text
        EclaimModule.Reg.SEV06U = txtTotal_TOTCOPAY.Text
    End Sub
    Sub select_item(ByVal index As Integer)
        ' Cells 0 to 3 are read by position as code, name, cost and unit, so the popup's column
        ' order must match.
        Dim code As String = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        Dim name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        Dim cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        Dim unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        ' txtCode is set before txtName because txtCode's TextChanged handler clears txtName; the
        ' other order would blank the name.
        txtCode.Text = code
        txtName.Text = name
        txtCost.Text = cost
        txtUnit.Text = unit
        ' The co-payment box can be typed in only when the item has no unit cost; otherwise
        ' txtTOTPay1_Leave fills it.
        If clsFunction.CastDbl(txtCost.Text) = 0 Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If
        dgvDisplayItem.Visible = False
        ' Setting quantity to "0" fires txtQty_TextChanged, which resets the claim and recomputes
        ' the rate cost for the newly chosen item.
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
    Private Sub txtCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter with no matches clears the code instead of selecting.
                If dgvDisplayItem.Rows.Count = 0 Then
                    dgvDisplayItem.Visible = False
                    txtCode.Text = ""
                    Exit Sub
                End If
                Dim index As Integer = dgvDisplayItem.CurrentRow.Index
                If e.KeyCode = Keys.Enter Then
                    select_item(index)
                End If
            End If
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    ' Down on an empty code lists every item by passing an empty code, then moves
                    ' focus into the popup for arrow-key browsing.
                    Dim dt As DataTable = ClsBusiness.Lc_Business.FnTableSev6("", maininscl, _gdate)
                    dgvDisplayItem.DataSource = dt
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
            ' While the popup has focus, select_item is writing txtCode, so the lookup is skipped
            ' to avoid re-querying and replacing the grid being picked from.
            If dgvDisplayItem.Focused Then
                Exit Sub
            End If
            txtName.Text = ""
            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Exit Sub
            End If
            dt = ClsBusiness.Lc_Business.FnTableSev6(txtCode.Text.Trim, maininscl, _gdate)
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
    Private Sub dgvDisplayItem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItem.KeyDown
        Try
            If dgvDisplayItem.Rows.Count = 0 Then
                Exit Sub
            End If
            dgvDisplayItem.Focus()
            Dim index As Integer = dgvDisplayItem.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                select_item(index)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            txtTOTPay1.Text = "0"
            ' Rate cost is quantity times unit cost with two decimals, e.g. 3 × 150 gives
            ' "450.00". The claim is zeroed so a value from an earlier quantity is not kept.
            txtRateCost.Text = (clsFunction.CastDbl(txtQty.Text) * clsFunction.CastDbl(txtCost.Text)).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtTOTPay1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim rr As String = txtRateCost.Text
            Dim rtot As String = txtTOTPay1.Text
            ' A claim above the rate cost is capped, and the excess becomes co-payment. For
            ' example, with a rate of 450 and a claim of 500, co-payment becomes "50.00" and the
            ' claim becomes the rate text "450.00". In every other case, including a zero rate,
            ' co-payment is set to "0".
            If clsFunction.CastDbl(rr) > 0 And clsFunction.CastDbl(rtot) > clsFunction.CastDbl(rr) Then
                txtTOTCOPay.Text = Math.Abs(clsFunction.CastDbl(rtot) - clsFunction.CastDbl(rr)).ToString("#,##0.00")
                txtTOTPay1.Text = rr
            Else
                txtTOTCOPay.Text = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub CalculateCost()
        Try
            ' Each column is summed through CastDec, and the Decimal result goes into the text box
            ' with default formatting, without the thousands separator used elsewhere.
            txtTotal_RATECOST.Text = dt.Sum(Function(c) clsFunction.CastDec(c.RATECOST))
            txtTotal_TOTPAY1.Text = dt.Sum(Function(c) clsFunction.CastDec(c.TOTPAY1))
            txtTotal_TOTCOPAY.Text = dt.Sum(Function(c) clsFunction.CastDec(c.TOTCOPAY))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim ptt As String() = Nothing
        Try
            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtCode.Focus()
                Exit Sub
            End If
            If txtQty.Text = "0" Or txtQty.Text = "" Then
                MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtQty.SelectAll()
                txtQty.Focus()
                Exit Sub
            End If
            ' The claim amount is compared as a number, so any text that reads as zero is rejected here.
            If clsFunction.CastDbl(txtTOTPay1.Text) = 0 Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtTOTPay1.SelectAll()
                txtTOTPay1.Focus()
                Exit Sub
            End If
            ' Single quotes are doubled so the code can sit inside the DataTable filter literal; a
            ' code already in the list is refused.
            If dt.Select(String.Format("code = '{0}'", txtCode.Text.Replace("'", "''"))).Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If
            ' Values are copied as text from the boxes, so the formatted strings such as "450.00"
            ' are what the typed row columns receive.
            Dim dr As EclaimDS.M_SEV6Row = dt.NewM_SEV6Row
            dr.CODE = txtCode.Text
            dr.NAME = txtName.Text
            dr.UNIT = txtUnit.Text
            dr.COST = txtCost.Text
            dr.QTY = txtQty.Text
            dr.RATECOST = txtRateCost.Text
            dr.TOTPAY1 = txtTOTPay1.Text
            dr.TOTCOPAY = txtTOTCOPay.Text
            dt.AddM_SEV6Row(dr)
            CalculateCost()
            ' Inputs are cleared only after the row is added and totals are updated, so a failed
            ' validation leaves the user's entries in place.
            Helper.ClearControl(pnlInput)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click
        Try
            If dgvItem.SelectedRows.Count = 0 Then
                Exit Sub
            End If
            Dim dr As DataGridViewRow = dgvItem.SelectedRows(0)
            CType(dr.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row
            ' Committing removes the deleted row at once. Without this, the row would stay in the
            ' Deleted state, still be counted by Rows.Count in update_serviceitem, and make
            ' CalculateCost's Sum read a deleted row.
            dt.AcceptChanges()
            CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without update_serviceitem, so the working copy and its totals are discarded.
        Me.Close()
    End Sub
End Class
