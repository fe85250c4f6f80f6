' Builds a list of extra service items for a claim and keeps running totals of payable, claimed
' and excess amounts. Typing in the code box fills a popup grid with matching services from the
' business layer. Enter, Down or a double-click copies the chosen match into the input fields,
' where the quantity and claimed boxes work out the line's payable amount and excess. Add writes a
' nine-column row to the list view, or overwrites an existing row while in edit mode. Rows are
' cloned in from the shared lviServiceOth array on load, and Close (but not Cancel) copies the
' list back and publishes the totals to Reg.
Imports _eClaim.Framework.Common

Public Class frmCalculateSeviceOth

    ''' <summary>
    ''' When True, the next Add overwrites the row at Lc_EditRow instead of appending a row. A list
    ''' double-click or a confirmed duplicate code sets it, and Add or Delete clears it.
    ''' </summary>
    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    Private Lc_checkClear As Boolean = True
    ''' <summary>
    ''' When True, Shown disables the editing controls and a double-click on the list does nothing.
    ''' </summary>
    Private _readonly As Boolean = False

    ''' <summary>
    ''' Both values are passed to every FnTableServiceOther lookup, so they should be set before the
    ''' user starts typing codes.
    ''' </summary>
    Private _maininscl As String
    Private _gdate As String

    Public Property ReadonlyMode() As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    Public Property gdate() As String
        Get
            Return _gdate
        End Get
        Set(ByVal value As String)
            _gdate = value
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

    Private Sub frmClaculateSeviceOth_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            AddHandler Me.txtServiceCode.KeyPress, AddressOf _eClaim.Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
            ' The match grid is a popup that overlaps the input panel, so it must sit above the
            ' other controls to be seen.
            dvgDisplayServiceOther.BringToFront()

            Dim ds As DataSet = Nothing
            Dim H_Code As String() = Nothing

            ' Points the data access layer at the shared database settings before loadData or any
            ' lookup touches the database.
            _eClaim.Framework.DataAccess.clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            _eClaim.Framework.DataAccess.clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

        
            ' The column order sets the subitem indexes used by Add, list double-click and the
            ' totals: 0 code, 1 code and name, 2 unit, 3 central price, 4 quantity, 5 payable, 6
            ' claimed, 7 excess, 8 days.
            With lsvServiceOtherList

                .Columns.Add("รหัส", 50, HorizontalAlignment.Left)
                .Columns.Add("รายการ", 300, HorizontalAlignment.Left)
                .Columns.Add("หน่วย", 50, HorizontalAlignment.Left)
                .Columns.Add("ราคากลาง", 100, HorizontalAlignment.Left)
                .Columns.Add("จำนวน", 50, HorizontalAlignment.Left)
                .Columns.Add("พึ่งเบิกได้", 80, HorizontalAlignment.Left)
                .Columns.Add("ขอเบิก", 50, HorizontalAlignment.Left)
                .Columns.Add("ส่วนเกิน", 80, HorizontalAlignment.Left)
                .Columns.Add("จำนวนวันที่ขอเบิก", 100, HorizontalAlignment.Left)

                .View = View.Details
                .GridLines = True

            End With


            loadData()

        Catch ex As Exception


        End Try
    End Sub

    Private Sub form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Close stays enabled in read-only mode, so closing still copies the list back through
        ' update_serviceItem.
        If ReadonlyMode Then
            Me.txtServiceCode.ReadOnly = True
            Me.cmdAdd_Service.Enabled = False
            Me.cmdDel_Service.Enabled = False
            Me.cmdCancel.Enabled = False
            Me.cmdClose.Enabled = True
        End If
    End Sub

    'Load Readonly Data
    Public Sub loadData()
        If lviServiceOth IsNot Nothing Then

            For Each var As ListViewItem In lviServiceOth
                ' Items are cloned because a ListViewItem can belong to only one ListView at a
                ' time. update_serviceItem stores this list's own items in the array, not copies.
                lsvServiceOtherList.Items.Add(var.Clone())
            Next
            ' Recomputes the three totals for the rows just loaded.
            cmdCal_Service_Click(cmdCal_Service, New System.EventArgs())
        End If

    End Sub

    ' Update Server Item or Copy ListViewItem To lviServiceOth
    Public Sub update_serviceItem()
        ' The Integer count is used as a condition, so any nonzero count copies the rows. An empty
        ' list sets the array to Nothing, so the next loadData adds nothing.
        If lsvServiceOtherList.Items.Count Then
            ReDim lviServiceOth(lsvServiceOtherList.Items.Count - 1)
            lsvServiceOtherList.Items.CopyTo(lviServiceOth, 0)
        Else
            lviServiceOth = Nothing
        End If

        ' The formatted total texts, such as "1,250.00", are stored as they are shown: total
        ' claimed goes to SEV19 and total excess to SEV19U.
        Reg.SEV19 = txtTotal_TOTPAY1.Text
        Reg.SEV19U = txtTotal_TOTCOPAY.Text
    End Sub

    ''' <summary>
    ''' Saving happens only here. Cancel closes without writing the list back, which discards the
    ''' changes.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            update_serviceItem()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtServiceCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtServiceCode.KeyDown
        Try

           
            If e.KeyCode = Keys.Enter Then

                ' Enter with no matches resets the code box so the user can type again.
                If Me.dvgDisplayServiceOther.Rows.count = 0 Then
                    Me.dvgDisplayServiceOther.Visible = False
                    Me.txtServiceCode.Text = ""
                    Me.txtServiceCode.Focus()
                    Exit Sub
                End If

                ' The grid takes focus before the code text changes, so TextChanged sees the grid
                ' focused and returns without a new lookup or clearing the name.
                Me.dvgDisplayServiceOther.Focus()
                Dim indcurrent As Integer = Me.dvgDisplayServiceOther.CurrentRow.Index

                If e.KeyCode = Keys.Enter Then
                    Lc_checkClear = False
                    Me.txtServiceCode.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(0).Value.ToString
                    Me.txtServiceName.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(1).Value.ToString
                    Me.txtService_Unit.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(2).Value.ToString
                    Me.txtService_Cost.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(3).Value.ToString
                    Me.dvgDisplayServiceOther.Visible = False
                    Lc_checkClear = True
                End If

                ' Resetting quantity fires its TextChanged, which zeroes claimed and excess and
                ' sets payable to 0 × cost = 0.00.
                Me.txtService_QTY.Text = "0"
                Me.txtService_Cost.Focus()

                setMorphine()

            End If

            If e.KeyCode = Keys.Down Then
                ' An empty filter lists every service for the current maininscl and gdate. With a
                ' code already typed, the grid still holds the matches that TextChanged loaded.
                If Me.txtServiceCode.Text = "" Then

                    Dim ds As DataSet = Business.ClsBusiness.Lc_Business.FnTableServiceOther("", maininscl, gdate)

                    With dvgDisplayServiceOther
                        ' Columns 0 to 3 of Table1 are read as code, name, unit and price by every
                        ' selection handler.
                        .DataSource = ds.Tables("Table1")
                        .ReadOnly = True
                        .Columns(0).Width = 60
                        .Columns(1).Width = 180
                        .Columns(3).Width = 70
                        .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .Visible = True
                        .Focus()
                    End With
                Else
                    dvgDisplayServiceOther.Focus()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtServiceCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServiceCode.TextChanged
        Try
            Dim ds As DataSet = Nothing

            ' While the grid has focus, code text set by a selection must not start another lookup
            ' or wipe the name just filled in.
            If dvgDisplayServiceOther.Focused Then
                Exit Sub
            Else
                Me.txtServiceName.Text = ""
            End If

            If Me.txtServiceCode.Text = "" Then
                Me.txtServiceName.Text = ""
                dvgDisplayServiceOther.DataSource = Nothing
                dvgDisplayServiceOther.Visible = False
                Exit Sub
            End If

            ds = New DataSet
            ' A query runs on each change to the trimmed code, so the grid follows the user's
            ' typing.
            ds = Business.ClsBusiness.Lc_Business.FnTableServiceOther(Me.txtServiceCode.Text.Trim, maininscl, gdate)


            ' Rows.Count is used as a Boolean here, so any nonzero number of matches shows the
            ' grid.
            If ds.Tables("Table1").Rows.Count Then

                With dvgDisplayServiceOther
                    .DataSource = ds.Tables("Table1")
                    .ReadOnly = True
                    .Columns(0).Width = 60
                    .Columns(1).Width = 180
                    .Columns(3).Width = 70
                    .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End With

                dvgDisplayServiceOther.Visible = True
               
            Else
                dvgDisplayServiceOther.DataSource = Nothing
                dvgDisplayServiceOther.Visible = False
            End If

            ds.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgDisplayServiceOther_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayServiceOther.CellDoubleClick

        Try

            Me.txtServiceName.Text = Me.dvgDisplayServiceOther.Rows(e.RowIndex).Cells(1).Value.ToString
            Me.txtService_Unit.Text = Me.dvgDisplayServiceOther.Rows(e.RowIndex).Cells(2).Value.ToString
            Me.txtService_Cost.Text = Me.dvgDisplayServiceOther.Rows(e.RowIndex).Cells(3).Value.ToString
            ' The code is set last. While the grid still holds focus, TextChanged returns at once,
            ' so this starts no new lookup.
            Me.txtServiceCode.Text = Me.dvgDisplayServiceOther.Rows(e.RowIndex).Cells(0).Value.ToString

            dvgDisplayServiceOther.DataSource = Nothing
            dvgDisplayServiceOther.Hide()

            setMorphine()

            ' A zero quantity clears the line's claimed and excess amounts, and the selected text
            ' is then ready to be typed over.
            Me.txtService_QTY.Text = "0"
            Me.txtService_QTY.Focus()
            Me.txtService_QTY.SelectAll()


        Catch ex As Exception

        End Try

    End Sub

    Private Sub dvgDisplayServiceOther_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayServiceOther.KeyDown
        Try

            ' With no rows, CurrentRow would have nothing to read.
            If Me.dvgDisplayServiceOther.Rows.count = 0 Then
                Exit Sub
            End If

            Dim indcurrent As Integer = Me.dvgDisplayServiceOther.CurrentRow.Index

            ' Enter takes the same steps as a double-click on the current row: fill the fields,
            ' close the grid and move to quantity.
            If e.KeyCode = Keys.Enter Then
                Me.txtServiceName.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(1).Value.ToString
                Me.txtService_Unit.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(2).Value.ToString
                Me.txtService_Cost.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(3).Value.ToString
                Me.txtServiceCode.Text = Me.dvgDisplayServiceOther.Rows(indcurrent).Cells(0).Value.ToString

                setMorphine()

                Me.dvgDisplayServiceOther.Hide()
                Me.dvgDisplayServiceOther.DataSource = Nothing
                Me.txtService_QTY.Text = "0"
                Me.txtService_QTY.Focus()
                Me.txtService_QTY.SelectAll()

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtService_QTY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtService_QTY.TextChanged

        Try
            Me.txtService_TOTPAY1.Text = "0"
            Me.txtService_TOTCOPAY.Text = "0"
            ' For example, quantity 3 at cost 150 gives payable "450.00". If either box is empty
            ' or not numeric, CDbl throws and the catch leaves payable unchanged, while claimed
            ' and excess are already "0".
            Me.txtService_RATECOST.Text = (CDbl(Me.txtService_QTY.Text) * CDbl(Me.txtService_Cost.Text)).ToString("#,##0.00")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtService_TOTPAY1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtService_TOTPAY1.Leave
        Try
            'cALCULATE
            Dim RATE As String = Me.txtService_RATECOST.Text
            Dim TOTALPAY As String = Me.txtService_TOTPAY1.Text
            ' Caps the claim at the payable amount and moves the surplus to excess. For example,
            ' payable 450 and claimed 500 give excess 50.00 and claimed 450.00. Codes starting
            ' with "M" are never capped, and a claim at or below payable leaves excess at "0".
            If clsFunction.CastDec(RATE) > 0 And clsFunction.CastDec(TOTALPAY) > clsFunction.CastDec(RATE) And Not Me.txtServiceCode.Text.StartsWith("M") Then
                Me.txtService_TOTCOPAY.Text = Math.Abs(clsFunction.CastDec(RATE) - clsFunction.CastDec(TOTALPAY)).ToString("#,##0.00")
                Me.txtService_TOTPAY1.Text = Me.txtService_RATECOST.Text
            Else
                Me.txtService_TOTCOPAY.Text = "0"
            End If

            ' The days box is enabled only for codes that setMorphine accepts, so other codes jump
            ' straight to Add.
            If Me.txtDay.Enabled Then
                Me.txtDay.Focus()
            Else
                Me.cmdAdd_Service.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdAdd_Service_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd_Service.Click


        Dim RATE As String = ""
        Dim TOTALPAY As String = ""

        Dim lvi As ListViewItem
        ' The checks run in input order and each stops at the first missing value. An empty name
        ' means no service was chosen from the grid.
        If Me.txtServiceName.Text = "" Then
            MessageBox.Show("กรุณาเลือกรหัสรายการก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtServiceCode.Focus()

            Exit Sub
        End If


        If Me.txtService_QTY.Text = "0" Or Me.txtService_QTY.Text = "" Then
            MessageBox.Show("กรุณาระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtService_QTY.Focus()
            Exit Sub
        End If

        If clsFunction.CastDec(Me.txtService_TOTPAY1.Text) = 0 Then
            MessageBox.Show("กรุณาระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtService_TOTPAY1.SelectAll()
            Me.txtService_TOTPAY1.Focus()
            Exit Sub
        End If

        ' Days are required only for codes starting with "M" or "P". "HD3995" enables the days box
        ' but may still be added with zero days.
        If (Me.txtServiceCode.Text.StartsWith("M") Or Me.txtServiceCode.Text.StartsWith("P")) And (Me.txtDay.Text = "0" Or Me.txtDay.Text.Trim = "") Then
            MessageBox.Show("กรุณาระบุจำนวนวันขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtDay.SelectAll()
            Me.txtDay.Focus()
            Exit Sub
        End If

        ' For "XXX19", column 6 stores the excess and column 7 the claimed amount, the reverse of
        ' other codes. The list double-click swaps them back, but the totals add columns as they
        ' are stored.
        If Me.txtServiceCode.Text = "XXX19" Then
            RATE = Me.txtService_TOTCOPAY.Text
            TOTALPAY = Me.txtService_TOTPAY1.Text
        Else
            RATE = Me.txtService_TOTPAY1.Text
            TOTALPAY = Me.txtService_TOTCOPAY.Text
        End If


        Dim H_Code As String() = Nothing

        Try
            ' "S1802" can be added only after an "S1801" row already exists in the list.
            If Me.txtServiceCode.Text = "S1802" Then
                Dim chk As Boolean = False
                Dim intserv As Integer = 0
                For intserv = 0 To Me.lsvServiceOtherList.Items.Count - 1
                    If Me.lsvServiceOtherList.Items(intserv).SubItems(0).Text = "S1801" Then
                        chk = True
                    End If
                Next
                If chk = False Then
                    MessageBox.Show("กรุณากรอก S1801 ก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            Dim inti As Integer = 0
            ' Every row with the same code asks again, and the last Yes decides the row that is
            ' edited. Any No cancels the add. Edit mode left on by a list double-click still
            ' points at that row, even if the code was changed.
            For inti = 0 To lsvServiceOtherList.Items.Count - 1
                If Me.lsvServiceOtherList.Items(inti).SubItems(0).Text = Me.txtServiceCode.Text Then
                    If MessageBox.Show("รายการทีคุณเลือกมีอยู่แล้ว การเพิ่มรายการ จะเป็นการแก้ไขข้อมูลเดิมที่บันทึกไว้ ต้องการดำเนินการต่อหรือไม่", "ตรวจสอบ", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        Lc_Edit = True
                        Lc_EditRow = inti
                    Else
                        Me.txtServiceCode.Focus()
                        Me.txtServiceCode.SelectAll()
                        Exit Sub
                    End If

                End If
            Next


            ' Nine values in column order. Column 1 joins code and name with a space, which the
            ' list double-click strips off again.
            H_Code = New String() {Me.txtServiceCode.Text, Me.txtServiceCode.Text & " " & Me.txtServiceName.Text, Me.txtService_Unit.Text, Me.txtService_Cost.Text, Me.txtService_QTY.Text, Me.txtService_RATECOST.Text, RATE, TOTALPAY, Me.txtDay.Text}
            If Lc_Edit Then
                lvi = Me.lsvServiceOtherList.Items(Lc_EditRow)
                ' Overwrites all nine subitems of the existing row in place, so its position in
                ' the list is kept.
                For inti = 0 To H_Code.Length - 1
                    lvi.SubItems(inti).Text = H_Code(inti)
                Next
                Lc_Edit = False
            Else
                lvi = New ListViewItem(H_Code)
                lsvServiceOtherList.Items.Add(lvi)
            End If


            Helper.ClearControl(pnlInput)

            ' Totals are rebuilt from all rows after every add or edit.
            cmdCal_Service_Click(cmdCal_Service, New System.EventArgs())

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try


    End Sub

    Private Sub cmdDel_Service_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel_Service.Click
        Try

            Dim eachNewItem As ListViewItem
            Dim inti As Integer = 0
            ' Removing an item also drops it from SelectedItems, so walking backwards keeps the
            ' remaining indexes valid.
            For inti = Me.lsvServiceOtherList.SelectedItems.Count - 1 To 0 Step -1
                eachNewItem = lsvServiceOtherList.SelectedItems(inti)
                lsvServiceOtherList.Items.Remove(eachNewItem)
            Next
            Lc_Edit = False
            ' The totals are zeroed and then recomputed from the rows that remain. An empty list
            ' gives 0.00 for each total.
            Me.txtTotal_RATECOST.Text = "0.00"
            Me.txtTotal_TOTPAY1.Text = "0.00"
            Me.txtTotal_TOTCOPAY.Text = "0.00"
            cmdCal_Service_Click(cmdCal_Service, New System.EventArgs())


        Catch ex As Exception

        End Try
    End Sub

    Private Sub lsvServiceOtherList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvServiceOtherList.DoubleClick
        Try
            If ReadonlyMode Then Return
            If lsvServiceOtherList.SelectedItems.Count = 0 Then Exit Sub

            Dim eachNewItem As ListViewItem
            eachNewItem = lsvServiceOtherList.SelectedItems(0)
            ' Setting the code fires TextChanged while the list, not the grid, has focus. This
            ' clears the name and may show matches, which the next lines undo.
            Me.txtServiceCode.Text = eachNewItem.SubItems(0).Text
            dvgDisplayServiceOther.Hide()
            ' Drops everything up to the first space, so "S1801 name" gives "name".
            Me.txtServiceName.Text = eachNewItem.SubItems(1).Text.Substring(eachNewItem.SubItems(1).Text.IndexOf(" ") + 1)
            Me.txtService_Unit.Text = eachNewItem.SubItems(2).Text
            Me.txtService_Cost.Text = eachNewItem.SubItems(3).Text
            ' Quantity must be restored before payable, claimed and excess. Its TextChanged
            ' handler zeroes claimed and excess, and the following lines then overwrite those
            ' zeroes with the stored values.
            Me.txtService_QTY.Text = eachNewItem.SubItems(4).Text
            Me.txtService_RATECOST.Text = eachNewItem.SubItems(5).Text
            ' Reverses the column swap that Add makes for "XXX19".
            If eachNewItem.SubItems(0).Text = "XXX19" Then
                Me.txtService_TOTPAY1.Text = eachNewItem.SubItems(7).Text
                Me.txtService_TOTCOPAY.Text = eachNewItem.SubItems(6).Text
            Else
                Me.txtService_TOTPAY1.Text = eachNewItem.SubItems(6).Text
                Me.txtService_TOTCOPAY.Text = eachNewItem.SubItems(7).Text
            End If
            Me.txtDay.Text = eachNewItem.SubItems(8).Text


            Me.txtTotal_RATECOST.Text = "0.00"
            Me.txtTotal_TOTPAY1.Text = "0.00"
            Me.txtTotal_TOTCOPAY.Text = "0.00"

            ' Edit mode stays on for this row until Add or Delete. The next Add overwrites it,
            ' even if the code is changed.
            Lc_Edit = True
            Lc_EditRow = lsvServiceOtherList.SelectedItems(0).Index
            cmdCal_Service_Click(cmdCal_Service, New System.EventArgs())
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdCal_Service_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_Service.Click
        Try

            Dim eachNewItem As ListViewItem
            Dim sumRate As Decimal
            Dim sumTot1 As Decimal
            Dim sumTot2 As Decimal

            ' Sums payable, claimed and excess across all rows. For example, payable values 450.00
            ' and 200.00 give a total of "650.00", and an empty list gives "0.00".
            For introw As Integer = 0 To lsvServiceOtherList.Items.Count - 1
                eachNewItem = lsvServiceOtherList.Items(introw)
                sumRate += clsFunction.CastDec(eachNewItem.SubItems(5).Text)
                sumTot1 += clsFunction.CastDec(eachNewItem.SubItems(6).Text)
                sumTot2 += clsFunction.CastDec(eachNewItem.SubItems(7).Text)
            Next

            Me.txtTotal_RATECOST.Text = sumRate.ToString("#,##0.00")
            Me.txtTotal_TOTPAY1.Text = sumTot1.ToString("#,##0.00")
            Me.txtTotal_TOTCOPAY.Text = sumTot2.ToString("#,##0.00")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub setMorphine()
        ' The days box is enabled for codes starting with "M" or "P" and for "HD3995". Other codes
        ' get days forced to "0", and TOTPAY1 Leave then sends focus to Add.
        If Me.txtServiceCode.Text.StartsWith("M") Or Me.txtServiceCode.Text.StartsWith("P") Or Me.txtServiceCode.Text = "HD3995" Then
            Me.txtDay.Enabled = True
        Else
            Me.txtDay.Enabled = False
            Me.txtDay.Text = "0"
        End If
    End Sub
    

End Class
