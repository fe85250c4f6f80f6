' Edits a list of service items and their payment totals. The form works on a copy of the shared
' EclaimModule.dtSev8 table and writes that copy back only when Close is pressed. Typing a code
' fills a pop-up lookup grid from FnTableSev8, filtered by maininscl and _gdate. Picking a row
' fills the input boxes. Quantity times cost gives the rate cost, and any requested pay above it
' moves into the copay box. Adding a row checks the inputs and recalculates the totals.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity

Public Class frmCalSev8

#Region "Public Properties"
    ''' <summary>
    ''' Read only in form_Shown, so it must be set before the form is shown; when True, only Close
    ''' stays usable.
    ''' </summary>
    Private _readonly As Boolean = False
    Public Property ReadonlyMode() As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    Private _maininscl As String
    Public Property maininscl() As String
        Get
            Return _maininscl
        End Get
        Set(ByVal value As String)
            _maininscl = value
        End Set
    End Property

    ''' <summary>
    ''' Stays at the Date default until gdate is assigned, and both lookups pass it to FnTableSev8.
    ''' </summary>
    Private _gdate As Date
    Public WriteOnly Property gdate() As String
        Set(value As String)
            _gdate = clsFunction.eclaimDateToDate(clsFunction.DateofStr(value))
        End Set
    End Property
#End Region

    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    Dim Lc_checkClear As Boolean = True
    ''' <summary>
    ''' The working copy that the grid binds to; every add and delete lands here, not in
    ''' EclaimModule.dtSev8.
    ''' </summary>
    Dim dt As EclaimDS.M_SEV8DataTable

#Region "Form Method"
    Private Sub form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            'Restrict data
            AddHandler txtCode.KeyPress, AddressOf _eClaim.Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress

            ' Only designer-defined columns are shown, and select_item reads cells 0 to 3 by
            ' position as code, name, cost and unit, so the column order matters.
            dgvDisplayItem.AutoGenerateColumns = False
            ' Puts the lookup grid above the input controls, since it pops up over them.
            dgvDisplayItem.BringToFront()
            loaddata()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub form_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        If ReadonlyMode = True Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub

    Public Sub loaddata()
        ' A copy is taken so the shared table is untouched until update_serviceitem runs. Totals
        ' are only computed when saved rows exist.
        If EclaimModule.dtSev8 IsNot Nothing Then
            dt = EclaimModule.dtSev8.Copy
            dgvItem.DataSource = dt
            CalculateCost()
        Else
            dt = New EclaimDS.M_SEV8DataTable
        End If
        dgvItem.DataSource = dt
    End Sub

    Public Sub update_serviceitem()
        ' An empty list is stored as Nothing, which is the case loaddata tests for before creating
        ' a fresh table.
        If dt.Rows.Count > 0 Then
            EclaimModule.dtSev8 = dt.Copy
        Else
            EclaimModule.dtSev8 = Nothing
        End If

        ' Copies the total text exactly as CalculateCost wrote it, for example "1950".
        EclaimModule.Reg.SEV08 = txtTotal_TOTPAY1.Text
        EclaimModule.Reg.SEV08U = txtTotal_TOTCOPAY.Text

    End Sub

    Public Sub select_item(ByVal index As Integer)
        Dim code As String = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        Dim name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        Dim cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        Dim unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        txtCode.Text = code
        txtName.Text = name
        txtCost.Text = cost
        txtUnit.Text = unit

        ' A zero unit cost unlocks the copay box for typing; otherwise copay is derived in
        ' txtTOTPay1_Leave and locked.
        If clsFunction.CastDbl(txtCost.Text) = 0 Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If

        dgvDisplayItem.Visible = False
        ' Setting "0" fires txtQty_TextChanged, which resets the pay box and the rate cost for the
        ' new item.
        txtQty.Text = "0"
        txtQty.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Try
            update_serviceitem()

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        Try

            ' Enter with an empty lookup clears the code, which through TextChanged also clears
            ' the name and hides the grid; otherwise the grid's current row is chosen.
            If e.KeyCode = Keys.Enter Then
                If dgvDisplayItem.Rows.Count = 0 Then
                    dgvDisplayItem.Visible = False
                    txtCode.Text = ""
                    Return
                Else
                    Dim iRowIndex As Integer = dgvDisplayItem.CurrentRow.Index
                    If e.KeyCode = Keys.Enter Then
                        select_item(iRowIndex)
                    End If
                End If
            End If

            ' With an empty code, Down loads the whole list by passing an empty filter; with text
            ' present, TextChanged has already filtered the grid.
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    Dim dt As DataTable = _eClaim.Framework.Business.ClsBusiness.Lc_Business.FnTableSev8("", maininscl, _gdate)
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

    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtCode.TextChanged
        Try
            Dim dt As DataTable = Nothing

            ' Focus is in the grid when select_item writes the chosen code, so this skips the
            ' requery and keeps txtName from being cleared.
            If dgvDisplayItem.Focused = True Then Return

            ' An empty name is what cmdAdd_Click treats as "no item chosen", so any code edit
            ' drops the earlier selection.
            txtName.Text = ""
            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Return
            End If

            dt = _eClaim.Framework.Business.ClsBusiness.Lc_Business.FnTableSev8(txtCode.Text.Trim, maininscl, _gdate)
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

            Dim iRowIndex As Integer = dgvDisplayItem.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                select_item(iRowIndex)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtQty.TextChanged
        Try
            ' Resets the pay so an amount entered for an earlier quantity is not kept; for
            ' example, quantity 3 at cost 250 gives "750.00".
            txtTOTPay1.Text = "0"
            txtRateCost.Text = (clsFunction.CastDbl(txtQty.Text) * clsFunction.CastDbl(txtCost.Text)).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim rate_cost As String = txtRateCost.Text
            Dim totpay1 As String = txtTOTPay1.Text

            ' Rate 750 with pay 900 gives copay "150.00" and resets pay to the rate text. If pay
            ' is at or below the rate, or the rate is 0, copay becomes "0".
            If clsFunction.CastDbl(rate_cost) > 0 And clsFunction.CastDbl(totpay1) > clsFunction.CastDbl(rate_cost) Then
                txtTOTCOPay.Text = Math.Abs((clsFunction.CastDbl(totpay1) - clsFunction.CastDbl(rate_cost))).ToString("#,##0.00")
                txtTOTPay1.Text = rate_cost
            Else
                txtTOTCOPay.Text = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub CalculateCost()
        Try
            ' Each column is summed as Decimal and written unformatted, so rows of 750 and 1200
            ' show "1950"; an empty table gives 0.
            txtTotal_RATECOST.Text = (From c As EclaimDS.M_SEV8Row In dt
                                      Select clsFunction.CastDec(c.RATECOST)).Sum

            txtTotal_TOTPAY1.Text = (From c As EclaimDS.M_SEV8Row In dt
                                     Select clsFunction.CastDec(c.TOTPAY1)).Sum

            txtTotal_TOTCOPAY.Text = (From c As EclaimDS.M_SEV8Row In dt
                                  Select clsFunction.CastDec(c.TOTCOPAY)).Sum
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAddItem.Click
        Dim field As String() = Nothing
        Try

            ' The checks run in order: item chosen, quantity given, pay non-zero, code not already
            ' listed. Each failure shows a message, focuses the field and adds nothing.
            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.Focus()
                Return
            End If

            If txtQty.Text = "0" Or txtQty.Text = "" Then
                MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtQty.SelectAll()
                txtQty.Focus()
                Return
            End If

            If clsFunction.CastDbl(txtTOTPay1.Text) = 0 Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtTOTPay1.SelectAll()
                txtTOTPay1.Focus()
                Return
            End If

            ' Single quotes are doubled so a code containing an apostrophe stays a valid Select
            ' filter. Rejecting a match keeps codes added here unique in dt.
            If dt.Select(String.Format("code = '{0}'", txtCode.Text.Replace("'", "''"))).Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.SelectAll()
                txtCode.Focus()
                Return
            End If

            Dim drnewrow As EclaimDS.M_SEV8Row
            drnewrow = dt.NewM_SEV8Row

            drnewrow.CODE = txtCode.Text
            drnewrow.NAME = txtName.Text
            drnewrow.UNIT = txtUnit.Text
            drnewrow.COST = txtCost.Text
            drnewrow.QTY = txtQty.Text
            drnewrow.RATECOST = txtRateCost.Text
            drnewrow.TOTPAY1 = txtTOTPay1.Text
            drnewrow.TOTCOPAY = txtTOTCOPay.Text

            ' Totals are recalculated after the append so they include the new row.
            dt.AddM_SEV8Row(drnewrow)

            CalculateCost()
            Helper.ClearControl(pnlInput)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelItem.Click
        Try
            If dgvItem.SelectedRows.Count = 0 Then Return
            Dim dr As DataGridViewRow = dgvItem.SelectedRows(0)
            CType(dr.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row
            ' Committing the delete removes the row from dt; CalculateCost would otherwise read
            ' the columns of a row marked Deleted, which throws. Only the first selected row is
            ' removed.
            dt.AcceptChanges()
            CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without calling update_serviceitem, so edits made to dt are not written back.
        Me.Close()
    End Sub

#End Region

End Class
