' Edits the list of service items for one claim section. A working copy of the shared item table
' is bound to dgvItem, and items are picked from two lookup grids, by item code or by TMLT code,
' into the input boxes. They are then validated, added as rows and totalled. The caller must set
' proj, maininscl, anc, gdate and ReadonlyMode before showing the form, because form_Load and
' every lookup read them. Changes stay in the local table until cmdClose calls update_serviceitem,
' which writes the table and two totals back to EclaimModule; cmdCancel closes without writing.
' The anc flag and a few item codes decide which of the HCT, MCV and result controls are enabled,
' and that rule is repeated in several handlers.
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components
Imports System.Data.Sql
Imports System.Math

Public Class frmCalSev7

    ''' <summary>
    ''' Set to True when dgvItem_DoubleClick pulls a row back into the inputs.
    ''' </summary>
    Private Lc_Edit As Boolean = False
    Private Lc_EditRow As Integer
    Private Lc_checkClear As Boolean = True

    ''' <summary>
    ''' The form's working copy of the item rows, bound to dgvItem. Several handlers declare a local
    ''' DataTable also named dt, which hides this field inside them.
    ''' </summary>
    Private dt As EclaimDS.M_SEV7DataTable

    Private _readonly As Boolean = False
    Private _proj As String
    Private _maininscl As String
    Private _anc As String
    Private _gdate As Date

    Public Property ReadonlyMode() As Boolean
        Get
            Return _readonly
        End Get
        Set(ByVal value As Boolean)
            _readonly = value
        End Set
    End Property
    Public Property proj() As String
        Get
            Return _proj
        End Get
        Set(ByVal value As String)
            _proj = value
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
    Public Property anc() As String
        Get
            Return _anc
        End Get
        Set(ByVal value As String)
            _anc = value
        End Set
    End Property

    ''' <summary>
    ''' Write-only: the string is passed through DateofStr and eclaimDateToDate, and the resulting
    ''' Date is stored for the lookups. It must be set before Load, since loaddata already queries
    ''' with _gdate.
    ''' </summary>
    Public WriteOnly Property gdate() As String
        Set(ByVal value As String)
            _gdate = eclaimDateToDate(DateofStr(value))
        End Set
    End Property

    ''' <summary>
    ''' The handler is attached at run time rather than through Handles. Any exception is shown in a
    ''' message box and the rest of Load is skipped.
    ''' </summary>
    Private Sub form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' set property 
            AddHandler txtCode.KeyPress, AddressOf txtAlphaNumeric_KeyPress

            ' With column generation off, the grids show only their designer columns, so the fixed
            ' cell indexes used in select_item, select_item_labcode and dgvItem_DoubleClick depend
            ' on that designer order.
            dgvDisplayItem.AutoGenerateColumns = False
            ' Both popup lookup grids are raised above the input panel so that they overlay it
            ' when shown.
            dgvDisplayItem.BringToFront()
            dgvDisplayItemTMLT.AutoGenerateColumns = False
            dgvDisplayItemTMLT.BringToFront()
            ' load data 
            loaddata()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' In read-only mode only Close stays usable. Close still runs update_serviceitem, which writes
    ''' the unchanged copy back.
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
    ''' Copies the shared table instead of binding it directly, so that additions and deletions stay
    ''' local until update_serviceitem. Cancel can therefore drop them. Totals are computed only
    ''' when there was saved data.
    ''' </summary>
    Public Sub loaddata()
        If Not IsNothing(EclaimModule.dtSev7) Then
            dt = DirectCast(EclaimModule.dtSev7.Copy, EclaimDS.M_SEV7DataTable)
            dgvItem.DataSource = dt
            CalculateCost()
        Else
            dt = New EclaimDS.M_SEV7DataTable
        End If
        dgvItem.DataSource = dt
        Dim dtt As DataTable = Nothing
        dtt = New DataTable
        ' The TMLT code box is enabled only when this lookup for the main insurance scheme and
        ' date returns at least one row.
        dtt = Lc_Business.FnTableChecklabcode(maininscl, _gdate)
        If dtt.Rows.Count <> 0 Then
            txtTMLTCode.Enabled = True
        Else
            txtTMLTCode.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' An empty list is stored as Nothing rather than as an empty table, so loaddata next time
    ''' takes its New-table branch. The two totals are taken from the text boxes, which
    ''' CalculateCost keeps in step with dt.
    ''' </summary>
    Public Sub update_serviceitem()
        If dt.Rows.Count > 0 Then
            EclaimModule.dtSev7 = DirectCast(dt.Copy, EclaimDS.M_SEV7DataTable)
        Else
            EclaimModule.dtSev7 = Nothing
        End If
        EclaimModule.Reg.SEV07 = txtTotal_TOTPAY1.Text
        EclaimModule.Reg.SEV07U = txtTotal_TOTCOPAY.Text
    End Sub

    Public Sub select_item(ByVal index As Integer)
        ' Cell indexes follow the column order of dgvDisplayItem: 0 CODE, 1 NAME, 2 COST, 3
        ' UNIT, 4 unbound, 5 LABCODE, 6 TMLTCODE, 7 TMLTNAME, 8 HCODE_PRICE, 9 LOINC.
        ' Reordering columns in the designer changes what lands in each box. The row is read
        ' before the code is set, because txtCode_TextChanged reruns the lookup and rebinds the
        ' list.
        Dim name As String = dgvDisplayItem.Rows(index).Cells(1).Value.ToString
        Dim cost As String = dgvDisplayItem.Rows(index).Cells(2).Value.ToString
        Dim unit As String = dgvDisplayItem.Rows(index).Cells(3).Value.ToString
        Dim labCode As String = dgvDisplayItem.Rows(index).Cells(5).Value.ToString
        Dim tmltCode As String = dgvDisplayItem.Rows(index).Cells(6).Value.ToString
        Dim loinc As String = dgvDisplayItem.Rows(index).Cells(9).Value.ToString
        Dim tmltName As String = dgvDisplayItem.Rows(index).Cells(7).Value.ToString
        Dim hcodePrice As String = dgvDisplayItem.Rows(index).Cells(8).Value.ToString
        ' The code box is overwritten only when it does not hold a single space.
        If txtCode.Text = " " Then
        Else
            txtCode.Text = dgvDisplayItem.Rows(index).Cells(0).Value.ToString
        End If
        txtName.Text = name
        txtCost.Text = cost
        txtUnit.Text = unit
        txtCodeLab.Text = labCode
        txtTMLTCode.Text = tmltCode
        txtLOINC.Text = loinc
        txtNameLab.Text = tmltName
        txtCostLab.Text = hcodePrice


        ' The copay box is editable, and reachable by Tab, only for an item whose unit cost is
        ' zero. For example, a cost of "0" unlocks it, and "150" locks it.
        If CastDbl(txtCost.Text) = 0.0# Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If

        dgvDisplayItem.Visible = False
        dgvDisplayItemTMLT.Visible = False

        ' Code-driven enabling, repeated in other handlers. When anc is "1", code 30104 enables
        ' HCT and disables the result radios. Codes 30125, 36003 and 36318 enable the radios, and
        ' 30125 also enables MCV and fills it with the "00.00" template. Every other case clears
        ' and disables HCT and MCV and unchecks both radios.
        If anc = "1" And txtCode.Text = "30104" Then
            txtHCT.Enabled = True
            rdNE.Enabled = False
            rdPO.Enabled = False
            txtMcv.Text = ""
            txtMcv.Enabled = False
        ElseIf anc = "1" And (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") Then
            txtHCT.Text = ""
            txtHCT.Enabled = False
            rdNE.Enabled = True
            rdPO.Enabled = True
            If txtCode.Text = "30125" Then
                txtMcv.Enabled = True
                txtMcv.Text = "00.00"
            Else
                txtMcv.Enabled = False
            End If
        Else
            txtMcv.Text = ""
            txtMcv.Enabled = False
            txtHCT.Text = ""
            txtHCT.Enabled = False
            rdNE.Enabled = True
            rdNE.Checked = False
            rdPO.Enabled = True
            rdPO.Checked = False
        End If

        ' Setting the quantity to "0" fires txtQty_TextChanged, which zeroes the claim amount and
        ' recomputes the rate cost, so each pick starts with empty amounts.
        txtQty.Text = "0"
        txtQty.Focus()
    End Sub
    Public Sub select_item_labcode(ByVal index As Integer)
        ' Cell indexes follow dgvDisplayItemTMLT's column order: 0 LABCODE, 1 TMLTCODE, 2
        ' TMLTNAME, 3 HCODE_PRICE, 4 COST, 5 LOINC, 6 NAME, 7 CODE, 8 UNIT. The TMLT code is set
        ' last, because txtTMLTCode_TextChanged reruns the lookup and rebinds this list.
        txtCodeLab.Text = dgvDisplayItemTMLT.Rows(index).Cells(0).Value.ToString
        ' Setting txtCode fires txtCode_TextChanged, which blanks txtName and txtHCT and may show
        ' dgvDisplayItem. That is why the name is filled after the code and dgvDisplayItem is
        ' hidden further down.
        txtCode.Text = dgvDisplayItemTMLT.Rows(index).Cells(7).Value.ToString
        txtName.Text = dgvDisplayItemTMLT.Rows(index).Cells(6).Value.ToString
        txtCost.Text = dgvDisplayItemTMLT.Rows(index).Cells(4).Value.ToString
        txtLOINC.Text = dgvDisplayItemTMLT.Rows(index).Cells(5).Value.ToString
        txtUnit.Text = dgvDisplayItemTMLT.Rows(index).Cells(8).Value.ToString
        txtNameLab.Text = dgvDisplayItemTMLT.Rows(index).Cells(2).Value.ToString
        txtCostLab.Text = dgvDisplayItemTMLT.Rows(index).Cells(3).Value.ToString
        txtTMLTCode.Text = dgvDisplayItemTMLT.Rows(index).Cells(1).Value.ToString

        ' Same zero-cost rule as in select_item.
        If CastDbl(txtCost.Text) = 0.0# Then
            txtTOTCOPay.ReadOnly = False
            txtTOTCOPay.TabStop = True
        Else
            txtTOTCOPay.ReadOnly = True
            txtTOTCOPay.TabStop = False
        End If

        dgvDisplayItemTMLT.Visible = False
        dgvDisplayItem.Visible = False

        ' Same code-driven enabling as in select_item, judged from the item code just copied in.
        If anc = "1" And txtCode.Text = "30104" Then
            txtHCT.Enabled = True
            rdNE.Enabled = False
            rdPO.Enabled = False
            txtMcv.Text = ""
            txtMcv.Enabled = False
        ElseIf anc = "1" And (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") Then
            txtHCT.Text = ""
            txtHCT.Enabled = False
            rdNE.Enabled = True
            rdPO.Enabled = True
            If txtCode.Text = "30125" Then
                txtMcv.Enabled = True
                txtMcv.Text = "00.00"
            Else
                txtMcv.Enabled = False
            End If
        Else
            txtMcv.Text = ""
            txtMcv.Enabled = False
            txtHCT.Text = ""
            txtHCT.Enabled = False
            rdNE.Enabled = True
            rdNE.Checked = False
            rdPO.Enabled = True
            rdPO.Checked = False
        End If

        txtQty.Text = "0"
        txtQty.Focus()
    End Sub

    ''' <summary>
    ''' Write-back must run before Close. An exception in update_serviceitem keeps the form open.
    ''' </summary>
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
            ' On Enter with no lookup rows the typed code is cleared. Otherwise the grid's current
            ' row is picked, and focus is still in txtCode here, so select_item's code assignment
            ' reruns the lookup.
            If e.KeyCode = Keys.Enter Then
                If dgvDisplayItem.Rows.Count = 0 Then
                    dgvDisplayItem.Visible = False
                    txtCode.Text = ""
                Else
                    Dim selIndex As Integer = dgvDisplayItem.CurrentRow.Index
                    If e.KeyCode = Keys.Enter Then
                        select_item(selIndex)
                    End If
                End If
            End If
            ' Down on an empty box lists every item by passing an empty filter. On a non-empty box
            ' it moves focus into the list, and txtCode_TextChanged then stops reacting while the
            ' list has focus.
            If e.KeyCode = Keys.Down Then
                If txtCode.Text = "" Then
                    Dim dt As DataTable = Lc_Business.FnTableSev7("", maininscl, _gdate, proj)
                    dgvDisplayItem.DataSource = dt
                    dgvDisplayItem.Show()
                    dgvDisplayItem.Focus()
                Else
                    dgvDisplayItem.Focus()
                    ' Same code-driven enabling as in select_item.
                    If anc = "1" And txtCode.Text = "30104" Then
                        txtHCT.Enabled = True
                        rdNE.Enabled = False
                        rdPO.Enabled = False
                        txtMcv.Text = ""
                        txtMcv.Enabled = False
                    ElseIf anc = "1" And (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") Then
                        txtHCT.Text = ""
                        txtHCT.Enabled = False
                        rdNE.Enabled = True
                        rdPO.Enabled = True
                        If txtCode.Text = "30125" Then
                            txtMcv.Enabled = True
                            txtMcv.Text = "00.00"
                        Else
                            txtMcv.Enabled = False
                        End If
                    Else
                        txtMcv.Text = ""
                        txtMcv.Enabled = False
                        txtHCT.Text = ""
                        txtHCT.Enabled = False
                        rdNE.Enabled = True
                        rdNE.Checked = False
                        rdPO.Enabled = True
                        rdPO.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub txtTMLTCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTMLTCode.KeyDown
        Try
            ' Mirrors txtCode_KeyDown for the TMLT lookup grid.
            If e.KeyCode = Keys.Enter Then
                If dgvDisplayItemTMLT.Rows.Count = 0 Then
                    dgvDisplayItemTMLT.Visible = False
                    txtTMLTCode.Text = ""
                Else
                    Dim selIndex As Integer = dgvDisplayItemTMLT.CurrentRow.Index
                    If e.KeyCode = Keys.Enter Then
                        select_item_labcode(selIndex)
                    End If
                End If
            End If
            ' Down on an empty box lists every lab code. Otherwise focus moves into the TMLT grid
            ' and the enabling rule is reapplied from the current item code.
            If e.KeyCode = Keys.Down Then
                If txtTMLTCode.Text = "" Then
                    Dim dt As DataTable = Lc_Business.FnTableSev7labcode("", maininscl, _gdate)
                    dgvDisplayItemTMLT.DataSource = dt
                    dgvDisplayItemTMLT.Show()
                    dgvDisplayItemTMLT.Focus()
                Else
                    dgvDisplayItemTMLT.Focus()
                    If anc = "1" And txtCode.Text = "30104" Then
                        txtHCT.Enabled = True
                        rdNE.Enabled = False
                        rdPO.Enabled = False
                        txtMcv.Text = ""
                        txtMcv.Enabled = False
                    ElseIf anc = "1" And (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") Then
                        txtHCT.Text = ""
                        txtHCT.Enabled = False
                        rdNE.Enabled = True
                        rdPO.Enabled = True
                        If txtCode.Text = "30125" Then
                            txtMcv.Enabled = True
                            txtMcv.Text = "00.00"
                        Else
                            txtMcv.Enabled = False
                        End If
                    Else
                        txtMcv.Text = ""
                        txtMcv.Enabled = False
                        txtHCT.Text = ""
                        txtHCT.Enabled = False
                        rdNE.Enabled = True
                        rdNE.Checked = False
                        rdPO.Enabled = True
                        rdPO.Checked = False
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Every change blanks the name and HCT. An item is therefore accepted by cmdAdd only after a
    ''' row is picked from the list, since a hand-typed code leaves txtName empty and is refused.
    ''' </summary>
    Private Sub txtCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        Try
            Dim dt As DataTable = Nothing
            ' Changes made while the lookup grid has focus, as when select_item runs from a grid
            ' event, skip the query so the list is not rebound under the current selection.
            If dgvDisplayItem.Focused Then Exit Sub
            txtName.Text = ""
            txtHCT.Text = ""
            If txtCode.Text = "" Then
                dgvDisplayItem.DataSource = Nothing
                dgvDisplayItem.Visible = False
            Else
                Console.WriteLine(proj)
                ' The query uses the trimmed code, the main insurance scheme, the claim date and
                ' proj. The grid is shown only when rows come back.
                dt = Lc_Business.FnTableSev7(txtCode.Text.Trim, maininscl, _gdate, proj)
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
                dt = Nothing


            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    'labcode start
    Private Sub txtTMLTCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTMLTCode.TextChanged
        Try
            Dim dt As DataTable = Nothing
            ' Same focus guard as txtCode_TextChanged. Unlike that handler, this one leaves the
            ' other input boxes alone.
            If dgvDisplayItemTMLT.Focused Then Exit Sub
            If txtTMLTCode.Text = "" Then
                dgvDisplayItemTMLT.DataSource = Nothing
                dgvDisplayItemTMLT.Visible = False
            Else
                ' The lab-code lookup takes no proj argument.
                dt = Lc_Business.FnTableSev7labcode(txtTMLTCode.Text.Trim, maininscl, _gdate)
                If dt.Rows.Count <> 0 Then
                    dgvDisplayItemTMLT.Visible = True
                    With dgvDisplayItemTMLT
                        .DataSource = dt
                    End With
                    dgvDisplayItemTMLT.Visible = True
                Else
                    dgvDisplayItemTMLT.DataSource = Nothing
                    dgvDisplayItemTMLT.Visible = False
                End If
                dt = Nothing


            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub dgvDisplayItem_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplayItem.CellDoubleClick
        Try
            ' A negative row index means a header cell was double-clicked.
            If e.RowIndex < 0 Then Exit Sub
            select_item(e.RowIndex)
            ' Repeats the enabling rule after select_item. Its final branch leaves the radio check
            ' states as they are, unlike select_item's.
            If anc = "1" And txtCode.Text = "30104" Then
                txtHCT.Enabled = True
                rdNE.Enabled = False
                rdPO.Enabled = False
                txtMcv.Text = ""
                txtMcv.Enabled = False
            ElseIf anc = "1" And (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") Then
                txtHCT.Text = ""
                txtHCT.Enabled = False
                rdNE.Enabled = True
                rdPO.Enabled = True
                If txtCode.Text = "30125" Then
                    txtMcv.Enabled = True
                    txtMcv.Text = "00.00"
                Else
                    txtMcv.Enabled = False
                End If
            Else
                txtHCT.Text = ""
                txtMcv.Text = ""
                txtMcv.Enabled = False
                txtHCT.Enabled = False
                rdNE.Enabled = True
                rdPO.Enabled = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dgvDisplayItemTMLT_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDisplayItemTMLT.CellDoubleClick
        Try
            select_item_labcode(e.RowIndex)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub dgvDisplayItem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItem.KeyDown
        Try
            ' The row count is checked first, because CurrentRow is read on the next lines.
            If dgvDisplayItem.Rows.Count = 0 Then Exit Sub
            dgvDisplayItem.Focus()
            Dim selIndex As Integer = dgvDisplayItem.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                select_item(selIndex)
                If anc = "1" And txtCode.Text = "30104" Then
                    txtHCT.Enabled = True
                    rdNE.Enabled = False
                    rdPO.Enabled = False
                    txtMcv.Text = ""
                    txtMcv.Enabled = False
                ElseIf anc = "1" And (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") Then
                    txtHCT.Text = ""
                    txtHCT.Enabled = False
                    rdNE.Enabled = True
                    rdPO.Enabled = True
                    If txtCode.Text = "30125" Then
                        txtMcv.Enabled = True
                        txtMcv.Text = "00.00"
                    Else
                        txtMcv.Enabled = False
                    End If
                Else
                    txtHCT.Text = ""
                    txtMcv.Text = ""
                    txtMcv.Enabled = False
                    txtHCT.Enabled = False
                    rdNE.Enabled = True
                    rdPO.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub dgvDisplayItemTMLT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvDisplayItemTMLT.KeyDown
        Try
            If dgvDisplayItemTMLT.Rows.Count = 0 Then Exit Sub
            dgvDisplayItemTMLT.Focus()
            Dim selIndex As Integer = dgvDisplayItemTMLT.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                select_item_labcode(selIndex)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Any quantity change resets the claim amount to "0" and recomputes rate cost as quantity
    ''' times unit cost. For example, 2 × 150 gives "300.00". Text that CastDbl cannot read takes
    ''' part in the multiplication as whatever value CastDbl returns for it.
    ''' </summary>
    Private Sub txtQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQty.TextChanged
        Try
            txtTOTPay1.Text = "0"
            txtRateCost.Text = (CastDbl(txtQty.Text) * CastDbl(txtCost.Text)).ToString("#,##0.00")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' A claim above the rate cost is capped. With rate cost 300.00 and a claim of 350, the copay
    ''' becomes "50.00" and the claim "300.00". In every other case, including a zero rate cost, the
    ''' copay is set to "0". Focus then moves to HCT, and leaving HCT moves it to the Add button.
    ''' </summary>
    Private Sub txtTOTPay1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTOTPay1.Leave
        Try
            Dim RATECOST As String = txtRateCost.Text
            Dim TOTPAY1 As String = txtTOTPay1.Text
            If CastDbl(RATECOST) > 0 And CastDbl(TOTPAY1) > CastDbl(RATECOST) Then
                txtTOTCOPay.Text = Abs((CastDbl(TOTPAY1) - CastDbl(RATECOST))).ToString("#,##0.00")
                txtTOTPay1.Text = RATECOST
            Else
                txtTOTCOPay.Text = "0"
            End If
            txtHCT.Focus()
            txtHCT.SelectAll()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sums the three amount columns of every row in dt as Decimals. The sums go into the text
    ''' boxes unformatted, and update_serviceitem later reads two of them.
    ''' </summary>
    Private Sub CalculateCost()
        Try
            txtTotal_RATECOST.Text = dt.Sum(Function(p) CastDec(p.RATECOST))
            txtTotal_TOTPAY1.Text = dt.Sum(Function(p) CastDec(p.TOTPAY1))
            txtTotal_TOTCOPAY.Text = dt.Sum(Function(p) CastDec(p.TOTCOPAY))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Checks run in this order, each stopping at the first failure: an item must be picked; one of
    ''' the result radios is required for the three listed codes when anc is "1"; HCT must not be
    ''' "00" while enabled; the claim amount must be nonzero; the quantity must not be "0" or empty;
    ''' and the item must not be a duplicate.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddItem.Click
        Dim aryValidate() As String = Nothing
        Try
            If txtName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                txtCode.Focus()
                Exit Sub
            Else
                ' The result check applies only while both radios are enabled and neither is
                ' checked.
                If Not rdPO.Checked And Not rdNE.Checked And rdPO.Enabled And rdNE.Enabled Then
                    If (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") And anc = "1" Then
                        MessageBox.Show("กรุณาตรวจสอบผลตรวจ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                End If
                If txtHCT.Text = "00" And txtHCT.Enabled = True Then
                    MessageBox.Show("ระบุจำนวนค่า HCT", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtHCT.SelectAll()
                    txtHCT.Focus()
                    Exit Sub
                End If
                If CastDbl(txtTOTPay1.Text) = 0 Then
                    MessageBox.Show("ระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtTOTPay1.SelectAll()
                    txtTOTPay1.Focus()
                    Exit Sub
                End If
                If txtQty.Text = "0" Or txtQty.Text = "" Then
                    MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtQty.SelectAll()
                    txtQty.Focus()
                    Exit Sub
                End If
                ' A new item is refused when one row already holds both the same code and the same
                ' TMLT code.
                If dt.Select(String.Format("code = '{0}' AND tmltcode = '{1}'", txtCode.Text, txtTMLTCode.Text)).Length > 0 Then
                    MessageBox.Show("คุณเลือกรหัสรายการซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtCode.SelectAll()
                    txtCode.Focus()
                    Exit Sub
                End If
            End If
            ' The row is created but not yet attached, so an exit inside the block below drops it
            ' without touching dt.
            Dim NewRow As EclaimDS.M_SEV7Row = dt.NewM_SEV7Row()
            '--------------------------------------
            With NewRow
                .CODE = txtCode.Text
                .NAME = txtName.Text
                .UNIT = txtUnit.Text
                .COST = txtCost.Text
                .QTY = txtQty.Text
                .RATECOST = txtRateCost.Text
                .TOTPAY1 = txtTOTPay1.Text
                .TOTCOPAY = txtTOTCOPay.Text
                .LABCODE = txtCodeLab.Text
                .TMLTCODE = txtTMLTCode.Text
                .TMLTNAME = txtNameLab.Text
                .HCODE_PRICE = txtCostLab.Text
                .LOINC = txtLOINC.Text
                '---------------------------ข้อ3
                If txtMcv.Enabled = True Then
                    If txtMcv.Text = "  ." Or txtMcv.Text = "00.00" Then
                        .MCV = "00.00"
                    Else
                        If Len(txtMcv.Text) < 5 And (txtMcv.Text <> "  ." Or txtMcv.Text <> "00.00") Then
                            MsgBox("กรุณากรอกค่า MCV ให้ครบ4หลัก ต้องมีจุดทศนิยม 2 ตำแหน่ง :", MsgBoxStyle.OkOnly, "ตรวจสอบ")
                            Exit Sub
                        Else
                            .MCV = txtMcv.Text
                        End If
                    End If
                End If
                ' A disabled HCT box is stored as "00".
                If txtHCT.Enabled = True Then
                    .HCT = txtHCT.Text
                Else
                    .HCT = "00"
                End If
                '---------------------------end ของข้อ 3
                'STATUS 1=Positive ,2=Negative
                If rdNE.Enabled = True Then
                    If rdPO.Checked = True And rdNE.Checked = False Then
                        .STATUS1 = "1" 'Positive 
                    End If
                    If rdPO.Checked = False And rdNE.Checked = True Then
                        .STATUS1 = "2" 'Negative 
                    End If
                    If rdPO.Checked = False And rdNE.Checked = False Then
                        .STATUS1 = ""
                    End If
                Else
                    .STATUS1 = ""
                End If
            End With
            '--------------------------------------
            dt.AddM_SEV7Row(NewRow)
            txtCode.Focus()
            CalculateCost()

            ClearControl(pnlInput)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelItem.Click
        Try
            ' Only the first selected grid row is removed.
            If dgvItem.SelectedRows.Count = 0 Then Exit Sub
            Dim row As DataGridViewRow = dgvItem.SelectedRows.Item(0)
            CType(row.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row
            ' AcceptChanges removes the deleted row from dt.Rows. Without it the row would stay in
            ' the table in the Deleted state, the row count in update_serviceitem would include
            ' it, and reading its columns in CalculateCost would throw.
            dt.AcceptChanges()
            CalculateCost()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closes without update_serviceitem, so EclaimModule keeps the table and totals it held when
    ''' the form opened.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Editing works by moving the row back into the inputs and removing it from dt at once. The
    ''' item leaves the list unless it is added again before Close.
    ''' </summary>
    Private Sub dgvItem_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvItem.DoubleClick
        Try
            If ReadonlyMode Then Exit Sub
            If dgvItem.Rows.Count = 0 Then Exit Sub
            Dim index As Integer = dgvItem.CurrentRow.Index
            ' The code is set first because it fires txtCode_TextChanged, which blanks the name
            ' and HCT. Those boxes are filled afterwards, and the lookup grid it may open is
            ' hidden straight away.
            txtCode.Text = dgvItem.Rows(index).Cells(2).Value.ToString
            dgvDisplayItem.Hide()
            txtName.Text = dgvItem.Rows(index).Cells(3).Value.ToString
            txtUnit.Text = dgvItem.Rows(index).Cells(4).Value.ToString
            ' The quantity is set before the amounts because its change handler zeroes the claim
            ' and recomputes rate cost. The stored rate cost and claim written further down then
            ' replace those values.
            txtQty.Text = dgvItem.Rows(index).Cells(5).Value.ToString
            txtCost.Text = dgvItem.Rows(index).Cells(6).Value.ToString
            If dgvItem.Rows(index).Cells(10).Value.ToString = "1" Then
                rdPO.Checked = True
            End If
            If dgvItem.Rows(index).Cells(10).Value.ToString = "2" Then
                rdNE.Checked = True
            End If
            txtHCT.Text = dgvItem.Rows(index).Cells(11).Value.ToString
            txtRateCost.Text = dgvItem.Rows(index).Cells(7).Value.ToString
            txtTOTPay1.Text = dgvItem.Rows(index).Cells(8).Value.ToString
            txtTOTCOPay.Text = dgvItem.Rows(index).Cells(9).Value.ToString
            txtMcv.Text = dgvItem.Rows(index).Cells(12).Value.ToString
            txtCodeLab.Text = dgvItem.Rows(index).Cells(13).Value.ToString
            ' Setting the TMLT code fires its lookup. The TMLT grid is unbound and hidden at the
            ' end of this handler for that reason.
            txtTMLTCode.Text = dgvItem.Rows(index).Cells(14).Value.ToString
            txtNameLab.Text = dgvItem.Rows(index).Cells(15).Value.ToString
            txtCostLab.Text = dgvItem.Rows(index).Cells(16).Value.ToString
            txtLOINC.Text = dgvItem.Rows(index).Cells(17).Value.ToString
            ' These zeros are replaced when CalculateCost runs after the row is removed.
            txtTotal_RATECOST.Text = "0.00"
            txtTotal_TOTPAY1.Text = "0.00"
            txtTotal_TOTCOPAY.Text = "0.00"

            Lc_Edit = True
            ' The enabling rule runs after the stored values are loaded. For code 30125 with anc
            ' "1", the reloaded MCV is replaced by the "00.00" template, and in the final branch
            ' HCT and MCV are cleared.
            If anc = "1" And txtCode.Text = "30104" Then
                txtHCT.Enabled = True
                rdNE.Enabled = False
                rdPO.Enabled = False
                txtMcv.Text = ""
                txtMcv.Enabled = False
            ElseIf anc = "1" And (txtCode.Text = "30125" Or txtCode.Text = "36003" Or txtCode.Text = "36318") Then
                txtHCT.Text = ""
                txtHCT.Enabled = False
                rdNE.Enabled = True
                rdPO.Enabled = True
                If txtCode.Text = "30125" Then
                    txtMcv.Enabled = True
                    txtMcv.Text = "00.00"
                Else
                    txtMcv.Enabled = False
                End If
            Else
                txtHCT.Text = ""
                txtMcv.Text = ""
                txtMcv.Enabled = False
                txtHCT.Enabled = False
                rdNE.Enabled = True
                rdPO.Enabled = True
            End If


            ' ลบรายการ ออกจาก DataGridView
            Dim row As DataGridViewRow
            row = dgvItem.Rows(index)
            CType(row.DataBoundItem, DataRowView).Delete() ' Mono's Rows.Remove drops only the grid row
            dt.AcceptChanges()
            CalculateCost()

            dgvDisplayItemTMLT.DataSource = Nothing
            dgvDisplayItemTMLT.Visible = False

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub txtHCT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHCT.Leave
        cmdAddItem.Focus()
    End Sub

    ''' <summary>
    ''' A TMLT code that the lookup does not find clears all five lab fields. An empty box is left
    ''' alone.
    ''' </summary>
    Private Sub txtTMLTCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTMLTCode.Leave
        Try
            Dim dt As DataTable = Nothing
            If txtTMLTCode.Text = "" Then Exit Sub
            dt = Lc_Business.FnTableSev7labcode(txtTMLTCode.Text.Trim, maininscl, _gdate)
            If dt.Rows.Count = 0 Then
                txtCodeLab.Text = ""
                txtTMLTCode.Text = ""
                txtLOINC.Text = ""
                txtNameLab.Text = ""
                txtCostLab.Text = ""

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
