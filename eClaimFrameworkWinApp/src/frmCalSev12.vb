' This form edits a list of service items in a typed M_SEV12 table. It works on a copy of
' EclaimModule.dtSev12, so the shared table changes only when update_serviceitem runs from Close.
' Typing a code runs FnTableSev12, filtered by maininscl and the date set through gdate, and shows
' the matches in a popup grid; picking one fills the input panel. Quantity times cost gives the
' rate, any claim above the rate moves to co-pay, and Add appends a row and recomputes the totals.
' Cancel closes without writing anything back.
Imports System.Data.OleDb
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Common

Public Class frmCalSev12
    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    Dim Lc_checkClear As Boolean = True
    ''' <summary>
    ''' Cleared only when a delete empties the list, so that update_serviceitem then overwrites
    ''' Reg.SEV12 and SEV12U instead of returning early.
    ''' </summary>
    Dim checkCost As Boolean = True
    ''' <summary>
    ''' Working copy bound to dgvItem; the shared table is replaced from it only in
    ''' update_serviceitem.
    ''' </summary>
    Dim dt As EclaimDS.M_SEV12DataTable
    Private _readonly As Boolean = False
    ''' <summary>
    ''' Read in form_Shown, so it must be set before the form is shown to take effect.
    ''' </summary>
    Property ReadonlyMode() As Boolean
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
    Private _gdate As Date
    ''' <summary>
    ''' Write-only; the string goes through DateofStr and eClaimDateToDate, and the result is the
    ''' date filter for every FnTableSev12 lookup.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = eClaimDateToDate(DateofStr(value))
        End Set
    End Property
    Private Sub form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '--------------- init component -------------
            AddHandler Me.txtCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            Me.dgvDisplayItem.AutoGenerateColumns = False
            ' Keeps the lookup popup drawn over the input panel when it becomes visible.
            Me.dgvDisplayItem.BringToFront()
            '--------------- draw form -------------------
            Call loaddata()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Close stays enabled in read-only mode and still runs update_serviceitem, which writes
        ' the unchanged copy back.
        If ReadonlyMode Then
            Me.txtCode.ReadOnly = True
            Me.cmdAddItem.Enabled = False
            Me.cmdDelItem.Enabled = False
            Me.cmdCancel.Enabled = False
            Me.cmdClose.Enabled = True
        End If
    End Sub
    Public Sub loaddata()
        ' Copying keeps edits out of the shared table until Close. Totals are only computed when
        ' data exists; otherwise the total boxes keep their designer text.
        If EclaimModule.dtSev12 IsNot Nothing Then
            dt = EclaimModule.dtSev12.Copy()
            Me.dgvItem.DataSource = dt
            Me.CalculateCost()
        Else
            dt = New EclaimDS.M_SEV12DataTable
        End If
        Me.dgvItem.DataSource = dt

    End Sub
    ''' <summary>
    ''' A non-empty list is copied back. An empty list clears dtSev12. If SEV12 is not "0.00" and no
    ''' delete emptied the list, it returns before touching SEV12 and SEV12U, so those values are
    ''' kept.
    ''' </summary>
    Public Sub update_serviceitem()
        If dt.Rows.Count > 0 Then
            EclaimModule.dtSev12 = dt.Copy
        Else
            EclaimModule.dtSev12 = Nothing
            If EclaimModule.Reg.SEV12 <> "0.00" And checkCost Then
                Return
            End If

        End If

        ' The totals are stored as the text of the total boxes, so their format is whatever
        ' CalculateCost wrote.
        EclaimModule.Reg.SEV12 = Me.txtTotal_TOTPAY1.Text
        EclaimModule.Reg.SEV12U = Me.txtTotal_TOTCOPAY.Text
    End Sub
    Public Sub select_item(ByVal index As Integer)
        ' The row is read first and the code set before the name, because txtCode_TextChanged
        ' reruns the lookup, which rebinds the list, and clears txtName.
        Dim code As String = Me.dgvDisplayItem.Rows(index).Cells(0).Value.ToString()
        Dim name As String = Me.dgvDisplayItem.Rows(index).Cells(1).Value.ToString()
        Dim cost As String = Me.dgvDisplayItem.Rows(index).Cells(2).Value.ToString()
        Dim unit As String = Me.dgvDisplayItem.Rows(index).Cells(3).Value.ToString()
        txtCode.Text = code
        Me.txtName.Text = name
        Me.txtCost.Text = cost
        Me.txtUnit.Text = unit
        ' With zero cost the rate is zero, so co-pay is opened for typing. Otherwise it stays
        ' read-only and is filled by txtTOTPay1_Leave.
        If CastDbl(Me.txtCost.Text) = 0 Then
            Me.txtTOTCOPay.ReadOnly = False
            Me.txtTOTCOPay.TabStop = True
        Else
            Me.txtTOTCOPay.ReadOnly = True
            Me.txtTOTCOPay.TabStop = False
        End If
        Me.dgvDisplayItem.Visible = False
        ' Setting "0" fires txtQty_TextChanged, which resets the claim to 0 and the rate to 0.00
        ' for the new item.
        Me.txtQty.Text = "0"
        Me.txtQty.Focus()
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Call update_serviceitem()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter with no matches clears the code. Otherwise it takes the popup's current
                ' row, which is assumed set whenever rows exist.
                If dgvDisplayItem.Rows.Count = 0 Then
                    Me.dgvDisplayItem.Visible = False
                    txtCode.Text = ""
                    Exit Sub
                Else
                    Dim i As Integer = Me.dgvDisplayItem.CurrentRow.Index
                    If e.KeyCode = Keys.Enter Then
                        select_item(i)
                    End If
                End If
            End If
            ' Down on an empty code loads the full list with an empty filter. Otherwise the popup
            ' already holds the TextChanged matches, so it only takes focus.
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    Dim dtpartial As DataTable = ClsBusiness.Lc_Business.FnTableSev12("", maininscl, _gdate)
                    dgvDisplayItem.DataSource = dtpartial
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

            Dim dtpartial As DataTable = Nothing
            ' A pick made from the focused popup sets txtCode.Text, and this exit keeps that from
            ' rerunning the lookup and clearing txtName.
            If dgvDisplayItem.Focused Then
                Exit Sub
            End If

            Me.txtName.Text = ""
            If txtCode.Text = "" Then
                Me.dgvDisplayItem.DataSource = Nothing
                Me.dgvDisplayItem.Visible = False
                Exit Sub
            End If

            dtpartial = ClsBusiness.Lc_Business.FnTableSev12(txtCode.Text.Trim, maininscl, _gdate)


            ' The integer count converts to Boolean, so any nonzero count shows the popup.
            If dtpartial.Rows.Count Then
                Me.dgvDisplayItem.Visible = True
                With dgvDisplayItem
                    .DataSource = dtpartial
                End With
                Me.dgvDisplayItem.Visible = True

            Else
                Me.dgvDisplayItem.DataSource = Nothing
                Me.dgvDisplayItem.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub dgvDisplayItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplayItem.CellDoubleClick
        Try
            ' A header double-click gives row index -1 and is ignored.
            If e.RowIndex < 0 Then Exit Sub
            Me.select_item(e.RowIndex)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    Private Sub dgvDisplayItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItem.KeyDown
        Try
            If dgvDisplayItem.Rows.Count = 0 Then Exit Sub
            dgvDisplayItem.Focus()
            Dim i As Integer = Me.dgvDisplayItem.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                Me.select_item(i)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            Me.txtTOTPay1.Text = "0"
            ' Example: quantity 3 at cost 150 gives "450.00"; the claim is reset so it is
            ' re-entered against the new rate.
            Me.txtRateCost.Text = (CastDbl(Me.txtQty.Text) * CastDbl(Me.txtCost.Text)).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim RATE As String = Me.txtRateCost.Text
            Dim TOTPAY1 As String = Me.txtTOTPay1.Text
            ' A claim above a positive rate is capped. Example: rate 450.00 and claim 500 give
            ' co-pay 50.00 and claim 450.00. Any other case sets co-pay to 0.
            If CastDbl(RATE) > 0 And CastDbl(TOTPAY1) > CastDbl(RATE) Then
                Me.txtTOTCOPay.Text = Math.Abs(CastDbl(TOTPAY1) - CastDbl(RATE)).ToString("#,##0.00")
                Me.txtTOTPay1.Text = RATE
            Else
                Me.txtTOTCOPay.Text = "0"
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub CalculateCost()
        Try
            ' Each column's text is summed as Decimal through CastDec, and the result is assigned
            ' to Text without the "#,##0.00" format used elsewhere.
            Me.txtTotal_RATECOST.Text = dt.Sum(Function(x) CastDec(x.RATECOST))
            Me.txtTotal_TOTPAY1.Text = dt.Sum(Function(x) CastDec(x.TOTPAY1))
            Me.txtTotal_TOTCOPAY.Text = dt.Sum(Function(x) CastDec(x.TOTCOPAY))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim q() As String = Nothing
        Try
            ' An empty name means no item was picked, since select_item fills the name and every
            ' code edit clears it.
            If Me.txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtCode.Focus()
                Exit Sub
            End If
            ' Only the literal text "0" or empty is rejected here.
            If Me.txtQty.Text = "0" Or Me.txtQty.Text = "" Then
                MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtQty.SelectAll()
                Me.txtQty.Focus()
                Exit Sub
            End If
            If CastDbl(Me.txtTOTPay1.Text) = 0 Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtTOTPay1.SelectAll()
                Me.txtTOTPay1.Focus()
                Exit Sub
            End If


            ' Single quotes are doubled for the filter expression, so each code can appear in the
            ' list at most once.
            If dt.Select(String.Format("code = '{0}'", txtCode.Text.Replace("'", "''"))).Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.txtCode.SelectAll()
                Me.txtCode.Focus()
                Return
            End If

            Dim dr As EclaimDS.M_SEV12Row = dt.NewM_SEV12Row
            dr.CODE = Me.txtCode.Text
            dr.NAME = Me.txtName.Text
            dr.UNIT = Me.txtUnit.Text
            dr.COST = Me.txtCost.Text
            dr.QTY = Me.txtQty.Text
            dr.RATECOST = Me.txtRateCost.Text
            dr.TOTPAY1 = Me.txtTOTPay1.Text
            dr.TOTCOPAY = Me.txtTOTCOPay.Text
            dt.AddM_SEV12Row(dr)
            CalculateCost()
            ' Resets the input panel for the next item once the row and totals are in place.
            ClearControl(pnlInput)

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click
        Try
            ' Only the first selected row is removed, even with several selected.
            If dgvItem.SelectedRows.Count = 0 Then Exit Sub

            Dim row As DataGridViewRow = dgvItem.SelectedRows(0)
            ' The bound row's DataRow is deleted (Mono's Rows.Remove drops only the grid row).
            ' AcceptChanges then drops the deleted row, so Rows.Count and the sums count only the
            ' remaining items.
            CType(row.DataBoundItem, DataRowView).Delete()
            dt.AcceptChanges()
            CalculateCost()
            ' Records whether the list was emptied by deleting, which decides if
            ' update_serviceitem overwrites the stored totals.
            If dt.Rows.Count = 0 Then

                checkCost = False
            Else
                checkCost = True
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Closes without update_serviceitem, so dtSev12 and the Reg totals keep their values from
        ' before the form opened.
        Me.Close()
    End Sub
End Class
