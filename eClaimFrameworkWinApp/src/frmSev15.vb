' Builds a list of instrument items for a claim. On load, the shared dtSev15 table is copied into
' a local table bound to dgvItem. The user looks up an item code in a pop-up grid filled by
' Lc_Business.FnTableSev15, then enters a quantity and a claimed amount, and adds or deletes rows.
' Every add or delete recomputes three totals. cmdClose writes the local table back to dtSev15 and
' the pay totals to Reg, while cmdCancel closes without writing anything back. maininscl and gdate
' are passed to every lookup, so they should be set before the form is used.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity

Public Class frmSev15
    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    Dim Lc_checkClear As Boolean = True
    ''' <summary>
    ''' Working copy bound to dgvItem. All edits land here, and dtSev15 only changes when
    ''' update_serviceitem runs.
    ''' </summary>
    Dim dt As EclaimDS.M_INSTRUMENTDataTable
    Dim _readonly As Boolean = False
    Dim _maininscl As String
    Dim _gdate As Date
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
    ''' The text goes through DateofStr and then clsFunction.eclaimDateToDate, and the result is
    ''' kept only as the date filter for the lookups.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = clsFunction.eclaimDateToDate(DateofStr(value))
        End Set
    End Property
    Private Sub form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            AddHandler txtCode.KeyPress, AddressOf _eClaim.Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
            ' select_item reads lookup cells 0 to 3 by position, so the designed column order of
            ' dgvDisplayItem must stay code, name, cost, unit.
            Me.dgvDisplayItem.AutoGenerateColumns = False
            ' The lookup grid pops up over the other input controls, so it has to sit in front of
            ' them.
            Me.dgvDisplayItem.BringToFront()
            Me.loaddata()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Close stays enabled in read-only mode, and it still calls update_serviceitem, which
        ' writes the unchanged copy back.
        If ReadonlyMode Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub
   
    Public Sub loaddata()
        ' A copy is taken so that edits stay off dtSev15 until Close. With no shared table, an
        ' empty table is bound and the totals are left as they are.
        If Not dtSev15 Is Nothing Then
            dt = dtSev15.Copy
            dgvItem.DataSource = dt
            CalculateCost()
        Else
            dt = New EclaimDS.M_INSTRUMENTDataTable
        End If
        dgvItem.DataSource = dt
    End Sub
    Public Sub update_serviceitem()
        ' An empty list is stored as Nothing rather than as an empty table, so the next loaddata
        ' starts from a fresh table.
        If dt.Rows.Count > 0 Then
            dtSev15 = dt.Copy
        Else
            dtSev15 = Nothing
        End If
        Reg.SEV15 = txtTotal_TOTPAY1.Text
        Reg.SEV15U = txtTotal_TOTCOPAY.Text
    End Sub
    ''' <summary>
    ''' Fills the input boxes from one lookup row. A null cell makes ToString throw, which the
    ''' caller's handler reports.
    ''' </summary>
    Public Sub select_item(ByVal index As Integer)
        Dim code As String = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        Dim name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        Dim cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        Dim unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        txtCode.Text = code
        txtName.Text = name
        txtCost.Text = cost
        txtUnit.Text = unit
        ' A zero-cost item gets an editable copay box. Otherwise txtTOTPay1_Leave works out the
        ' copay and the box stays locked.
        If CastDbl(txtCost.Text) = 0 Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If
        dgvDisplayItem.Visible = False
        ' Setting the quantity fires txtQty_TextChanged, which zeroes the claim and recomputes the
        ' rate cost.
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
            ' Enter picks the grid's current row. An empty lookup clears the code instead.
            If e.KeyCode = Keys.Enter Then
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
            ' Down with no code loads the unfiltered list by passing an empty filter. With a code
            ' already typed, the grid is already filtered, so it only takes focus.
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    Dim dt As DataTable = Lc_Business.FnTableSev15("", maininscl, _gdate)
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

    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        Try
            Dim dt As DataTable = Nothing
            ' When select_item is reached from the grid, the grid has focus, so this skips a
            ' second query and rebind while one of its rows is being picked.
            If dgvDisplayItem.Focused Then Exit Sub
            txtName.Text = ""
            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Exit Sub
            End If
            dt = Lc_Business.FnTableSev15(txtCode.Text.Trim, maininscl, _gdate)
            ' The integer count converts to Boolean here, so any nonzero count shows the grid.
            If dt.Rows.Count Then
                dgvDisplayItem.Visible = True
                With dgvDisplayItem
                    .DataSource = dt
                End With
                dgvDisplayItem.Visible = True
            Else
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Exit Sub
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
            ' Needs at least one row, because CurrentRow is read next.
            If dgvDisplayItem.Rows.Count = 0 Then Exit Sub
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
            ' The claim is reset whenever the quantity changes, so cmdAdd's nonzero-claim check
            ' forces it to be entered again. Example: qty 3 and cost 120.5 give a rate cost of
            ' "361.50".
            txtTOTPay1.Text = "0"
            txtRateCost.Text = (CastDbl(txtQty.Text) * CastDbl(txtCost.Text)).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim rate As String = txtRateCost.Text
            Dim totpay As String = txtTOTPay1.Text
            ' Any claim above the rate cost moves to copay, and the claim is capped at the rate.
            ' Example: rate 361.50 and claim 400 give copay 38.50 and claim 361.50. For a zero
            ' rate, copay is reset to "0" each time this box is left, so a manual copay has to be
            ' typed afterwards.
            If CastDbl(rate) > 0 And CastDbl(totpay) > CastDbl(rate) Then
                txtTOTCOPay.Text = Math.Abs(CastDbl(totpay) - CastDbl(rate)).ToString("#,##0.00")
                txtTOTPay1.Text = rate
            Else
                txtTOTCOPay.Text = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub CalculateCost()
        Try
            ' Each column is summed through CastDec over every row of dt. The decimal result goes
            ' into Text without a number format.
            txtTotal_RATECOST.Text = dt.Sum(Function(a) CastDec(a.RATECOST))
            txtTotal_TOTPAY1.Text = dt.Sum(Function(a) CastDec(a.TOTPAY1))
            txtTotal_TOTCOPAY.Text = dt.Sum(Function(a) CastDec(a.TOTCOPAY))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim str() As String = Nothing
        Try
            ' The checks run in order: an item is picked (name filled), the quantity is neither
            ' "0" nor empty, the claim is nonzero, and the code is not already listed. Each
            ' failure focuses the field to correct.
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

            If CastDbl(txtTOTPay1.Text) = 0 Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtTOTPay1.SelectAll()
                txtTOTPay1.Focus()
                Exit Sub
            End If
            ' Only one row is allowed per code. The code text is placed inside a quoted
            ' DataTable.Select filter.
            If dt.Select(String.Format("code = '{0}'", txtCode.Text)).Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If

            Dim dtrow As EclaimDS.M_INSTRUMENTRow = dt.NewM_INSTRUMENTRow
            dtrow.CODE = txtCode.Text
            dtrow.NAME = txtName.Text
            dtrow.UNIT = txtUnit.Text
            dtrow.COST = txtCost.Text
            dtrow.QTY = txtQty.Text
            dtrow.RATECOST = txtRateCost.Text
            dtrow.BI = txtBI.Text
            ' For the code "XXX15", the claim and copay values are stored in each other's columns.
            If txtCode.Text = "XXX15" Then
                dtrow.TOTPAY1 = txtTOTCOPay.Text
                dtrow.TOTCOPAY = txtTOTPay1.Text
            Else
                dtrow.TOTPAY1 = txtTOTPay1.Text
                dtrow.TOTCOPAY = txtTOTCOPay.Text
            End If
            dt.AddM_INSTRUMENTRow(dtrow)
            CalculateCost()
            ' Clears the input panel once the row is added.
            Call ClearControl(pnlInput)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click
        Try
            ' Only the first selected row is deleted.
            If dgvItem.SelectedRows.Count = 0 Then Exit Sub
            Dim eachRow As DataGridViewRow = dgvItem.SelectedRows(0)

            CType(eachRow.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row
            ' Committing removes the deleted row from dt. Left as Deleted, it would still be
            ' enumerated, and CalculateCost reading its columns would throw. update_serviceitem's
            ' row count would also still include it.
            dt.AcceptChanges()
            CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without calling update_serviceitem, so dtSev15 and Reg keep their earlier values.
        Me.Close()
    End Sub
End Class
