' Lets the user build a list of service items, working on a copy of the shared dtSev6 table held
' in dt and bound to dgvItem. Typing a code in txtCode queries Lc_Business.FnTableSev6, filtered
' by maininscl and the gdate date, and shows matches in the dgvDisplayItem popup; Enter or
' double-click copies the chosen row into the input boxes through select_item. Add and delete
' change dt and recompute the totals with CalculateCost. Only Close writes dt and the rate-cost
' total back through update_serviceitem, while Cancel closes and leaves dtSev6 as it was. Set
' maininscl and gdate before the user types, since both lookup calls pass them.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.BusinessEntity

Public Class frmSev6
    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    Dim Lc_checkClear As Boolean = True
    ''' <summary>
    ''' Working copy of the items; changes reach dtSev6 only through update_serviceitem.
    ''' </summary>
    Dim dt As EclaimDS.M_SEV6DataTable

#Region "Property process"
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
    ''' The string is converted once, through DateofStr and then eclaimDateToDate, and kept as a
    ''' DateTime that is passed as the date filter on each lookup.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = eclaimDateToDate(DateofStr(value))
        End Set
    End Property
    Private _gdate As DateTime
#End Region

    Private Sub form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler txtCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress

            ' Only the columns defined in the designer are shown, so the lookup table's extra
            ' columns stay hidden.
            dgvDisplayItem.AutoGenerateColumns = False
            ' Puts the popup grid above the other controls so it overlays the input panel when
            ' shown.
            dgvDisplayItem.BringToFront()
            loaddata()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Editing controls are disabled, but Close stays enabled, and it still writes the
        ' unchanged copy back through update_serviceitem.
        If ReadonlyMode = True Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If


    End Sub

    Public Sub loaddata()
        ' A copy is bound so that edits made here are discarded on Cancel. With no stored table,
        ' an empty typed table is created so that Add and CalculateCost always have a table to
        ' work on.
        If dtSev6 IsNot Nothing Then
            dt = CType(dtSev6.Copy, EclaimDS.M_SEV6DataTable)
            dgvItem.DataSource = dt
            CalculateCost()
        Else

            dt = New EclaimDS.M_SEV6DataTable
        End If
        dgvItem.DataSource = dt

    End Sub

    Public Sub update_serviceitem()
        ' An empty list is stored as Nothing, so the next loaddata starts from a fresh table.
        If dt.Rows.Count > 0 Then
            dtSev6 = CType(dt.Copy, EclaimDS.M_SEV6DataTable)
        Else
            dtSev6 = Nothing
        End If

        ' Reg.SEV06 takes the displayed total text as it is, including any formatting
        ' CalculateCost left in it.
        Reg.SEV06 = txtTotal_RATECOST.Text
    End Sub

    ''' <summary>
    ''' Popup columns are read by position: 0 code, 1 name, 2 cost, 3 unit. txtCode is set before
    ''' txtName because changing txtCode can fire txtCode_TextChanged, which clears txtName.
    ''' </summary>
    Public Sub select_item(ByVal index As Integer)

        txtCode.Text = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        txtName.Text = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        txtCost.Text = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        txtUnit.Text = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        ' Items with a zero cost leave the co-pay box editable, since no co-pay can be worked out
        ' from the price.
        If CastDbl(txtCost.Text) = 0 Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If

        dgvDisplayItem.Visible = False
        ' Setting the quantity to "0" fires txtQty_TextChanged, which resets txtTOTPay1 and sets
        ' txtRateCost to 0.00.
        txtQty.Text = "0"
        txtQty.Focus()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            update_serviceitem()
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter with no matches clears the typed code, which also hides the popup through
                ' txtCode_TextChanged.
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

            ' Down with an empty code lists every item by passing an empty code. Otherwise it
            ' moves focus into the popup so the arrow keys move through the current matches.
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then


                    ' This local dt hides the form's working table, so the lookup result never
                    ' reaches the item list.
                    Dim dt As DataTable = Lc_Business.FnTableSev6("", maininscl, _gdate)
                    dgvDisplayItem.DataSource = dt
                    dgvDisplayItem.Show()
                    dgvDisplayItem.Focus()
                    Exit Sub
                Else
                    dgvDisplayItem.Focus()

                End If

            End If



        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally

        End Try
    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        Try
            Dim dt As DataTable = Nothing

            ' When the popup has focus, the text is being set by select_item, so the lookup is
            ' skipped and the name is not cleared.
            If dgvDisplayItem.Focused Then Exit Sub

            txtName.Text = ""
            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Exit Sub
            End If

            ' Each keystroke runs a new query with the trimmed code.
            dt = Lc_Business.FnTableSev6(txtCode.Text.Trim, maininscl, _gdate)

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
        Finally

        End Try
    End Sub

    Private Sub dgvDisplayItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplayItem.CellDoubleClick
        Try
            If e.RowIndex < 0 Then Exit Sub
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
            ' Changing the quantity resets the paid amount. For example, a quantity of 3 at a cost
            ' of 25 shows 75.00.
            txtTOTPay1.Text = "0"
            txtRateCost.Text = (CastDbl(txtQty.Text) * CastDbl(txtCost.Text)).ToString("#,##0.00")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim ratecost As String = txtRateCost.Text
            Dim totpay1 As String = txtTOTPay1.Text
            ' A paid amount above the rate cost is capped, and the excess moves to co-pay. For
            ' example, with a rate of 150 and a payment of 200, co-pay becomes 50.00 and the paid
            ' amount becomes 150.00.
            If CastDbl(ratecost) > 0 And CastDbl(totpay1) > CastDbl(ratecost) Then
                txtTOTCOPay.Text = Math.Abs(CastDbl(totpay1) - CastDbl(ratecost)).ToString("#,##0.00")
                txtTOTPay1.Text = ratecost
            Else
                txtTOTCOPay.Text = "0.00"
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub CalculateCost()
        Try
            ' The totals sum each row's COST and TOTALPAY1. They do not use QTY.
            txtTotal_RATECOST.Text = dt.Sum(Function(c) CastDec(c.COST))
            txtTotal_TOTCOPAY.Text = dt.Sum(Function(c) CastDec(c.TOTALPAY1))

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim items As String() = Nothing
        Try
            ' txtName is only filled by select_item, so a code typed without picking it from the
            ' popup is rejected.
            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.Focus()
                Exit Sub
            End If
            ' Single quotes are doubled so that a code containing one cannot break the filter
            ' expression. A matching code blocks the duplicate.
            Dim sel() = dt.Select(String.Format("code = '{0}'", txtCode.Text.Replace("'", "''")))

            If sel.Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If
            Dim r As EclaimDS.M_SEV6Row = dt.NewM_SEV6Row
            r.CODE = txtCode.Text
            r.NAME = txtName.Text
            r.UNIT = txtUnit.Text
            r.COST = txtCost.Text
            ' Each new row is recorded with a quantity of 1, and its total paid is set to the unit
            ' cost.
            r.QTY = "1"
            r.TOTALPAY1 = txtCost.Text
            dt.AddM_SEV6Row(r)
            CalculateCost()
            Helper.ClearControl(pnlInput)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click
        Try
            If dgvItem.SelectedRows.Count = 0 Then Exit Sub
            Dim R As DataGridViewRow = dgvItem.SelectedRows(0)

            ' Removing a bound grid row deletes the underlying DataRow. AcceptChanges then removes
            ' rows marked deleted, so the sums, Rows.Count and the copy made on Close see only the
            ' remaining rows.
            dgvItem.Rows.Remove(R)
            dt.AcceptChanges()
            CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without calling update_serviceitem, so any changes are dropped.
        Me.Close()
    End Sub
End Class
