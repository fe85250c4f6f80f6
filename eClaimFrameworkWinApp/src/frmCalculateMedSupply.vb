' Builds the list of medical supply items for a claim. The user looks up an item code in a popup
' grid, picks a row, enters a quantity and a claimed amount, and adds the line to a typed table.
' On load the form copies dtMedSup into its own working table, so edits stay local until the form
' closes. The close button writes the table and its totals back to dtMedSup and Reg, while cancel
' discards them. The lookup is filtered by gdate and maininscl, so both should be set before the
' user searches.
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.WinApp.EclaimModule
Imports DRG.EclaimDRGModule
Imports APIRule
Imports APIRule.CG
Imports _eClaim.Framework.BusinessEntity

Public Class frmCalculateMedSupply
    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    ''' <summary>
    ''' Working copy of the item lines bound to dgvItem; every add, delete and total runs against
    ''' this table, not dtMedSup.
    ''' </summary>
    Dim dt As EclaimDS.M_INSTRUMENTDataTable

    ''' <summary>
    ''' Applied only in form_Shown. The close button stays enabled, so a read-only form still writes
    ''' its table back on close.
    ''' </summary>
    Private _readonly As Boolean = False


    Public Property ReadonlyMode() As Boolean
        Get
            Return Me._readonly
        End Get
        Set(ByVal value As Boolean)
            Me._readonly = value
        End Set
    End Property
    Private _gdate As String

    Public Property gdate() As String
        Get
            Return Me._gdate
        End Get
        Set(ByVal value As String)
            Me._gdate = value
        End Set
    End Property


    Private _maininscl As String

    Public Property maininscl() As String
        Get
            Return Me._maininscl
        End Get
        Set(ByVal value As String)
            Me._maininscl = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the fifth lookup column of the last picked item. "Y" lets the user type the co-pay;
    ''' any other value makes txtTOTPay1_Leave compute it.
    ''' </summary>
    Dim editable As String

    Public WriteOnly Property DefaultUse() As String
        Set(ByVal value As String)
            ' Values other than "1" or "2" leave both radio buttons as they were.
            If value = "1" Then
                rbUse1.Checked = True
            ElseIf value = "2" Then
                rbUse2.Checked = True
            End If
        End Set
    End Property

    Public ReadOnly Property UseStatus() As String
        Get
            ' Any state where rbUse1 is not checked maps to "2", including neither button being
            ' checked.
            Return IIf(rbUse1.Checked = True, "1", "2")
        End Get
    End Property

    Public ReadOnly Property UseStatusName() As String
        Get
            Return IIf(rbUse1.Checked = True, rbUse1.Text, rbUse2.Text)
        End Get
    End Property

    Private Sub form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler txtCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            dgvDisplayItem.AutoGenerateColumns = False
            ' The lookup grid pops up over the input controls, so it is raised above them before
            ' any search fills it.
            dgvDisplayItem.BringToFront()
            loaddata()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs after Load, so loaddata has already bound the grid when the controls are locked.
        If _readonly Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True

        End If
    End Sub

    Sub loaddata()
        ' Rows loaded with an empty USE_STATUS_NAME get the caption of the matching radio button.
        ' Status values other than "1" or "2" stay blank.
        If dtMedSup IsNot Nothing Then

            dt = dtMedSup.Copy()
            For Each dr As EclaimDS.M_INSTRUMENTRow In dt.Rows
                If dr.USE_STATUS_NAME = "" Then
                    Select Case dr.USE_STATUS
                        Case "1"
                            dr.USE_STATUS_NAME = rbUse1.Text
                        Case "2"
                            dr.USE_STATUS_NAME = rbUse2.Text
                    End Select
                End If
            Next
            dgvItem.DataSource = dt
            ' Totals are recomputed only when rows were loaded; a new empty table leaves the total
            ' boxes as they were.
            CalculateCost()
        Else
            dt = New EclaimDS.M_INSTRUMENTDataTable
        End If
        dgvItem.DataSource = dt
    End Sub

    Sub update_serviceitem()

        ' An empty table is stored as Nothing, so the next load starts with a fresh table instead
        ' of copying an empty one.
        If dt.Rows.Count > 0 Then
            dtMedSup = dt.Copy
        Else
            dtMedSup = Nothing
        End If
        ' The totals are copied as the text CalculateCost put in the boxes.
        Reg.SEV05 = txtTotal_TOTPAY1.Text
        Reg.SEV05U = txtTotal_TOTCOPAY.Text
    End Sub

    Sub select_item(ByVal index As Integer)
        ' Expects the lookup columns in this order: code, name, cost, unit, editable flag.
        Dim code As String = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        Dim name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        Dim cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        Dim unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        editable = dgvDisplayItem.Rows(index).Cells(4).Value.ToString
        txtCode.Text = code
        txtName.Text = name
        txtCost.Text = cost
        txtUnit.Text = unit
        If editable = "Y" Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If
        dgvDisplayItem.Visible = False
        ' Setting quantity to "0" fires txtQty_TextChanged, which clears the claim amount and
        ' resets the rate cost for the new item.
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
                ' Enter with an empty lookup clears the typed code instead of selecting a row.
                If dgvDisplayItem.Rows.Count = 0 Then
                    dgvDisplayItem.Visible = False
                    txtCode.Text = ""
                    Exit Sub
                End If
                Dim i As Integer = dgvDisplayItem.CurrentRow.Index
                If e.KeyCode = Keys.Enter Then
                    select_item(i)
                End If
            End If

            If e.KeyCode = Keys.Down Then
                ' Down on an empty code box lists every supply, by searching with an empty code,
                ' and moves focus into the grid.
                If txtCode.Text = "" Then
                    Dim pDT As DataTable = Lc_Business.FnTableMedSupplies("", maininscl, gdate)
                    dgvDisplayItem.DataSource = pDT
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
            Dim pDT As DataTable = Nothing
            ' select_item runs while the grid has focus. Skipping here keeps its write to txtCode
            ' from starting a new search and reopening the popup.
            If dgvDisplayItem.Focused = True Then
                Exit Sub
            End If
            ' Clearing the name means Add rejects the line until a lookup row is picked again.
            txtName.Text = ""
            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Exit Sub
            End If
            pDT = Lc_Business.FnTableMedSupplies(txtCode.Text.Trim, maininscl, gdate)
            If pDT.Rows.Count <> 0 Then
                dgvDisplayItem.DataSource = pDT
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
                Exit Sub
            End If
            dgvDisplayItem.Focus()
            Dim i As Integer = dgvDisplayItem.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                select_item(i)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            txtTOTPay1.Text = "0"
            ' Any quantity change clears the claim amount so it must be re-entered. For example,
            ' quantity 3 at cost 12.5 gives "37.50".
            txtRateCost.Text = (CastDbl(txtQty.Text) * CastDbl(txtCost.Text)).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtTOTPay1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim RateCost As String = txtRateCost.Text
            Dim TotalPay1 As String = txtTOTPay1.Text
            ' For non-editable items, a claim above the rate cost is capped. For example, with
            ' rate 100 and claim 130, the co-pay becomes "30.00" and the claim becomes "100.00".
            ' Otherwise the co-pay is "0".
            If editable <> "Y" Then
                If CastDbl(RateCost) > 0 And CastDbl(TotalPay1) > CastDbl(RateCost) Then
                    txtTOTCOPay.Text = (Math.Abs(CastDbl(TotalPay1) - CastDbl(RateCost))).ToString("#,##0.00")
                    txtTOTPay1.Text = RateCost
                Else
                    txtTOTCOPay.Text = "0"
                End If
            End If
            cmdAddItem.Focus()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub CalculateCost()
        Try
            ' Sums are assigned as plain decimal text without the "#,##0.00" format used in the
            ' input fields.
            txtTotal_RATECOST.Text = dt.Sum(Function(c) CastDec(c.RATECOST))
            txtTotal_TOTPAY1.Text = dt.Sum(Function(c) CastDec(c.TOTPAY1))
            txtTotal_TOTCOPAY.Text = dt.Sum(Function(c) CastDec(c.TOTCOPAY))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim aryval() As String = Nothing
        Try
            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.Focus()
                Exit Sub
            End If
            ' Only the literal texts "0" and "" are rejected here.
            If txtQty.Text = "0" Or txtQty.Text = "" Then
                MessageBox.Show("กรุณาระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtQty.SelectAll()
                txtQty.Focus()
                Exit Sub
            End If

            If CastDbl(txtTOTPay1.Text) = 0 Then
                MessageBox.Show("กรุณาระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtTOTPay1.SelectAll()
                txtTOTPay1.Focus()
                Exit Sub
            End If
            ' A duplicate is judged on code and use status together, so the same code may appear
            ' once for each status.
            Dim Aryval2 As DataRow() = dt.Select(String.Format("CODE = '{0}' AND USE_STATUS='{1}'", txtCode.Text, UseStatus))
            If Aryval2.Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If
            Dim dr As EclaimDS.M_INSTRUMENTRow = dt.NewM_INSTRUMENTRow
            dr.CODE = txtCode.Text
            dr.NAME = txtName.Text
            dr.UNIT = txtUnit.Text
            dr.COST = txtCost.Text
            dr.QTY = txtQty.Text
            dr.RATECOST = txtRateCost.Text
            ' For this code the claim and co-pay amounts are stored in swapped columns.
            If txtCode.Text = "XXXXX5" Then
                dr.TOTPAY1 = txtTOTCOPay.Text
                dr.TOTCOPAY = txtTOTPay1.Text
            Else
                dr.TOTPAY1 = txtTOTPay1.Text
                dr.TOTCOPAY = txtTOTCOPay.Text
            End If
            dr.USE_STATUS = Me.UseStatus
            dr.USE_STATUS_NAME = Me.UseStatusName
            dt.AddM_INSTRUMENTRow(dr)
            CalculateCost()
            ' Clears the input panel so the next item starts blank.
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
            ' Commits the deletion so the row leaves the table. Otherwise CalculateCost would read
            ' fields of a deleted row when it sums.
            dt.AcceptChanges()
            CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without update_serviceitem, so dtMedSup and Reg keep their earlier values.
        Me.Close()
    End Sub


End Class
