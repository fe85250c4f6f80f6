' Runs a dialog where instrument claim lines are looked up, entered and totalled in
' lsvInstrumentList. The caller sets maininscl, gdate, ptype, Unlimited and ReadonlyMode before
' showing it. Load builds the list columns, and loaddata copies in the shared lviInstrument rows
' and recomputes totals. Typing or pressing Down in the code, type, company, model or lot box
' queries ClsBusiness.Lc_Business and opens a drop-down grid. Picking a row fills the boxes and
' the shared InstSurgery object, and checkSerial decides which serial-detail boxes are editable or
' cleared. Add validates and appends or overwrites a row, cmdCal_INSTRUMENT sums the rows, and
' Close writes rows and totals back through update_serviceitem.
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business

Public Class frmCalculateInstrument
    ''' <summary>
    ''' When True, the next Add overwrites row Lc_EditRow instead of appending. A list double-click
    ''' or a confirmed duplicate sets it, and an overwrite or a delete clears it.
    ''' </summary>
    Private Lc_Edit As Boolean = False
    ''' <summary>
    ''' Index in lsvInstrumentList.Items of the row the next Add overwrites; it only means something
    ''' while Lc_Edit is True.
    ''' </summary>
    Private Lc_EditRow As Integer
    ''' <summary>
    ''' Set to False while the Enter path of txtInstrumentID_KeyDown copies a grid row into the
    ''' boxes, and back to True once the copy is done.
    ''' </summary>
    Private Lc_checkClear As Boolean = True

    ''' <summary>
    ''' Backs ReadonlyMode. When True, Shown disables the editing buttons and
    ''' lsvInstrumentList_DoubleClick returns at once.
    ''' </summary>
    Private _readonly As Boolean = False
    Property ReadonlyMode As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property

    ''' <summary>
    ''' When True, cmdCal_INSTRUMENT folds each row's excess into its claimed amount instead of
    ''' capping the claim at the rate cost.
    ''' </summary>
    Private _unlimited As Boolean = False
    ''' <summary>
    ''' Collects the serial-tracked details of the line being entered. Lookup handlers fill it, and
    ''' Add copies its fields into columns 10 to 16 of the row it builds.
    ''' </summary>
    Private InstSurgery As InstSurgery = New InstSurgery()

    ''' <summary>
    ''' Passed to FnTableInstrument as a filter on every instrument-code lookup.
    ''' </summary>
    Private _maininscl As String
    Property maininscl As String
        Get
            Return _maininscl
        End Get
        Set(ByVal value As String)
            _maininscl = value
        End Set
    End Property

    ''' <summary>
    ''' Date passed to the instrument, company and model lookups; it is set only through the
    ''' write-only gdate string property.
    ''' </summary>
    Private _gdate As Date
    WriteOnly Property gdate As String
        Set(ByVal value As String)
            ' The incoming string goes through clsFunction.DateofStr and then eclaimDateToDate
            ' before it is stored as a Date.
            _gdate = clsFunction.eclaimDateToDate(clsFunction.DateofStr(value))
        End Set
    End Property

    ''' <summary>
    ''' Write-only; only cmdCal_INSTRUMENT reads the stored value.
    ''' </summary>
    WriteOnly Property Unlimited As Boolean
        Set(ByVal value As Boolean)
            _unlimited = value
        End Set
    End Property

    ''' <summary>
    ''' Passed with maininscl and _gdate to FnTableInstrument on every code lookup.
    ''' </summary>
    Private _ptype As String
    Property ptype As String
        Get
            Return _ptype
        End Get
        Set(ByVal value As String)
            _ptype = value
        End Set
    End Property

    ''' <summary>
    ''' Order matters here: the grids are moved onto pnlInput and brought to front first so they
    ''' float over the input boxes. Any exception is swallowed, so the form can still open without
    ''' columns or loaded rows.
    ''' </summary>
    Private Sub frmCalculateInstrument_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            loadDVGLocation()
            dvgDisplayInstrument.BringToFront()
            dvgInstCompany.BringToFront()
            dvgInstModel.BringToFront()
            dvgInstType.BringToFront()
            dvgLotNo.BringToFront()

            ' Attached at runtime through the shared CustomEvent handler instead of a Handles
            ' clause.
            AddHandler txtInstrumentID.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress

            Dim ds As DataSet = Nothing
            Dim _STR() As String = Nothing
            ' Points the shared data-access layer at the configured database type and path before
            ' any lookup below runs.
            clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType
            ClsVariableShare.WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            ' Column order must match the itmx array in Add and every SubItems index used
            ' elsewhere: 0 code, 1 code and name, 2 unit, 3 unit price, 4 quantity, 5 rate cost, 6
            ' claimed, 7 excess, 8 the txtInstrument_Chose value, 9 serial, 10 type, 11 side, 12
            ' and 13 ids, 14 lot, 15 company, 16 model.
            With Me.lsvInstrumentList
                .Columns.Add("รหัส", 50, HorizontalAlignment.Left)
                .Columns.Add("รายการ", 300, HorizontalAlignment.Left)
                .Columns.Add("หน่วย", 50, HorizontalAlignment.Left)
                .Columns.Add("ราคากลาง", 80, HorizontalAlignment.Right)
                .Columns.Add("จำนวน", 50, HorizontalAlignment.Right)
                .Columns.Add("พึงเบิกได้", 80, HorizontalAlignment.Right)
                .Columns.Add("ขอเบิก", 80, HorizontalAlignment.Right)
                .Columns.Add("ส่วนเกิน", 80, HorizontalAlignment.Right)
                ' Width 0 keeps the value in each row but hides it from the user; company_id and
                ' model_id below are hidden the same way.
                .Columns.Add("เอกสารอ้างอิง", 0, HorizontalAlignment.Left)
                .Columns.Add("หมายเลขอุปกรณ์(S/N)", 120, HorizontalAlignment.Left)
                .Columns.Add("ชนิดการผ่าตัด", 100, HorizontalAlignment.Left)
                .Columns.Add("ข้าง", 50, HorizontalAlignment.Left)
                .Columns.Add("company_id", 0, HorizontalAlignment.Left)
                .Columns.Add("model_id", 0, HorizontalAlignment.Left)
                .Columns.Add("หมายเลขชุดการผลิต", 100, HorizontalAlignment.Left)
                .Columns.Add("บริษัท", 150, HorizontalAlignment.Left)
                .Columns.Add("รุ่น", 150, HorizontalAlignment.Left)
            End With
            ' Runs after the columns exist, so cloned rows line up with them.
            Call loaddata()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after Load, so the loaded rows stay visible. Read-only mode blocks editing only, and
    ''' cmdClose stays enabled, so closing still writes back through update_serviceitem.
    ''' </summary>
    Private Sub frmCalculateInstrument_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If ReadonlyMode Then
            txtInstrumentID.ReadOnly = True
            cmdAdd_INSTRUMENT.Enabled = False
            cmdDel_INSTRUMENT.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each item is cloned because a ListViewItem can belong to only one ListView at a time; edits
    ''' made here therefore leave lviInstrument's own items alone until update_serviceitem replaces
    ''' the array. When lviInstrument is Nothing the list stays empty and no totals are computed.
    ''' </summary>
    Public Sub loaddata()


        If Not lviInstrument Is Nothing Then
            For Each item As ListViewItem In lviInstrument
                lsvInstrumentList.Items.Add(item.Clone)
            Next
            'คำนวณยอด
            Call cmdCal_INSTRUMENT_Click(Me.cmdCal_INSTRUMENT, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Publishes the form's state. Rows go into lviInstrument, sized exactly to the item count, or
    ''' Nothing when the list is empty. Reg.SEV02 and Reg.SEV02U take the formatted claimed and
    ''' excess totals as the boxes last showed them; every add, delete and list double-click
    ''' refreshes those boxes through cmdCal_INSTRUMENT.
    ''' </summary>
    Public Sub update_serviceitem()
        If lsvInstrumentList.Items.Count <> 0 Then
            ReDim lviInstrument(lsvInstrumentList.Items.Count - 1)
            lsvInstrumentList.Items.CopyTo(lviInstrument, 0)
        Else
            lviInstrument = Nothing
        End If
        Reg.SEV02 = txtTotal_TOTPAY1.Text
        Reg.SEV02U = txtTotal_TOTCOPAY.Text
    End Sub

    ''' <summary>
    ''' Writes back before closing. cmdCancel closes without this step, leaving lviInstrument and
    ''' Reg as they were.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Call update_serviceitem()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
