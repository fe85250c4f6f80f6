' Lets a user build a list of ICU items for a claim, with an optional hospitel code per item. The
' list is held in the working table dt and shown in dgvItem, while the running totals are shown in
' three total boxes. Item and hospitel codes are looked up in suggestion grids that are filled
' from the business layer as the user types. Those lookups use maininscl and gdate, so the caller
' must set both before the form loads. loaddata copies the shared dtIcu into dt on load, and
' update_serviceitem copies dt back on Close; Cancel closes without copying back.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Public Class frmCalculateICU

#Region "Variables"
    Private Lc_Edit As Boolean = False
    Private Lc_EditRow As Integer
    Private Lc_checkClear As Boolean = True

    ''' <summary>
    ''' Working copy of the item list and the DataSource of dgvItem. Each add, delete and total
    ''' reads or writes this table rather than dtIcu.
    ''' </summary>
    Private dt As EclaimDS.M_INSTRUMENTDataTable

#End Region

#Region "Properties"
    Dim _readonly As Boolean = False
    Public Property ReadonlyMode() As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    Dim _maininscl As String
    Public Property maininscl() As String
        Get
            Return _maininscl
        End Get
        Set(ByVal value As String)
            _maininscl = value
        End Set
    End Property

    Dim _gdate As Date
    ''' <summary>
    ''' Only a setter exists: the string is converted by clsFunction into a Date and kept in _gdate.
    ''' Every lookup passes _gdate to the business layer.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = clsFunction.eclaimDateToDate(clsFunction.DateofStr(value))
        End Set
    End Property


#End Region


    Private Sub form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Both code boxes get the shared alphanumeric KeyPress filter. Navigation keys still
            ' reach the KeyDown handlers below.
            AddHandler txtCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            AddHandler txtCodeHotel.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress

            ' Columns are defined in the designer. Turning off auto-generation keeps a bound
            ' lookup table from adding its own columns. BringToFront lets the suggestion grids
            ' overlay the other controls.
            dgvDisplayItem.AutoGenerateColumns = False
            dgvDisplayItem.BringToFront()
            dgvDisplayItemHotel.AutoGenerateColumns = False
            dgvDisplayItemHotel.BringToFront()

            loaddata()


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Only these controls are locked here. dgvItem_DoubleClick also checks ReadonlyMode so
        ' that rows cannot be pulled back for editing.
        If Me.ReadonlyMode Then
            txtCode.ReadOnly = True
            cmdAddItem.Enabled = False
            cmdDelItem.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If

    End Sub

    Public Sub loaddata()
        Dim dt_icu_hospitel As New DataTable

        ' DataTable.Copy gives dt its own rows, so edits leave dtIcu untouched until
        ' update_serviceitem writes them back. With no earlier list, dt starts as an empty typed
        ' table.
        If dtIcu Is Nothing = False Then
            dt = CType(dtIcu.Copy, EclaimDS.M_INSTRUMENTDataTable)
            dgvItem.DataSource = dt
            CalculateCost()
        Else
            dt = New EclaimDS.M_INSTRUMENTDataTable
        End If

        ' The hospitel box is enabled only when the check for this maininscl and date returns at
        ' least one row.
        dt_icu_hospitel = ClsBusiness.Lc_Business.FnTableCheckHospitel(maininscl, _gdate)
        If dt_icu_hospitel.Rows.Count <> 0 Then
            txtCodeHotel.Enabled = True
        Else
            txtCodeHotel.Enabled = False
        End If

        dgvItem.DataSource = dt

    End Sub


    Public Sub update_serviceitem() 'ใส่ลง dtIcu
        ' An empty list is stored as Nothing, so the next loaddata starts a fresh table instead of
        ' copying an empty one. The totals are copied as formatted text, so they match what is on
        ' screen.
        If dt.Rows.Count > 0 Then
            dtIcu = CType(dt.Copy, EclaimDS.M_INSTRUMENTDataTable)
        Else
            dtIcu = Nothing
        End If

        Reg.SEV01 = txtTotal_TOTPAY1.Text
        Reg.SEV01U = txtTotal_TOTCOPAY.Text

    End Sub

    Public Sub select_item(ByVal index As Integer)
        ' All four cells are read before any text box changes. Setting txtCode.Text raises
        ' txtCode_TextChanged, which can rebind dgvDisplayItem, and the row at index may then no
        ' longer be the chosen one.
        Dim code As String = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        Dim name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        Dim cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        Dim unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        ' The code must be set before the name. The TextChanged handler clears txtName, so setting
        ' the name first would erase it.
        txtCode.Text = code
        txtName.Text = name
        txtCost.Text = cost
        txtUnit.Text = unit
        dgvDisplayItem.Visible = False
        ' The quantity is reset to "0" so the user must type a real amount. cmdAdd rejects "0" or
        ' an empty quantity.
        txtQty.Text = "0"
        txtQty.Focus()
    End Sub

    Public Sub select_itemHotel(ByVal index As Integer)
        ' The name is read first for the same reason as in select_item: setting txtCodeHotel.Text
        ' fires a lookup that can rebind this grid.
        Dim nameHotel As String = dgvDisplayItemHotel.Rows(index).Cells(1).Value.ToString
        txtCodeHotel.Text = dgvDisplayItemHotel.Rows(index).Cells(0).Value.ToString
        txtNameHotel.Text = nameHotel
        dgvDisplayItemHotel.Visible = False
        cmdAddItem.Focus()
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            ' Close keeps the edits by writing dt back to dtIcu and Reg. cmdCancel skips this
            ' step.
            update_serviceitem()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub txtCodeHotel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodeHotel.KeyDown
        Dim dtTMP As DataTable
        Console.WriteLine(maininscl)
        Try
            ' Enter takes the highlighted suggestion. If the grid has no rows, the typed code is
            ' cleared instead.
            If e.KeyCode = Keys.Enter Then
                If Me.dgvDisplayItemHotel.Rows.Count = 0 Then
                    Me.dgvDisplayItemHotel.Visible = False
                    Me.txtCodeHotel.Text = ""
                    Exit Sub
                Else
                    Dim index As Integer = dgvDisplayItemHotel.CurrentRow.Index
                    If e.KeyCode = Keys.Enter Then
                        select_itemHotel(index)
                    End If
                End If
            End If

            ' Down with an empty box lists every hospitel for the current item code, then moves
            ' focus into the grid. Down with text already typed only moves focus into the grid.
            If e.KeyCode = Keys.Down Then
                If txtCodeHotel.Text = "" Then
                    ' The hospitel list is filtered by the ICU item code in txtCode, so the
                    ' hospitels offered depend on which item is chosen first.
                    dtTMP = ClsBusiness.Lc_Business.FnTableHotel("", txtCode.Text.Trim, maininscl, _gdate)
                    Me.dgvDisplayItemHotel.DataSource = dtTMP
                    Me.dgvDisplayItemHotel.Show()
                    Me.dgvDisplayItemHotel.Focus()
                Else
                    Me.dgvDisplayItemHotel.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        Dim dtTMP As DataTable
        Try
            If e.KeyCode = Keys.Enter Then
                If Me.dgvDisplayItem.Rows.Count = 0 Then
                    Me.dgvDisplayItem.Visible = False
                    Me.txtCode.Text = ""

                    Exit Sub
                Else
                    Dim index As Integer = dgvDisplayItem.CurrentRow.Index
                    If e.KeyCode = Keys.Enter Then
                        select_item(index)
                    End If
                End If
            End If

            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    ' An empty filter string asks for the full ICU item list for this maininscl
                    ' and date.
                    dtTMP = ClsBusiness.Lc_Business.FnTableIcu("", maininscl, _gdate)
                    Me.dgvDisplayItem.DataSource = dtTMP
                    Me.dgvDisplayItem.Show()
                    Me.dgvDisplayItem.Focus()
                Else
                    Me.dgvDisplayItem.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub txtCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        Dim dtTmp As DataTable

        Try
            ' When the suggestion grid has focus, the text change comes from select_item, so no
            ' new query is made and the grid stays as the user left it.
            If Me.dgvDisplayItem.Focused Then Exit Sub

            ' Any typed change clears the name. cmdAdd only accepts an item after a name has been
            ' filled in from the list.
            txtName.Text = ""

            If txtCode.Text = "" Then
                Me.dgvDisplayItem.DataSource = Nothing
                Me.dgvDisplayItem.Visible = False
                Exit Sub
            End If

            dtTmp = ClsBusiness.Lc_Business.FnTableIcu(txtCode.Text.Trim, maininscl, _gdate)

            ' The grid is shown only when the partial code matches something; with no match it is
            ' unbound and hidden.
            If dtTmp.Rows.Count <> 0 Then
                Me.dgvDisplayItem.Visible = True
                With Me.dgvDisplayItem
                    .DataSource = dtTmp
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

    Private Sub txtCodeHotel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodeHotel.TextChanged
        Dim dtTmp As DataTable

        Try
            If Me.dgvDisplayItemHotel.Focused Then Exit Sub

            ' Clearing the hospitel name marks the hospitel as unchosen. cmdAdd stores a hospitel
            ' code only when this name is not empty.
            txtNameHotel.Text = ""

            If txtCodeHotel.Text = "" Then
                Me.dgvDisplayItemHotel.DataSource = Nothing
                Me.dgvDisplayItemHotel.Visible = False
                Exit Sub
            End If

            ' This lookup is filtered by both the typed hospitel code and the current item code.
            dtTmp = ClsBusiness.Lc_Business.FnTableHotel(txtCodeHotel.Text.Trim, txtCode.Text.Trim, maininscl, _gdate)

            If dtTmp.Rows.Count <> 0 Then
                Me.dgvDisplayItemHotel.Visible = True
                With Me.dgvDisplayItemHotel
                    .DataSource = dtTmp
                End With
                Me.dgvDisplayItemHotel.Visible = True
            Else
                Me.dgvDisplayItemHotel.DataSource = Nothing
                Me.dgvDisplayItemHotel.Visible = False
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

    Private Sub dgvDisplayItemHotel_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplayItemHotel.CellDoubleClick
        Try
            select_itemHotel(e.RowIndex)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dgvDisplayItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItem.KeyDown
        Try
            ' With no rows there is no CurrentRow, so the handler returns before reading its
            ' index.
            If Me.dgvDisplayItem.Rows.Count = 0 Then Exit Sub

            Me.dgvDisplayItem.Focus()
            Dim index As Integer = dgvDisplayItem.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                select_item(index)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dgvDisplayItemHotel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItemHotel.KeyDown
        Try
            If Me.dgvDisplayItemHotel.Rows.Count = 0 Then Exit Sub

            Me.dgvDisplayItemHotel.Focus()
            Dim index As Integer = dgvDisplayItemHotel.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                select_itemHotel(index)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            ' Changing the quantity clears the claim amount, so an amount typed for the old
            ' quantity cannot be added. cmdAdd then requires a non-zero amount.
            txtTOTPay1.Text = "0"
            ' Example: quantity 3 and cost 150 give a rate cost of "450.00".
            txtRateCost.Text = (clsFunction.CastDbl(txtQty.Text) * clsFunction.CastDbl(txtCost.Text)).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave

        Try
            Dim ratcost As String = txtRateCost.Text
            Dim totpay1 As String = txtTOTPay1.Text
            ' Only a claim above a positive rate cost is split. With a rate cost of 450.00 and a
            ' claim of 500, the co-pay becomes 50.00 and the claim is cut to 450.00.
            If clsFunction.CastDbl(ratcost) > 0 And clsFunction.CastDbl(totpay1) > clsFunction.CastDbl(ratcost) Then
                txtTOTCOPay.Text = Math.Abs(clsFunction.CastDbl(totpay1) - clsFunction.CastDbl(ratcost)).ToString("#,##0.00")
                txtTOTPay1.Text = ratcost
            Else
                txtTOTCOPay.Text = "0"
                'ไปพิมพ์ใน textbox กลางแก้เองได้ ถ้าเกินจำนวนก็ใส่ให้  แต่มียกเว้น ถ้าพิมพ์เท่าราคาเบิกได้ไม่ใส่
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Every row of dt is summed again from its text fields as Decimal, and the three totals are
    ''' rewritten. Example: rows 450/450/0 and 200/150/50 give 650.00, 600.00 and 50.00.
    ''' </summary>
    Private Sub CalculateCost()
        Dim Total_rateCost As Decimal
        Dim total_TotPay1 As Decimal
        Dim total_totcopay As Decimal

        Try
            For Each row As EclaimDS.M_INSTRUMENTRow In dt
                Total_rateCost += clsFunction.CastDec(row.RATECOST)
                total_TotPay1 += clsFunction.CastDec(row.TOTPAY1)
                total_totcopay += clsFunction.CastDec(row.TOTCOPAY)

            Next

            txtTotal_RATECOST.Text = Total_rateCost.ToString("#,##0.00")
            txtTotal_TOTPAY1.Text = total_TotPay1.ToString("#,##0.00")
            txtTotal_TOTCOPAY.Text = total_totcopay.ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim foundRows() As DataRow = Nothing
        Try
            ' Checks run in this order: item chosen, quantity given, claim amount non-zero, and
            ' item code not already in the list. The first failure focuses its field and stops.
            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.Focus()
                Exit Sub
            ElseIf txtQty.Text = "0" Or txtQty.Text = "" Then
                MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtQty.SelectAll()
                txtQty.Focus()
                Exit Sub
            ElseIf clsFunction.CastDbl(txtTOTPay1.Text) = 0 Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtTOTPay1.SelectAll()
                txtTOTPay1.Focus()
                Exit Sub
            Else
                ' Single quotes are doubled so that a code containing an apostrophe does not break
                ' the DataTable.Select filter expression.
                foundRows = dt.Select(String.Format("code = '{0}'", txtCode.Text.Replace("'", "''")))
                If foundRows.Length > 0 Then
                    MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtCode.SelectAll()
                    txtCode.Focus()
                    Exit Sub
                End If
            End If

            Dim dr As EclaimDS.M_INSTRUMENTRow = dt.NewM_INSTRUMENTRow()

            dr.CODE = txtCode.Text
            dr.NAME = txtName.Text
            ' The hospitel code is saved only when a hospitel name is present. Typing a code
            ' without picking it from the list leaves HOSPITEL empty.
            If txtNameHotel.Text <> "" Then
                dr.HOSPITEL = txtCodeHotel.Text
            Else
                dr.HOSPITEL = ""
            End If

            dr.UNIT = txtUnit.Text
            dr.COST = txtCost.Text
            dr.QTY = txtQty.Text
            dr.RATECOST = txtRateCost.Text

            'ใช้ code = XXXX1 เป็นการประกาศ boolean return เพื่อกำหนดว่าอยากให้ปรับค่าขอเบิกและส่วนเกินสลับที่กัน
            If txtCode.Text = "XXXX1" Then
                ' With this code, the two amount boxes are stored crosswise: the co-pay text goes
                ' into TOTPAY1 and the claim text goes into TOTCOPAY.
                dr.TOTPAY1 = txtTOTCOPay.Text
                dr.TOTCOPAY = txtTOTPay1.Text
            Else
                dr.TOTPAY1 = txtTOTPay1.Text
                dr.TOTCOPAY = txtTOTCOPay.Text
            End If


            dt.AddM_INSTRUMENTRow(dr)

            CalculateCost()

            Helper.ClearControl(Me.pnlInput)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click

        Try


            ' Delete acts only on the first selected grid row. With nothing selected, the click
            ' does nothing.
            If Not (Me.dgvItem.SelectedRows.Count <> 0) Then
                Exit Sub
            End If

            Dim row As DataGridViewRow = Me.dgvItem.SelectedRows(0)
            CType(row.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row

            ' AcceptChanges removes the row from the table. Without it, the row would stay in dt
            ' as Deleted, and CalculateCost reading its fields would throw.
            dt.AcceptChanges()

            CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub dgvItem_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvItem.DoubleClick
        Dim row As Integer
        Try
            ' In read-only mode, double-clicking does not pull rows back into the input panel.
            If ReadonlyMode Then Exit Sub

            If dgvItem.Rows.Count = 0 Then Exit Sub

            row = Me.dgvItem.CurrentRow.Index

            ' The cell positions follow the column order of dgvItem: code at 2, through co-pay at
            ' 10. Reordering the columns would load the wrong fields.
            txtCode.Text = dgvItem.Rows(row).Cells(2).Value.ToString
            dgvDisplayItem.Hide()
            txtName.Text = dgvItem.Rows(row).Cells(3).Value.ToString
            txtCodeHotel.Text = dgvItem.Rows(row).Cells(4).Value.ToString
            txtUnit.Text = dgvItem.Rows(row).Cells(5).Value.ToString
            txtQty.Text = dgvItem.Rows(row).Cells(6).Value.ToString
            txtCost.Text = dgvItem.Rows(row).Cells(7).Value.ToString
            txtRateCost.Text = dgvItem.Rows(row).Cells(8).Value.ToString
            txtTOTPay1.Text = dgvItem.Rows(row).Cells(9).Value.ToString
            txtTOTCOPay.Text = dgvItem.Rows(row).Cells(10).Value.ToString
            txtTotal_RATECOST.Text = "0.00"
            txtTotal_TOTPAY1.Text = "0.00"
            txtTotal_TOTCOPAY.Text = "0.00"

            ' The row is loaded into the inputs and then deleted from dt. Adding it again after
            ' editing therefore passes the duplicate-code check instead of being refused.
            Lc_Edit = True

            'Delete
            Dim row2 As DataGridViewRow = Me.dgvItem.Rows(row)
            CType(row2.DataBoundItem, DataRowView).Delete()
            dt.AcceptChanges()

            ' This recomputes the totals from the remaining rows and overwrites the "0.00" values
            ' set above.
            CalculateCost()

            ' This reselects the current hospitel suggestion. Any exception in this handler ends
            ' it without showing a message, unlike the other handlers.
            Dim index As Integer = dgvDisplayItemHotel.CurrentRow.Index
            select_itemHotel(index)

        Catch ex As Exception
        End Try
    End Sub

End Class
