' Lets the user look up service items by code, collect chosen items in a working table and hand
' that table and its cost total back when the form closes. On Load, dtSev7 is copied into dt and
' bound to dgvItem. Typing in txtCode queries Lc_Business.FnTableSev7 with maininscl and _gdate
' and shows the matches in the dgvDisplayItem popup grid. Enter or a double-click passes the
' chosen match to select_item, which fills the input boxes, and cmdAdd validates those boxes and
' appends a row to dt. cmdClose writes dt back to dtSev7 and the total to Reg.SEV07, while
' cmdCancel closes without writing, so maininscl and gdate must be set before any lookup runs.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Business

Public Class Form1
    Private Lc_Edit As Boolean = False
    Private Lc_EditRow As Integer
    Private Lc_checkClear As Boolean = True

    ''' <summary>
    ''' Working copy of the items; edits reach dtSev7 only when update_serviceitem runs.
    ''' </summary>
    Private dt As EclaimDS.M_SEV7DataTable
    Private _readonly As Boolean = False
    ''' <summary>
    ''' Only read in form_Shown, so it has to be set before the form is shown to lock the controls.
    ''' </summary>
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

    Private _gdate As Date
    ''' <summary>
    ''' The string is parsed by DateofStr and then eclaimDateToDate; if never set, _gdate keeps the
    ''' default Date and that value is passed to every lookup.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = eclaimDateToDate(DateofStr(value))
        End Set
    End Property

    ''' <summary>
    ''' select_item reads lookup cells by position (0 code, 1 name, 2 cost, 3 unit), so designer
    ''' columns are used instead of generated ones; BringToFront lets the popup grid overlay the
    ''' input controls.
    ''' </summary>
    Private Sub form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            AddHandler txtCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            dgvDisplayItem.AutoGenerateColumns = False
            dgvDisplayItem.BringToFront()
            loaddata()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Shown runs after Load, so the data is already bound when the buttons are locked; cmdClose
    ''' stays enabled, so closing still writes back through update_serviceitem.
    ''' </summary>
    Private Sub form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If ReadonlyMode Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Copy keeps dtSev7 unchanged until Close; with no data, an empty table is bound and no totals
    ''' are computed.
    ''' </summary>
    Sub loaddata()
        If Not dtSev7 Is Nothing Then
            dt = dtSev7.Copy
            dgvItem.DataSource = dt
            Me.CalculateCost()
        Else
            dt = New EclaimDS.M_SEV7DataTable
        End If
        dgvItem.DataSource = dt
    End Sub

    ''' <summary>
    ''' An empty table is stored as Nothing rather than as an empty table, so the next loaddata
    ''' takes its empty branch.
    ''' </summary>
    Sub update_serviceitem()

        If dt.Rows.Count > 0 Then
            dtSev7 = dt.Copy
        Else
            dtSev7 = Nothing
        End If
        Reg.SEV07 = txtTotal_RATECOST.Text

    End Sub


    ''' <summary>
    ''' txtCode is assigned first, and its TextChanged handler may clear txtName and reshow the
    ''' grid; the name, cost and unit set afterwards and the Visible = False below undo that. A zero
    ''' cost makes the co-pay box editable and tabbable; any other cost locks it.
    ''' </summary>
    Sub select_item(ByVal index As Integer)

        Dim lc_Code As String = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        Dim lc_Name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        Dim lc_Cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        Dim lc_Unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        txtCode.Text = lc_Code
        txtName.Text = lc_Name
        txtCost.Text = lc_Cost
        txtUnit.Text = lc_Unit
        If CastDbl(txtCost.Text) = 0.0 Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If
        dgvDisplayItem.Visible = False
        ' Setting "0" fires txtQty_TextChanged, which resets txtRateCost to 0.00 and txtTOTPay1 to
        ' 0.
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

            ' Enter with no matches clears the code instead of selecting.
            If e.KeyCode = Keys.Enter Then
                If dgvDisplayItem.Rows.Count = 0 Then
                    dgvDisplayItem.Visible = False
                    txtCode.Text = ""
                    Exit Sub
                End If
                Dim i As Integer = dgvDisplayItem.CurrentRow.Index
                If e.KeyCode = Keys.Enter Then
                    select_item(i)
                    ' Code 30104 enables HCT and disables both result buttons, 36351 disables all
                    ' three, and any other code clears HCT and enables the buttons; cmdAdd
                    ' requires a result only while both buttons are enabled.
                    If txtCode.Text = "36351" Or txtCode.Text = "30104" Then
                        If txtCode.Text = "30104" Then
                            txtHCT.Enabled = True
                            rdNE.Enabled = False
                            rdPO.Enabled = False
                        Else
                            txtHCT.Enabled = False
                            rdNE.Enabled = False
                            rdPO.Enabled = False
                        End If

                    Else
                        txtHCT.Text = ""
                        txtHCT.Enabled = False
                        rdNE.Enabled = True
                        rdPO.Enabled = True
                    End If
                End If

            End If

            ' Down on an empty code loads the full list with an empty search string; otherwise
            ' focus moves into the grid already filled by TextChanged. The local dt here shadows
            ' the field, so the item table is untouched.
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    Dim dt As DataTable = _
                    Lc_Business.FnTableSev7("", maininscl, _gdate, "")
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
            Dim _dt As DataTable = Nothing

            ' When a grid row is being chosen, the grid has focus, so the code assigned by
            ' select_item does not trigger a new query.
            If dgvDisplayItem.Focused Then
                Exit Sub
            End If
            ' Clearing the name makes cmdAdd refuse to add until a match is selected again.
            txtName.Text = ""
            txtHCT.Text = ""

            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
                Exit Sub
            End If
            ' The trimmed text is the search key, with maininscl and _gdate narrowing the result.
            _dt = Lc_Business.FnTableSev7(txtCode.Text.Trim, maininscl, _gdate, "")
            Console.WriteLine(_dt)
            If _dt.Rows.Count <> 0 Then
                dgvDisplayItem.Visible = True
                With dgvDisplayItem
                    .DataSource = _dt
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


    ''' <summary>
    ''' Applies the same code-specific rules for HCT and the result buttons as the Enter path in
    ''' txtCode_KeyDown.
    ''' </summary>
    Private Sub dgvDisplayItem_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplayItem.CellDoubleClick
        Try
            select_item(e.RowIndex)
            If txtCode.Text = "36351" Or txtCode.Text = "30104" Then
                If txtCode.Text = "30104" Then
                    txtHCT.Enabled = True
                    rdNE.Enabled = False
                    rdPO.Enabled = False
                Else
                    txtHCT.Enabled = False
                    rdNE.Enabled = False
                    rdPO.Enabled = False
                End If

            Else

                txtHCT.Text = ""
                txtHCT.Enabled = False
                rdNE.Enabled = True
                rdPO.Enabled = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dgvDisplayItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItem.KeyDown
        Try
            ' CurrentRow is Nothing on an empty grid, so the method returns before reading it.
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


    ''' <summary>
    ''' Example: quantity "3" and cost "150" give "450.00"; the patient payment is reset so it is
    ''' re-entered against the new amount.
    ''' </summary>
    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            txtTOTPay1.Text = "0"
            txtRateCost.Text = (CastDbl(txtQty.Text) * CastDbl(txtCost.Text)).ToString("#,##0.00")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Example: rate cost 450.00 with payment 500 gives co-pay 50.00 and caps the payment at
    ''' 450.00; payment 300 instead sets co-pay to the full 450.00.
    ''' </summary>
    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim ln_AllClaimAmount As String = txtRateCost.Text
            Dim ln_TopaypatientAmount As String = txtTOTPay1.Text
            If (CastDbl(ln_AllClaimAmount) > 0) And CastDbl(ln_TopaypatientAmount) > CastDbl(ln_AllClaimAmount) Then
                txtTOTCOPay.Text = (Math.Abs(CastDbl(ln_TopaypatientAmount) - CastDbl(ln_AllClaimAmount)).ToString("#,##0.00"))
                txtTOTPay1.Text = ln_AllClaimAmount
            Else
                txtTOTCOPay.Text = txtRateCost.Text
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sums each row's COST and TOTALPAY1 as stored across all rows of dt; each value goes through
    ''' CastDec and the decimal totals are assigned to the text boxes.
    ''' </summary>
    Private Sub CalculateCost()

        Try

            txtTotal_RATECOST.Text = dt.Sum(Function(c) CastDec(c.COST))
            txtTotal_TOTCOPAY.Text = dt.Sum(Function(c) CastDec(c.TOTALPAY1))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Checks run in order: a selected name, a result when the buttons are enabled, a non-"0" HCT
    ''' for 30104, then no duplicate code; each failure stops before dt changes.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click

        Try
            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, _
                        MessageBoxIcon.Asterisk)
                txtCode.Focus()
                Exit Sub
            End If
            If rdPO.Checked = False And rdNE.Checked = False And rdPO.Enabled = True And rdNE.Enabled = True Then
                MessageBox.Show("กรุณาตรวจสอบผลตรวจ", "ตรวจสอบ", MessageBoxButtons.OK, _
                        MessageBoxIcon.Asterisk)
                Exit Sub
            End If

            If txtHCT.Text = "0" And txtCode.Text = "30104" Then
                MessageBox.Show("ระบุจำนวนค่า HCT", "ตรวจสอบ", MessageBoxButtons.OK, _
                        MessageBoxIcon.Asterisk)
                txtHCT.SelectAll()
                txtHCT.Focus()
                Exit Sub
            End If

            ' Single quotes are doubled so the code cannot break the Select filter expression.
            If dt.Select(String.Format("code = '{0}'", txtCode.Text.Replace("'", "''"))).Length > 0 Then
                MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, _
                         MessageBoxIcon.Asterisk)
                txtCode.SelectAll()
                txtCode.Focus()
                Exit Sub
            End If
            Dim newrow As EclaimDS.M_SEV7Row = dt.NewM_SEV7Row
            newrow.CODE = txtCode.Text
            newrow.NAME = txtName.Text
            newrow.UNIT = txtUnit.Text
            newrow.COST = txtCost.Text
            ' Each added row gets quantity "1" and a payment equal to the unit cost, whatever
            ' txtQty holds.
            newrow.QTY = "1"
            newrow.TOTPAY1 = txtCost.Text
            newrow.HCT = txtHCT.Text
            newrow.MCV = txtMcv.Text
            ' STATUS1 is "1" or "2" from the result buttons; with neither checked, 36351 gets a
            ' blank status and HCT, and 30104 keeps its HCT with a blank status.
            If rdPO.Checked Then
                newrow.STATUS1 = "1"
            ElseIf rdNE.Checked Then
                newrow.STATUS1 = "2"
            Else
                If txtCode.Text = "36351" Then
                    newrow.STATUS1 = ""
                    newrow.HCT = ""
                ElseIf txtCode.Text = "30104" Then
                    newrow.STATUS1 = ""
                End If
            End If
            dt.AddM_SEV7Row(newrow)
            CalculateCost()

            ' Clears the input panel so the next item starts from empty boxes.
            Helper.ClearControl(Me.pnlInput)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click
        Try
            If dgvItem.SelectedRows.Count = 0 Then
                Exit Sub
            End If
            Dim Row As DataGridViewRow = dgvItem.SelectedRows(0)
            ' Removing a bound grid row marks its DataRow Deleted; AcceptChanges then drops it
            ' from dt, so the totals no longer read it and the row count used by
            ' update_serviceitem no longer counts it.
            dgvItem.Rows.Remove(Row)
            dt.AcceptChanges()
            CalculateCost()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Skips update_serviceitem, so dtSev7 and Reg.SEV07 keep their earlier values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

End Class