#Region "Instrumentary"

    ''' <summary>
    ''' Enter accepts the suggestion grid's current row. Down opens the full list when the box is
    ''' empty, or else moves focus into the grid already shown.
    ''' </summary>
    Private Sub txtInstrumentID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInstrumentID.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                ' With no suggestions the typed code is dropped: checkSerial resets the serial
                ' boxes, and the code and name boxes are emptied.
                If dvgDisplayInstrument.Rows.Count = 0 Then
                    checkSerial()
                    hideDVG()
                    txtInstrumentID.Text = ""
                    txtInstrumentName.Text = ""
                    Exit Sub
                End If

                ' CurrentRow is the highlighted suggestion. Cells 0 to 6 are code, name, unit,
                ' unit price, the value for txtInstrument_Chose, the SN flag and flag1.
                Dim loc As Integer = dvgDisplayInstrument.CurrentRow.Index

                Lc_checkClear = False
                Dim instCode As String = dvgDisplayInstrument.Rows(loc).Cells(0).Value.ToString
                Dim instName As String = dvgDisplayInstrument.Rows(loc).Cells(1).Value.ToString
                Dim instUnit As String = dvgDisplayInstrument.Rows(loc).Cells(2).Value.ToString
                Dim instCost As String = dvgDisplayInstrument.Rows(loc).Cells(3).Value.ToString
                Dim instChose As String = dvgDisplayInstrument.Rows(loc).Cells(4).Value.ToString
                Dim instSN As String = dvgDisplayInstrument.Rows(loc).Cells(5).Value.ToString
                Dim instFlag1 As String = dvgDisplayInstrument.Rows(loc).Cells(6).Value.ToString
                txtInstrumentID.Text = instCode
                txtInstrumentName.Text = instName
                txtInstrument_Unit.Text = instUnit
                txtInstrument_Cost.Text = instCost
                txtInstrument_Chose.Text = instChose
                lblSN.Text = instSN ' จาก FnTableInstrument sn
                lblflag1.Text = instFlag1 ' flag1
                InstSurgery.sn_flag = instSN
                Lc_checkClear = True

                ' Resetting quantity fires its TextChanged handler, which zeroes the claim and
                ' recomputes the rate cost as 0.00. If the box already held "0" the handler
                ' doesn't fire.
                txtInstrument_QYT.Text = "0"

                hideDVG()
                ' checkSerial runs last so it reads the new lblSN and lblflag1 values and focuses
                ' the right next box.
                checkSerial()
            End If

            If e.KeyCode = Keys.Down Then
                If txtInstrumentID.Text = "" Then
                    Dim dt As DataTable
                    ' An empty filter string asks FnTableInstrument for the whole list.
                    dt = ClsBusiness.Lc_Business.FnTableInstrument("", maininscl, _gdate, ptype)
                    If dt.Rows.Count > 0 Then
                        dvgDisplayInstrument.DataSource = dt
                        dvgDisplayInstrument.ReadOnly = True
                        dvgDisplayInstrument.Columns(0).Width = 50
                        dvgDisplayInstrument.Columns(1).Width = 200
                        dvgDisplayInstrument.Show()

                        dvgDisplayInstrument.Focus()
                    End If
                Else
                    dvgDisplayInstrument.Focus()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Every edit re-queries with the trimmed text and shows the grid only when rows come back; the
    ''' name box is cleared so a stale name can't pass Add's check.
    ''' </summary>
    Private Sub txtInstrumentID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInstrumentID.TextChanged
        Try

            Dim dt As DataTable = Nothing

            ' Grid handlers write into this box while the grid has focus. Returning here stops
            ' that write from clearing the name and starting a new query.
            If dvgDisplayInstrument.Focused Then Exit Sub

            txtInstrumentName.Text = ""

            hideDVG()

            If txtInstrumentID.Text = "" Then
                dvgDisplayInstrument.DataSource = Nothing
                hideDVG()
                Exit Sub
            End If

            ' Filtered by the typed code, maininscl, _gdate and ptype.
            dt = ClsBusiness.Lc_Business.FnTableInstrument(txtInstrumentID.Text.Trim, maininscl, _gdate, ptype)

            If dt.Rows.Count <> 0 Then
                dvgDisplayInstrument.Visible = True
                With dvgDisplayInstrument
                    .DataSource = dt
                    .ReadOnly = True
                    .Columns(0).Width = 50
                    .Columns(1).Width = 200
                End With
                dvgDisplayInstrument.Visible = True
            Else
                dvgDisplayInstrument.DataSource = Nothing
                hideDVG()
            End If

            dt.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same copy as the Enter path of txtInstrumentID_KeyDown. Clearing DataSource empties the
    ''' grid, so Enter in the code box takes the no-suggestion branch until new text is typed.
    ''' </summary>
    Private Sub dvgDisplayInstrument_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayInstrument.CellDoubleClick
        Try
            txtInstrumentID.Text = dvgDisplayInstrument.Rows(e.RowIndex).Cells(0).Value.ToString
            txtInstrumentName.Text = dvgDisplayInstrument.Rows(e.RowIndex).Cells(1).Value.ToString
            txtInstrument_Unit.Text = dvgDisplayInstrument.Rows(e.RowIndex).Cells(2).Value.ToString
            txtInstrument_Cost.Text = dvgDisplayInstrument.Rows(e.RowIndex).Cells(3).Value.ToString
            txtInstrument_Chose.Text = dvgDisplayInstrument.Rows(e.RowIndex).Cells(4).Value.ToString
            lblSN.Text = dvgDisplayInstrument.Rows(e.RowIndex).Cells(5).Value.ToString
            lblflag1.Text = dvgDisplayInstrument.Rows(e.RowIndex).Cells(6).Value.ToString
            InstSurgery.sn_flag = dvgDisplayInstrument.Rows(e.RowIndex).Cells(5).Value.ToString
            dvgDisplayInstrument.DataSource = Nothing

            txtInstrument_QYT.Text = "0"

            hideDVG()
            checkSerial()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty grid returns before CurrentRow is read; with rows present, any key reads it, but
    ''' only Enter copies the row.
    ''' </summary>
    Private Sub dvgDisplayInstrument_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayInstrument.KeyDown
        Try
            If dvgDisplayInstrument.Rows.Count = 0 Then Exit Sub

            dvgDisplayInstrument.Focus()

            Dim loc As Integer = dvgDisplayInstrument.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                txtInstrumentID.Text = dvgDisplayInstrument.Rows(loc).Cells(0).Value.ToString
                txtInstrumentName.Text = dvgDisplayInstrument.Rows(loc).Cells(1).Value.ToString
                txtInstrument_Unit.Text = dvgDisplayInstrument.Rows(loc).Cells(2).Value.ToString
                txtInstrument_Cost.Text = dvgDisplayInstrument.Rows(loc).Cells(3).Value.ToString
                txtInstrument_Chose.Text = dvgDisplayInstrument.Rows(loc).Cells(4).Value.ToString
                lblSN.Text = dvgDisplayInstrument.Rows(loc).Cells(5).Value.ToString
                lblflag1.Text = dvgDisplayInstrument.Rows(loc).Cells(6).Value.ToString
                InstSurgery.sn_flag = dvgDisplayInstrument.Rows(loc).Cells(5).Value.ToString

                dvgDisplayInstrument.DataSource = Nothing

                txtInstrument_QYT.Text = "0"

                hideDVG()
                checkSerial()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rate cost is quantity times unit price, e.g. 3 × 150 gives 450.00, and the claim resets to 0
    ''' so it must be entered again. Text CDbl can't parse throws, and the catch leaves the rate box
    ''' as it was.
    ''' </summary>
    Private Sub txtInstrument_QYT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInstrument_QYT.TextChanged
        Try
            txtInstrument_TOTPay1.Text = "0"
            txtInstrument_RateCost.Text = (CDbl(txtInstrument_QYT.Text) * CDbl(txtInstrument_Cost.Text)).ToString("#,##0.00")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Caps the claim at the rate cost and moves the rest to excess: rate 2,000.00 and claim 2,500
    ''' give excess 500.00 and claim 2,000.00. A claim at or under the rate, or a rate of 0, keeps
    ''' the typed claim and sets excess to 0.
    ''' </summary>
    Private Sub txtInstrument_TOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInstrument_TOTPay1.Leave
        Try
            Dim CostApp As String = txtInstrument_RateCost.Text
            Dim wantpay As String = txtInstrument_TOTPay1.Text

            If CDbl(CostApp) > 0 And CDbl(wantpay) > CDbl(CostApp) Then
                txtInstrument_TOTCOPay.Text = Math.Abs(CDbl(wantpay) - CDbl(CostApp)).ToString("#,##0.00")
                txtInstrument_TOTPay1.Text = CostApp
            Else
                txtInstrument_TOTCOPay.Text = "0"
            End If
            cmdAdd_INSTRUMENT.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites each row's claimed and excess columns from columns 5 to 7 and fills the three total
    ''' boxes. Other handlers call it directly after each list change, so the totals that
    ''' update_serviceitem publishes stay current.
    ''' </summary>
    Private Sub cmdCal_INSTRUMENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCal_INSTRUMENT.Click
        Dim sum_rate As Decimal
        Dim sum_paid As Decimal
        Dim sum_copay As Decimal
        Try
            For i = 0 To lsvInstrumentList.Items.Count - 1
                With lsvInstrumentList.Items(i)
                    sum_rate = sum_rate + clsFunction.CastDec(.SubItems(5).Text)
                    ' Unlimited: excess folds back into the claim, e.g. claim 1,000 and excess 500
                    ' become claim 1,500 and excess 0.00.
                    If _unlimited Then
                        .SubItems(6).Text = clsFunction.CastDec(.SubItems(6).Text) + clsFunction.CastDec(.SubItems(7).Text)
                        .SubItems(7).Text = "0.00"
                    Else
                        ' Limited: a claim above a positive rate is capped, e.g. rate 1,000 and
                        ' claim 1,500 become claim 1,000 and excess 500. A row already within its
                        ' rate keeps the excess it holds.
                        If clsFunction.CastDec(.SubItems(5).Text) > 0 And clsFunction.CastDec(.SubItems(6).Text) > clsFunction.CastDec(.SubItems(5).Text) Then
                            .SubItems(7).Text = clsFunction.CastDec(.SubItems(6).Text) - clsFunction.CastDec(.SubItems(5).Text)
                            .SubItems(6).Text = .SubItems(5).Text
                        End If
                    End If
                    ' Sums are taken after the row is adjusted, so the totals match the rewritten
                    ' columns.
                    sum_paid = sum_paid + clsFunction.CastDec(.SubItems(6).Text)
                    sum_copay = sum_copay + clsFunction.CastDec(.SubItems(7).Text)
                End With
            Next

            txtTotal_RATECOST.Text = sum_rate.ToString("#,##0.00")
            txtTotal_TOTPAY1.Text = sum_paid.ToString("#,##0.00")
            txtTotal_TOTCOPAY.Text = sum_copay.ToString("#,##0.00")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates the entry, decides whether it overwrites an existing row, then builds the row from
    ''' the boxes and InstSurgery. Each failed check focuses the box at fault and returns without
    ''' changing the list.
    ''' </summary>
    Private Sub cmdAdd_INSTRUMENT_Click(sender As System.Object, e As System.EventArgs) Handles cmdAdd_INSTRUMENT.Click
        'serial number

        InstSurgery.inst_code = txtInstrumentID.Text
        ' Copied before validation so the row built below carries the current lot and serial.
        InstSurgery.lot_no = txtInstLotNo.Text
        InstSurgery.serial_number = TxtInstrumentSN.Text

        Dim wantpay As String = ""
        Dim copay As String = ""
        Dim itmx() As String = Nothing

        Try

            If txtInstrumentName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtInstrumentID.Focus()
                Exit Sub
            End If
            ' For a serial-tracked item with flag1, a non-empty InstSurgery text is shown for
            ' confirmation. Yes stops the add and focuses the first blank of type, company and
            ' lot, or else the serial box. No carries on with the checks below.
            If lblSN.Text.Contains("Y") And lblflag1.Text.Contains("1") Then
                If Not InstSurgery.ToString = String.Empty Then
                    If MessageBox.Show(InstSurgery.ToString() + vbCrLf + "ต้องการบันทึกรายการ กด Yes" + vbCrLf + "ไม่ต้องการบันทึกรายการ  กด No", "ตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        If txtInstType.Text = "" Then
                            txtInstType.SelectAll()
                            txtInstType.Focus()
                            Exit Sub
                        End If
                        If txtInstCompany.Text = "" Then
                            txtInstCompany.SelectAll()
                            txtInstCompany.Focus()
                            Exit Sub
                        End If
                        If txtInstLotNo.Text = "" Then
                            txtInstLotNo.SelectAll()
                            txtInstLotNo.Focus()
                            Exit Sub
                        End If
                        TxtInstrumentSN.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' Quantity must be non-empty and not the literal text "0".
            If txtInstrument_QYT.Text = "0" Or txtInstrument_QYT.Text = "" Then
                MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtInstrument_QYT.SelectAll()
                txtInstrument_QYT.Focus()
                Exit Sub
            End If
            ' The claim goes through CastDec and must not come out as zero.
            If clsFunction.CastDec(txtInstrument_TOTPay1.Text) = 0 Then
                MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtInstrument_TOTPay1.SelectAll()
                txtInstrument_TOTPay1.Focus()
                Exit Sub
            End If

            ' Serial-tracked item with no serial: Yes goes back to the serial box, No adds the row
            ' with an empty serial.
            If lblSN.Text.Contains("Y") Then
                If TxtInstrumentSN.Text = "" Then
                    If MessageBox.Show("คุณยังไม่ได้ระบุเลข SN ต้องการบันทึกรายการ กด Yes" + vbCrLf + "ไม่ต้องการบันทึกรายการ  กด No", "ตรวจสอบ", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        TxtInstrumentSN.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' Looks for a matching row: serial-tracked items match on code and serial (column 9),
            ' others on code alone. Confirming marks that row for overwrite; declining aborts.
            ' Lc_Edit can already be True from a list double-click, and then that row is
            ' overwritten when no match turns up.
            For i = 0 To lsvInstrumentList.Items.Count - 1
                If lblSN.Text.Contains("Y") Then
                    If lsvInstrumentList.Items(i).SubItems(0).Text = txtInstrumentID.Text And lsvInstrumentList.Items(i).SubItems(9).Text = TxtInstrumentSN.Text Then
                        If MessageBox.Show("รายการทีคุณเลือกมีอยู่แล้ว การเพิ่มรายการ จะเป็นการแก้ไขข้อมูลเดิมที่บันทึกไว้ ต้องการดำเนินการต่อหรือไม่", "ตรวจสอบ", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                            Lc_Edit = True
                            Lc_EditRow = i
                            Exit For
                        Else
                            txtInstrumentID.Focus()
                            txtInstrumentID.SelectAll()
                            Exit Sub
                        End If
                    End If
                Else
                    If lsvInstrumentList.Items(i).SubItems(0).Text = txtInstrumentID.Text Then
                        If MessageBox.Show("รายการทีคุณเลือกมีอยู่แล้ว การเพิ่มรายการ จะเป็นการแก้ไขข้อมูลเดิมที่บันทึกไว้ ต้องการดำเนินการต่อหรือไม่", "ตรวจสอบ", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                            Lc_Edit = True
                            Lc_EditRow = i
                            Exit For
                        Else
                            txtInstrumentID.Focus()
                            txtInstrumentID.SelectAll()
                            Exit Sub
                        End If
                    End If
                End If
            Next

            ' wantpay ขอเบิก copay ส่วนเกิน
            If txtInstrumentID.Text = "XXXX2" Then
                ' For this code the two amounts are stored swapped; lsvInstrumentList_DoubleClick
                ' swaps them back when it loads the row.
                wantpay = txtInstrument_TOTCOPay.Text
                copay = txtInstrument_TOTPay1.Text
            Else
                wantpay = txtInstrument_TOTPay1.Text
                copay = txtInstrument_TOTCOPay.Text
            End If


            ' Seventeen values in list-column order; the overwrite loop below writes subitems 0 to
            ' 16 by this same index.
            itmx = {txtInstrumentID.Text,
                    txtInstrumentID.Text + " " + txtInstrumentName.Text,
                    txtInstrument_Unit.Text,
                    txtInstrument_Cost.Text,
                    txtInstrument_QYT.Text,
                    txtInstrument_RateCost.Text,
                    wantpay,
                    copay,
                    txtInstrument_Chose.Text,
                    TxtInstrumentSN.Text, InstSurgery.type, InstSurgery.side, InstSurgery.company_id, InstSurgery.model_id, InstSurgery.lot_no, InstSurgery.company_name, InstSurgery.model_name}
            Dim lvi As ListViewItem
            ' Overwriting writes each subitem in place so the row keeps its position, then clears
            ' Lc_Edit so the next Add appends.
            If Lc_Edit = True Then
                lvi = lsvInstrumentList.Items(Lc_EditRow)
                For i As Integer = 0 To itmx.Length - 1
                    lvi.SubItems(i).Text = itmx(i)
                Next
                Lc_Edit = False
            Else
                lvi = New ListViewItem(itmx)
                lsvInstrumentList.Items.Add(lvi)
            End If
            'default serial number
            InstSurgery.sn_flag = "N"
            ' With the flag reset to "N", checkSerial takes its non-serial branch, so the serial
            ' boxes become read-only and empty and focus moves to quantity.
            lblSN.Text = "N"
            checkSerial("0")

            Call Helper.ClearControl(pnlInput)
            ' Recomputes row amounts and totals so the new or changed row counts at once.
            Call cmdCal_INSTRUMENT_Click(Me.cmdCal_INSTRUMENT, New System.EventArgs())

        Catch ex As Exception
            ' Unlike the other handlers, a failure here is shown to the user instead of being
            ' swallowed.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected row back into the input boxes and marks it for overwrite by the next Add.
    ''' </summary>
    Private Sub lsvInstrumentList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvInstrumentList.DoubleClick

        Try
            If ReadonlyMode Then Exit Sub
            If lsvInstrumentList.SelectedItems.Count = 0 Then Exit Sub
            Dim lvi As ListViewItem = lsvInstrumentList.SelectedItems(0)
            txtInstrumentID.Text = lvi.SubItems(0).Text
            ' Column 1 holds code, a space, then the name, so the name starts after the first
            ' space. With no space IndexOf gives -1, so the whole text is used.
            txtInstrumentName.Text = lvi.SubItems(1).Text.Substring(lvi.SubItems(1).Text.IndexOf(" ") + 1)

            txtInstrument_Unit.Text = lvi.SubItems(2).Text
            txtInstrument_Cost.Text = lvi.SubItems(3).Text
            txtInstrument_QYT.Text = lvi.SubItems(4).Text
            txtInstrument_RateCost.Text = lvi.SubItems(5).Text
            ' "XXXX2" rows hold claimed and excess in each other's columns (see Add).
            If lvi.SubItems(0).Text = "XXXX2" Then
                txtInstrument_TOTPay1.Text = lvi.SubItems(7).Text
                txtInstrument_TOTCOPay.Text = lvi.SubItems(6).Text
            Else
                txtInstrument_TOTPay1.Text = lvi.SubItems(6).Text
                txtInstrument_TOTCOPay.Text = lvi.SubItems(7).Text
            End If
            TxtInstrumentSN.Text = lvi.SubItems(9).Text
            ' A fresh InstSurgery drops details of any half-entered line before this row's values
            ' go into it.
            InstSurgery = New InstSurgery()

            ' The SN flag isn't stored in the row, so it is looked up again by code. If nothing
            ' comes back, Rows(0) throws and the catch leaves the form half loaded with Lc_Edit
            ' unchanged.
            Dim dt As DataTable = ClsBusiness.Lc_Business.FnTableInstrument(txtInstrumentID.Text.Trim, maininscl, _gdate, ptype)
            InstSurgery.sn_flag = dt.Rows(0)("SN").ToString
            lblSN.Text = dt.Rows(0)("SN").ToString
            ' Runs before the type, company, model and lot boxes are filled, so those values
            ' aren't lost to any clearing checkSerial does.
            checkSerial("0")
            ' Looks up the description for the stored type and side; with no match the type box is
            ' left empty.
            dt = ClsBusiness.Lc_Business.FnTableInstType(lvi.SubItems(10).Text, lvi.SubItems(0).Text, lvi.SubItems(11).Text)
            txtInstType.Text = If(dt.Rows.Count > 0, lvi.SubItems(10).Text + " " + lvi.SubItems(11).Text + " " + dt.Rows(0)("DETAIL").ToString, String.Empty)
            txtInstCompany.Text = lvi.SubItems(15).Text
            txtInstModel.Text = lvi.SubItems(16).Text
            txtInstLotNo.Text = lvi.SubItems(14).Text

            InstSurgery.inst_code = lvi.SubItems(0).Text
            InstSurgery.type = lvi.SubItems(10).Text
            InstSurgery.side = lvi.SubItems(11).Text
            InstSurgery.company_id = lvi.SubItems(12).Text
            InstSurgery.model_id = lvi.SubItems(13).Text
            InstSurgery.lot_no = lvi.SubItems(14).Text
            InstSurgery.company_name = lvi.SubItems(15).Text
            InstSurgery.model_name = lvi.SubItems(16).Text

            hideDVG()

            ' Totals are zeroed, then recomputed at once from the list rows.
            txtTotal_RATECOST.Text = "0.00"
            txtTotal_TOTPAY1.Text = "0.00"
            txtTotal_TOTCOPAY.Text = "0.00"

            ' Set last, after everything that could throw, so a failed load doesn't leave a row
            ' marked for overwrite.
            Lc_Edit = True
            Lc_EditRow = lsvInstrumentList.SelectedItems(0).Index
            Call cmdCal_INSTRUMENT_Click(Me.cmdCal_INSTRUMENT, New System.EventArgs())
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Walks the selection backwards so each removal doesn't shift the items still to be visited.
    ''' Any deletion cancels a pending overwrite, since the stored row index may no longer point at
    ''' the same row.
    ''' </summary>
    Private Sub cmdDel_INSTRUMENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel_INSTRUMENT.Click

        For i = lsvInstrumentList.SelectedItems.Count - 1 To 0 Step -1
            Dim lvi As ListViewItem = lsvInstrumentList.SelectedItems(i)
            lsvInstrumentList.Items.Remove(lvi)
            Lc_Edit = False
        Next
        Call cmdCal_INSTRUMENT_Click(Me.cmdCal_INSTRUMENT, New System.EventArgs())

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Default step "1": a newly chosen instrument code clears every serial-detail box.
    ''' </summary>
    Private Sub checkSerial()
        checkSerial("1")
    End Sub

    ''' <summary>
    ''' Sets which serial-detail boxes are editable from lblSN and lblflag1. SN "Y" with flag1 "1":
    ''' all five are editable, and keystep clears from a point on: "1" everything with focus on
    ''' type, "2" company onward with focus on company, "3" lot and serial with focus on lot; other
    ''' steps change no text. SN "Y" without flag1: only the serial box is editable and all are
    ''' cleared. Otherwise all are read-only, cleared, and focus goes to quantity.
    ''' </summary>
    Private Sub checkSerial(keystep As String)
        If lblSN.Text.Contains("Y") Then
            If lblflag1.Text.Contains("1") Then
                txtInstType.ReadOnly = False
                txtInstCompany.ReadOnly = False
                txtInstModel.ReadOnly = False
                TxtInstrumentSN.ReadOnly = False
                txtInstLotNo.ReadOnly = False
                Select Case keystep
                    Case "1"
                        txtInstType.Text = ""
                        txtInstCompany.Text = ""
                        txtInstModel.Text = ""
                        txtInstLotNo.Text = ""
                        TxtInstrumentSN.Text = ""
                        txtInstType.Focus()

                    Case "2"
                        txtInstCompany.Text = ""
                        txtInstModel.Text = ""
                        txtInstLotNo.Text = ""
                        TxtInstrumentSN.Text = ""
                        txtInstCompany.Focus()

                    Case "3"
                        txtInstLotNo.Text = ""
                        TxtInstrumentSN.Text = ""
                        txtInstLotNo.Focus()
                    Case Else
                End Select

            Else
                txtInstType.ReadOnly = True
                txtInstCompany.ReadOnly = True
                txtInstModel.ReadOnly = True
                TxtInstrumentSN.ReadOnly = False
                txtInstLotNo.ReadOnly = True
                txtInstType.Text = ""
                txtInstCompany.Text = ""
                txtInstModel.Text = ""
                txtInstLotNo.Text = ""
                TxtInstrumentSN.Text = ""
                TxtInstrumentSN.Focus()
                TxtInstrumentSN.SelectAll()
            End If
        Else
            txtInstType.ReadOnly = True
            txtInstCompany.ReadOnly = True
            txtInstModel.ReadOnly = True
            TxtInstrumentSN.ReadOnly = True
            txtInstLotNo.ReadOnly = True
            txtInstType.Text = ""
            txtInstCompany.Text = ""
            txtInstModel.Text = ""
            txtInstLotNo.Text = ""
            TxtInstrumentSN.Text = ""
            txtInstrument_QYT.Focus()
            txtInstrument_QYT.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Greys the serial box while it is read-only so its state shows.
    ''' </summary>
    Private Sub TxtInstrumentSN_ReadOnlyChanged(sender As System.Object, e As System.EventArgs) Handles TxtInstrumentSN.ReadOnlyChanged
        If TxtInstrumentSN.ReadOnly Then
            TxtInstrumentSN.BackColor = System.Drawing.SystemColors.Control
        Else
            TxtInstrumentSN.BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' Typed company text is kept as a free entry, and the lookup runs to offer real rows. An empty
    ''' box clears all four company and model fields of InstSurgery.
    ''' </summary>
    Private Sub txtInstCompany_TextChanged(sender As Object, e As EventArgs) Handles txtInstCompany.TextChanged
        Try

            Dim dt As DataTable = Nothing

            If dvgInstCompany.Focused Then Exit Sub

            hideDVG()

            If txtInstCompany.Text = "" Then
                dvgInstCompany.DataSource = Nothing
                InstSurgery.company_id = ""
                InstSurgery.model_id = ""
                InstSurgery.company_name = ""
                InstSurgery.model_name = ""
                Exit Sub
            End If


            ' Free-typed entries get the ids "99" and names taken from the boxes until a grid row
            ' supplies its own values.
            InstSurgery.company_id = "99"
            InstSurgery.model_id = "99"
            InstSurgery.company_name = txtInstCompany.Text
            InstSurgery.model_name = txtInstModel.Text

            ' Filtered by instrument code, typed company and _gdate. Columns 2 and 3 carry the ids
            ' and are hidden.
            dt = ClsBusiness.Lc_Business.FnTableInstCompany(txtInstrumentID.Text.Trim, txtInstCompany.Text.Trim, _gdate)

            If dt.Rows.Count <> 0 Then
                dvgInstCompany.Visible = True
                With dvgInstCompany
                    .DataSource = dt
                    .ReadOnly = True
                    .Columns(0).Width = 200
                    .Columns(1).Width = 250
                    .Columns(2).Visible = False
                    .Columns(3).Visible = False
                End With
                dvgInstCompany.Visible = True
            Else
                dvgInstCompany.DataSource = Nothing
                dvgInstCompany.Visible = False
            End If

            dt.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the five lookup grids into pnlInput and places each 24 pixels below its text box, so
    ''' they drop down from it in the panel's coordinates.
    ''' </summary>
    Private Sub loadDVGLocation()
        Me.pnlInput.Controls.Add(dvgDisplayInstrument)
        Me.pnlInput.Controls.Add(dvgInstCompany)
        Me.pnlInput.Controls.Add(dvgInstModel)
        Me.pnlInput.Controls.Add(dvgInstType)
        Me.pnlInput.Controls.Add(dvgLotNo)
        dvgDisplayInstrument.Location = New System.Drawing.Point(txtInstrumentID.Location.X, txtInstrumentID.Location.Y + 24)
        dvgInstCompany.Location = New System.Drawing.Point(txtInstCompany.Location.X, txtInstCompany.Location.Y + 24)
        dvgInstModel.Location = New System.Drawing.Point(txtInstModel.Location.X, txtInstModel.Location.Y + 24)
        dvgInstType.Location = New System.Drawing.Point(txtInstType.Location.X, txtInstType.Location.Y + 24)
        dvgLotNo.Location = New System.Drawing.Point(txtInstLotNo.Location.X, txtInstLotNo.Location.Y + 24)
        dvgLotNo.Width = txtInstLotNo.Width
    End Sub

    ''' <summary>
    ''' Each lookup TextChanged calls this before showing its own grid, so at most one grid is
    ''' visible after it.
    ''' </summary>
    Private Sub hideDVG()
        dvgDisplayInstrument.Visible = False
        dvgInstCompany.Visible = False
        dvgInstModel.Visible = False
        dvgInstType.Visible = False
        dvgLotNo.Visible = False
    End Sub

    ''' <summary>
    ''' Row cells are company name, model name, company id and model id. A row sets both company and
    ''' model, so step "3" clears only lot and serial and moves to lot.
    ''' </summary>
    Private Sub dvgInstCompany_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgInstCompany.CellDoubleClick
        Try
            txtInstCompany.Text = dvgInstCompany.Rows(e.RowIndex).Cells(0).Value.ToString
            txtInstModel.Text = dvgInstCompany.Rows(e.RowIndex).Cells(1).Value.ToString

            InstSurgery.company_name = dvgInstCompany.Rows(e.RowIndex).Cells(0).Value.ToString
            InstSurgery.model_name = dvgInstCompany.Rows(e.RowIndex).Cells(1).Value.ToString

            InstSurgery.company_id = dvgInstCompany.Rows(e.RowIndex).Cells(2).Value.ToString
            InstSurgery.model_id = dvgInstCompany.Rows(e.RowIndex).Cells(3).Value.ToString

            dvgInstCompany.DataSource = Nothing
            dvgInstCompany.Hide()
            checkSerial("3")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty grid resets from company onward through step "2".
    ''' </summary>
    Private Sub dvgInstCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles dvgInstCompany.KeyDown
        Try
            If dvgInstCompany.Rows.Count = 0 Then
                checkSerial("2")
                Exit Sub
            End If

            dvgInstCompany.Focus()

            Dim loc As Integer = dvgInstCompany.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                txtInstCompany.Text = dvgInstCompany.Rows(loc).Cells(0).Value.ToString
                txtInstModel.Text = dvgInstCompany.Rows(loc).Cells(1).Value.ToString

                InstSurgery.company_name = dvgInstCompany.Rows(loc).Cells(0).Value.ToString
                InstSurgery.model_name = dvgInstCompany.Rows(loc).Cells(1).Value.ToString

                InstSurgery.company_id = dvgInstCompany.Rows(loc).Cells(2).Value.ToString
                InstSurgery.model_id = dvgInstCompany.Rows(loc).Cells(3).Value.ToString

                dvgInstCompany.DataSource = Nothing
                dvgInstCompany.Hide()

                checkSerial("3")
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter with no suggestions clears the typed company, and its TextChanged then clears the
    ''' company and model fields.
    ''' </summary>
    Private Sub txtInstCompany_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInstCompany.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                If dvgInstCompany.Rows.Count = 0 Then
                    dvgInstCompany.Visible = False
                    txtInstCompany.Text = ""
                    Exit Sub
                End If
                ' Values are trimmed here, unlike in the grid handlers.
                Dim row = dvgInstCompany.CurrentRow
                Dim rate As String = row.Cells(0).Value.ToString.Trim
                Dim Des As String = row.Cells(1).Value.ToString.Trim
                Dim company_id As String = row.Cells(2).Value.ToString.Trim
                Dim model_id As String = row.Cells(3).Value.ToString.Trim

                txtInstCompany.Text = rate
                txtInstModel.Text = Des
                ' Must follow the two box assignments: each of those fires a TextChanged that sets
                ' the ids to "99", and these lines put the row's values back.
                InstSurgery.company_name = rate
                InstSurgery.model_name = Des
                InstSurgery.company_id = company_id
                InstSurgery.model_id = model_id
                hideDVG()
                checkSerial("3")
            End If

            If e.KeyCode = Keys.Down Then
                If txtInstCompany.Text = "" Then
                    Dim dt As DataTable
                    dt = ClsBusiness.Lc_Business.FnTableInstCompany(txtInstrumentID.Text.Trim, txtInstCompany.Text.Trim, _gdate)
                    If dt.Rows.Count > 0 Then
                        dvgInstCompany.DataSource = dt
                        dvgInstCompany.ReadOnly = True
                        dvgInstCompany.Columns(0).Width = 200
                        dvgInstCompany.Columns(1).Width = 250
                        dvgInstCompany.Columns(2).Visible = False
                        dvgInstCompany.Columns(3).Visible = False
                        dvgInstCompany.Show()
                        dvgInstCompany.Focus()
                    End If
                Else
                    dvgInstCompany.Focus()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub dvgDisplayInstrument_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgDisplayInstrument.CellContentClick

    End Sub

    Private Sub PanelMainInsturment_Paint(sender As Object, e As PaintEventArgs) Handles PanelMainInsturment.Paint

    End Sub

    ''' <summary>
    ''' Queries types by the typed text and instrument code. An empty box clears type and side.
    ''' </summary>
    Private Sub txtInstType_TextChanged(sender As Object, e As EventArgs) Handles txtInstType.TextChanged
        Try
            Dim dt As DataTable = Nothing

            If dvgInstType.Focused Then Exit Sub

            hideDVG()

            If txtInstType.Text = "" Then
                dvgInstType.DataSource = Nothing
                InstSurgery.type = ""
                InstSurgery.side = ""
                hideDVG()
                Exit Sub
            End If
            dt = ClsBusiness.Lc_Business.FnTableInstType(txtInstType.Text, txtInstrumentID.Text.Trim)

            If dt.Rows.Count <> 0 Then
                dvgInstType.Visible = True
                With dvgInstType
                    .DataSource = dt
                    .ReadOnly = True
                    .Columns(0).Width = 100
                    .Columns(1).Width = 50
                End With
                dvgInstType.Visible = True
            Else
                dvgInstType.DataSource = Nothing
                hideDVG()
            End If

            dt.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgInstType_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub dvgDisplayInstrument_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dvgDisplayInstrument.KeyPress

    End Sub

    ''' <summary>
    ''' The box shows type, side and detail joined by spaces; step "2" then clears company onward
    ''' and focuses company.
    ''' </summary>
    Private Sub dvgInstType_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgInstType.CellDoubleClick
        Try
            txtInstType.Text = dvgInstType.Rows(e.RowIndex).Cells(0).Value.ToString + " " + dvgInstType.Rows(e.RowIndex).Cells(1).Value.ToString + " " + dvgInstType.Rows(e.RowIndex).Cells(2).Value.ToString
            InstSurgery.type = dvgInstType.Rows(e.RowIndex).Cells(0).Value.ToString
            InstSurgery.side = dvgInstType.Rows(e.RowIndex).Cells(1).Value.ToString
            InstSurgery.detail = dvgInstType.Rows(e.RowIndex).Cells(2).Value.ToString
            dvgInstType.DataSource = Nothing
            hideDVG()
            checkSerial("2")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty grid returns before CurrentRow is read; only Enter copies the row.
    ''' </summary>
    Private Sub dvgInstType_KeyDown(sender As Object, e As KeyEventArgs) Handles dvgInstType.KeyDown
        Try
            If dvgInstType.Rows.Count = 0 Then Exit Sub

            dvgInstType.Focus()

            Dim loc As Integer = dvgInstType.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                txtInstType.Text = dvgInstType.Rows(loc).Cells(0).Value.ToString + " " + dvgInstType.Rows(loc).Cells(1).Value.ToString + " " + dvgInstType.Rows(loc).Cells(2).Value.ToString
                InstSurgery.type = dvgInstType.Rows(loc).Cells(0).Value.ToString
                InstSurgery.side = dvgInstType.Rows(loc).Cells(1).Value.ToString
                InstSurgery.detail = dvgInstType.Rows(loc).Cells(2).Value.ToString
                dvgInstType.DataSource = Nothing

                hideDVG()
                checkSerial("2")
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Focus moves to the type grid on every key, before the key is examined.
    ''' </summary>
    Private Sub txtInstType_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInstType.KeyDown
        Try
            dvgInstType.Focus()

            If e.KeyCode = Keys.Enter Then

                If dvgInstType.Rows.Count = 0 Then
                    Exit Sub
                End If

                Dim loc As Integer = dvgInstType.CurrentRow.Index
                Console.WriteLine(dvgInstType.Rows(loc).Cells(0).Value.ToString + " " + dvgInstType.Rows(loc).Cells(1).Value.ToString)
                txtInstType.Text = dvgInstType.Rows(loc).Cells(0).Value.ToString + " " + dvgInstType.Rows(loc).Cells(1).Value.ToString + " " + dvgInstType.Rows(loc).Cells(2).Value.ToString
                InstSurgery.type = dvgInstType.Rows(loc).Cells(0).Value.ToString
                InstSurgery.side = dvgInstType.Rows(loc).Cells(1).Value.ToString
                InstSurgery.detail = dvgInstType.Rows(loc).Cells(2).Value.ToString

                dvgInstType.DataSource = Nothing
                hideDVG()
                checkSerial("2")
            End If

            If e.KeyCode = Keys.Down Then
                If txtInstType.Text = "" Then
                    Dim dt As DataTable
                    dt = ClsBusiness.Lc_Business.FnTableInstType(txtInstType.Text, txtInstrumentID.Text.Trim)

                    If dt.Rows.Count > 0 Then
                        dvgInstType.DataSource = dt
                        dvgInstType.ReadOnly = True
                        dvgInstType.Columns(0).Width = 100
                        dvgInstType.Columns(1).Width = 50
                        dvgInstType.Show()
                        dvgInstType.Focus()
                    End If
                Else
                    dvgInstType.Focus()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The lot lookup filters on InstSurgery's company and model ids, so it depends on a company
    ''' and model having been picked or typed first.
    ''' </summary>
    Private Sub txtInstLotNo_TextChanged(sender As Object, e As EventArgs) Handles txtInstLotNo.TextChanged
        Try
            Dim dt As DataTable = Nothing

            If dvgLotNo.Focused Then Exit Sub

            hideDVG()

            If txtInstLotNo.Text = "" Then
                dvgLotNo.DataSource = Nothing
                InstSurgery.lot_no = ""
                hideDVG()
                Exit Sub
            End If

            dt = ClsBusiness.Lc_Business.FnTableInstLot(InstSurgery.company_id, InstSurgery.model_id, txtInstLotNo.Text.Trim)

            If dt.Rows.Count <> 0 Then
                dvgLotNo.Visible = True
                With dvgLotNo
                    .DataSource = dt
                    .ReadOnly = True
                    .Columns(0).Width = 200
                    .Columns(1).Visible = False
                    .Columns(2).Visible = False
                End With
                dvgLotNo.Visible = True
            Else
                dvgLotNo.DataSource = Nothing
                hideDVG()
            End If

            dt.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter takes the grid's current lot, or only hides the grid when it is empty; the serial box
    ''' comes next.
    ''' </summary>
    Private Sub txtInstLotNo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInstLotNo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                If dvgLotNo.Rows.Count = 0 Then
                    hideDVG()
                    Exit Sub
                End If

                Dim loc As Integer = dvgLotNo.CurrentRow.Index

                Dim lot As String = dvgLotNo.Rows(loc).Cells(0).Value.ToString
                txtInstLotNo.Text = lot
                InstSurgery.lot_no = lot
                hideDVG()
                TxtInstrumentSN.Focus()
            End If

            If e.KeyCode = Keys.Down Then
                If txtInstLotNo.Text = "" Then
                    Dim dt As DataTable
                    dt = ClsBusiness.Lc_Business.FnTableInstLot(InstSurgery.company_id, InstSurgery.model_id, txtInstLotNo.Text.Trim)
                    If dt.Rows.Count > 0 Then
                        dvgLotNo.DataSource = dt
                        dvgLotNo.ReadOnly = True
                        dvgLotNo.Columns(0).Width = 200
                        dvgLotNo.Columns(1).Visible = False
                        dvgLotNo.Columns(2).Visible = False
                        dvgLotNo.Show()
                        dvgLotNo.Focus()
                    End If
                Else
                    dvgLotNo.Focus()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Picking a lot finishes the detail chain and hands focus to the serial box.
    ''' </summary>
    Private Sub dvgLotNo_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgLotNo.CellDoubleClick
        Try
            txtInstLotNo.Text = dvgLotNo.Rows(e.RowIndex).Cells(0).Value.ToString
            InstSurgery.lot_no = dvgLotNo.Rows(e.RowIndex).Cells(0).Value.ToString
            dvgLotNo.DataSource = Nothing
            hideDVG()
            TxtInstrumentSN.Focus()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty grid returns before CurrentRow is read; only Enter copies the lot.
    ''' </summary>
    Private Sub dvgLotNo_KeyDown(sender As Object, e As KeyEventArgs) Handles dvgLotNo.KeyDown
        Try
            If dvgLotNo.Rows.Count = 0 Then Exit Sub

            dvgLotNo.Focus()

            Dim loc As Integer = dvgLotNo.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                txtInstLotNo.Text = dvgLotNo.Rows(loc).Cells(0).Value.ToString
                InstSurgery.lot_no = dvgLotNo.Rows(loc).Cells(0).Value.ToString
                dvgLotNo.DataSource = Nothing
                hideDVG()
                TxtInstrumentSN.Focus()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Typed model text sets model_id to "99" and model_name to the text. The query is scoped by
    ''' instrument code, InstSurgery.company_id and _gdate.
    ''' </summary>
    Private Sub txtInstModel_TextChanged(sender As Object, e As EventArgs) Handles txtInstModel.TextChanged
        Try

            Dim dt As DataTable = Nothing

            If dvgInstModel.Focused Then Exit Sub

            hideDVG()

            If txtInstModel.Text = "" Then
                dvgInstModel.DataSource = Nothing
                InstSurgery.model_id = ""
                InstSurgery.model_name = ""
                hideDVG()
                Exit Sub
            End If


            InstSurgery.model_id = "99"
            InstSurgery.model_name = txtInstModel.Text

            dt = ClsBusiness.Lc_Business.FnTableInstModel(txtInstrumentID.Text.Trim, InstSurgery.company_id, txtInstModel.Text.Trim, _gdate)

            If dt.Rows.Count <> 0 Then
                dvgInstModel.Visible = True
                With dvgInstModel
                    .DataSource = dt
                    .ReadOnly = True
                    .Columns(0).Width = 200
                    .Columns(1).Visible = False
                End With
                dvgInstModel.Visible = True
            Else
                dvgInstModel.DataSource = Nothing
                hideDVG()
            End If

            dt.Dispose()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter takes the model name for the box from column 0 and the id from hidden column 1.
    ''' </summary>
    Private Sub txtInstModel_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInstModel.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then

                If dvgInstModel.Rows.Count = 0 Then
                    hideDVG()
                    Exit Sub
                End If

                Dim loc As Integer = dvgInstModel.CurrentRow.Index

                Dim model_id As String = dvgInstModel.Rows(loc).Cells(1).Value.ToString
                txtInstModel.Text = dvgInstModel.Rows(loc).Cells(0).Value.ToString
                ' Must come after the box assignment, whose TextChanged sets model_id to "99" and
                ' model_name to the chosen text.
                InstSurgery.model_id = model_id

                hideDVG()
                checkSerial("3")
            End If

            If e.KeyCode = Keys.Down Then
                If txtInstModel.Text = "" Then
                    Dim dt As DataTable
                    dt = ClsBusiness.Lc_Business.FnTableInstModel(txtInstrumentID.Text.Trim, InstSurgery.company_id, txtInstModel.Text.Trim, _gdate)
                    If dt.Rows.Count > 0 Then
                        dvgInstModel.DataSource = dt
                        dvgInstModel.ReadOnly = True
                        dvgInstModel.Columns(0).Width = 200
                        dvgInstModel.Columns(1).Visible = False
                        dvgInstModel.Show()
                        dvgInstModel.Focus()
                    End If
                Else
                    dvgInstModel.Focus()
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets name and id from the row, then step "3" clears lot and serial and moves to lot.
    ''' </summary>
    Private Sub dvgInstModel_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dvgInstModel.CellDoubleClick
        Try
            txtInstModel.Text = dvgInstModel.Rows(e.RowIndex).Cells(0).Value.ToString
            InstSurgery.model_name = dvgInstModel.Rows(e.RowIndex).Cells(0).Value.ToString
            InstSurgery.model_id = dvgInstModel.Rows(e.RowIndex).Cells(1).Value.ToString
            dvgInstModel.DataSource = Nothing
            hideDVG()
            checkSerial("3")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty grid returns before CurrentRow is read; only Enter copies the model.
    ''' </summary>
    Private Sub dvgInstModel_KeyDown(sender As Object, e As KeyEventArgs) Handles dvgInstModel.KeyDown
        Try
            If dvgInstModel.Rows.Count = 0 Then Exit Sub

            dvgInstModel.Focus()

            Dim loc As Integer = dvgInstModel.CurrentRow.Index

            If e.KeyCode = Keys.Enter Then
                txtInstModel.Text = dvgInstModel.Rows(loc).Cells(0).Value.ToString
                InstSurgery.model_name = dvgInstModel.Rows(loc).Cells(0).Value.ToString
                InstSurgery.model_id = dvgInstModel.Rows(loc).Cells(1).Value.ToString

                dvgInstModel.DataSource = Nothing
                hideDVG()

                checkSerial("3")
            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
