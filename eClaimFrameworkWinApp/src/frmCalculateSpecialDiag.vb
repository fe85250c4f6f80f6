' Lets the user build a list of special diagnostic service items for a claim, each with a
' quantity, a claimed amount and any excess over a price limit, and writes per-group totals back
' to shared state. On load, the rows held in EclaimModule.lviServiceDetail are cloned into this
' dialog's list, so edits stay local until cmdClose runs updateServiceitem, which copies the rows
' back and overwrites the Reg totals; cmdCancel closes without doing either. Typing a code fills a
' pop-up grid from Lc_Business.FnTableSpecialDiag. selectItem loads the picked row into the entry
' boxes, and cmdAdd_Service appends or overwrites a list row before Cal_Service refreshes the two
' totals. Each list row has nine subitems: code, name, unit, reference price, quantity, claim,
' group, excess and reference total.
Imports System.Data.SqlClient
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.DataAccess
Imports System.Windows.Forms
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.Business.ClsBusiness
Public Class frmCalculateSpecialDiag
    ''' <summary>
    ''' When True, the next cmdAdd_Service overwrites the row at Lc_EditRow instead of appending
    ''' one. It is set by the duplicate-code prompt and by a double-click on a list row, and cleared
    ''' after an add or a delete.
    ''' </summary>
    Dim Lc_Edit As Boolean = False
    Dim Lc_EditRow As Integer
    ''' <summary>
    ''' Gate for txtServiceCode_TextChanged. While it is False, setting the code text only hides the
    ''' grid and skips the lookup.
    ''' </summary>
    Dim Lc_checkClear As Boolean = True
    Dim Lc_Action As String
    Dim LC_Type As String
    ''' <summary>
    ''' Group code taken from grid column 5 or from list subitem 6. cmdAdd_Service stores it in
    ''' subitem 6, and updateServiceitem sums rows by it.
    ''' </summary>
    Dim diaggroup As String
    ''' <summary>
    ''' Set from grid column 7. Together with proj = "Y", a value of "Y" locks the claim box at 0.
    ''' </summary>
    Dim chk_cancer As String

    ''' <summary>
    ''' True when the picked item has a price limit: grid column 6 is "1", or a re-edited row has a
    ''' nonzero reference total. Only then is the reference total computed and the excess split off.
    ''' </summary>
    Dim limitcost As Boolean
    ''' <summary>
    ''' Date passed with the typed code to the lookup query.
    ''' </summary>
    Public gdate As DateTime
    ''' <summary>
    ''' Applied in form_Shown. lsvServiceOtherList_DoubleClick also checks it, so rows cannot be
    ''' opened for editing.
    ''' </summary>
    Public Property ReadonlyMode As Boolean = False
    Public Property proj() As String
    Friend WriteOnly Property SetSpecialDiag_TYPE() As String
        Set(ByVal value As String)
            LC_Type = value

        End Set
    End Property

    ''' <summary>
    ''' Sets up the database access globals and the list columns before loaddata runs. Columns 6
    ''' (group) and 8 (reference total) are given width 0, so they hold data without being visible.
    ''' </summary>
    Private Sub frmCalculateSpecialDiag_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Key filtering comes from the shared CustomEvent handler and is attached at run time,
            ' not through a Handles clause.
            AddHandler txtServiceCode.KeyPress, AddressOf CustomEvent.txtAlphaNumeric_KeyPress
            Dim Lc_DS_ServiceMap As Data.DataSet = Nothing
            Dim Lc_Str_ListCol() As String = Nothing
            ' Keeps the pop-up lookup grid drawn above the entry controls it overlaps.
            dvgDisplayServiceDetail.BringToFront()
            clsDataAccess.Lc_DataAcc.TypeDB = WinApp_DBType
            WinApp_StatusType = "StandAlone"
            clsDataAccess.G_DBPathName = WinApp_DBPath
            With lsvServiceDetailList
                .Columns.Add("รหัส", 80, HorizontalAlignment.Left)
                .Columns.Add("รายการ", 300, HorizontalAlignment.Left)
                .Columns.Add("หน่วย", 50, HorizontalAlignment.Left)
                .Columns.Add("ราคากลาง", 80, HorizontalAlignment.Left)
                .Columns.Add("จำนวน", 50, HorizontalAlignment.Left)
                .Columns.Add("ขอเบิก", 80, HorizontalAlignment.Left)
                .Columns.Add("", 0, HorizontalAlignment.Left)
                .Columns.Add("ส่วนเกิน", 80, HorizontalAlignment.Left)
                .Columns.Add("พึงเบิกได้", 0, HorizontalAlignment.Left)
                .View = View.Details
                .GridLines = True
            End With
            loaddata()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after Load has filled the list. Close stays enabled in read-only mode, and closing
    ''' still runs updateServiceitem on the unchanged rows.
    ''' </summary>
    Private Sub form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If ReadonlyMode Then
            txtServiceCode.ReadOnly = True
            cmdAdd_Service.Enabled = False
            cmdDel_Service.Enabled = False
            cmdCancel.Enabled = False
            cmdClose.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Items are cloned because a ListViewItem can belong to only one ListView. Adding the shared
    ''' instances directly would fail, and edits would also reach the shared array before Close.
    ''' </summary>
    Sub loaddata()
        If EclaimModule.lviServiceDetail IsNot Nothing Then
            For Each Lc_item As ListViewItem In EclaimModule.lviServiceDetail
                lsvServiceDetailList.Items.Add(Lc_item.Clone)
            Next
            ' Fills the total boxes for the rows that were just loaded.
            Call Cal_Service()
        End If
    End Sub
    ''' <summary>
    ''' Writes back before closing. If updateServiceitem throws, the error is shown and the form
    ''' stays open.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Call updateServiceitem()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds every per-group total first, then writes the dialog's rows back to the shared list.
    ''' All twenty Reg fields are always overwritten, so a group with no rows becomes 0.
    ''' </summary>
    Sub updateServiceitem()
        '*********** การแบ่งกลุ่มตรวจวินิจฉัย 27/10/2010 *************
        Dim v05_AMT As Double = 0
        Dim v06_AMT As Double = 0
        Dim v07_AMT As Double = 0
        Dim v08_AMT As Double = 0
        Dim v09_AMT As Double = 0
        Dim v10_AMT As Double = 0
        Dim v11_AMT As Double = 0
        Dim v12_AMT As Double = 0
        Dim v13_AMT As Double = 0
        Dim v14_AMT As Double = 0
        '*********** ค่าส่วนต่าง ยอดขอเบิก
        Dim v05_TOTCOPAY As Double = 0
        Dim v06_TOTCOPAY As Double = 0
        Dim v07_TOTCOPAY As Double = 0
        Dim v08_TOTCOPAY As Double = 0
        Dim v09_TOTCOPAY As Double = 0
        Dim v10_TOTCOPAY As Double = 0
        Dim v11_TOTCOPAY As Double = 0
        Dim v12_TOTCOPAY As Double = 0
        Dim v13_TOTCOPAY As Double = 0
        Dim v14_TOTCOPAY As Double = 0
        '************************************การแบ่งกลุ่มตรวจวินิจฉัย
        If lsvServiceDetailList.Items.Count <> 0 Then
            For Each Litem As ListViewItem In lsvServiceDetailList.Items
                ' Subitem 6 is the hidden group column. Rows whose group is outside "5" to "14"
                ' add to no total but are still copied back. For example, two group "7" rows with
                ' claims 100 and 250 and excess 0 and 50 give SEV07 = 350 and SEV07U = 50.
                Dim strGroup As String = Litem.SubItems(6).Text
                Select Case strGroup
                    Case "5"
                        v05_AMT += CDbl(Litem.SubItems(5).Text)
                        v05_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "6"
                        v06_AMT += CDbl(Litem.SubItems(5).Text)
                        v06_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "7"
                        v07_AMT += CDbl(Litem.SubItems(5).Text)
                        v07_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "8"
                        v08_AMT += CDbl(Litem.SubItems(5).Text)
                        v08_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "9"
                        v09_AMT += CDbl(Litem.SubItems(5).Text)
                        v09_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "10"
                        v10_AMT += CDbl(Litem.SubItems(5).Text)
                        v10_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "11"
                        v11_AMT += CDbl(Litem.SubItems(5).Text)
                        v11_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "12"
                        v12_AMT += CDbl(Litem.SubItems(5).Text)
                        v12_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "13"
                        v13_AMT += CDbl(Litem.SubItems(5).Text)
                        v13_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                    Case "14"
                        v14_AMT += CDbl(Litem.SubItems(5).Text)
                        v14_TOTCOPAY += CDbl(Litem.SubItems(7).Text)
                End Select
            Next
        End If

        Reg.SEV05 = v05_AMT
        Reg.SEV06 = v06_AMT
        Reg.SEV07 = v07_AMT
        Reg.SEV08 = v08_AMT
        Reg.SEV09 = v09_AMT
        Reg.SEV10 = v10_AMT
        Reg.SEV11 = v11_AMT
        Reg.SEV12 = v12_AMT
        Reg.SEV13 = v13_AMT
        Reg.SEV14 = v14_AMT
        '*************************************ส่วนเกิน
        Reg.SEV05U = v05_TOTCOPAY
        Reg.SEV06U = v06_TOTCOPAY
        Reg.SEV07U = v07_TOTCOPAY
        Reg.SEV08U = v08_TOTCOPAY
        Reg.SEV09U = v09_TOTCOPAY
        Reg.SEV10U = v10_TOTCOPAY
        Reg.SEV11U = v11_TOTCOPAY
        Reg.SEV12U = v12_TOTCOPAY
        Reg.SEV13U = v13_TOTCOPAY
        Reg.SEV14U = v14_TOTCOPAY
        ' An empty list clears the shared array rather than leaving a zero-length one. loaddata
        ' treats Nothing as having nothing to load.
        If lsvServiceDetailList.Items.Count = 0 Then
            EclaimModule.lviServiceDetail = Nothing
        Else
            ' The shared array is resized to the exact row count and replaced by the current rows,
            ' which drops rows deleted in this dialog.
            ReDim EclaimModule.lviServiceDetail(lsvServiceDetailList.Items.Count - 1)
            lsvServiceDetailList.Items.CopyTo(EclaimModule.lviServiceDetail, 0)
        End If
    End Sub

    Private Sub txtServiceCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtServiceCode.TextChanged
        Try
            Dim LC_Dt_Table As DataTable = Nothing
            If Lc_checkClear = False Then
                dvgDisplayServiceDetail.Visible = False
                Exit Sub
            End If
            ' The name is cleared on every accepted change, so a name only survives when it is set
            ' after the code. selectItem and the double-click handler both rely on this order.
            txtServiceName.Text = ""
            If txtServiceCode.Text = "" Then
                txtServiceName.Text = ""
                dvgDisplayServiceDetail.DataSource = Nothing
                dvgDisplayServiceDetail.Visible = False
                Exit Sub
            End If
            LC_Dt_Table = New Data.DataTable
            ' The code is trimmed before the query, but the raw text is what gets stored in the
            ' list row.
            LC_Dt_Table = Lc_Business.FnTableSpecialDiag(txtServiceCode.Text.Trim, gdate)
            If LC_Dt_Table.Rows.Count <> 0 Then
                dvgDisplayServiceDetail.Visible = True
                With dvgDisplayServiceDetail
                    .DataSource = LC_Dt_Table
                    .ReadOnly = True
                    ' Grid columns are read by index in selectItem: 0 code, 1 name, 2 unit, 3
                    ' price, 5 group, 6 limit flag, 7 cancer flag. Width 0 hides the two flag
                    ' columns.
                    .Columns(0).Width = 80
                    .Columns(1).Width = 300
                    .Columns(2).Width = 50
                    .Columns(3).Width = 50
                    .Columns(4).Width = 50
                    .Columns(5).Width = 50
                    .Columns(6).Width = 0
                    .Columns(7).Width = 0
                End With
                dvgDisplayServiceDetail.Visible = True
            Else
                dvgDisplayServiceDetail.DataSource = Nothing
                dvgDisplayServiceDetail.Visible = False
            End If
            LC_Dt_Table.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter takes the grid's current row, or clears the code if the lookup found nothing. Down
    ''' moves focus into the grid so the arrow keys pick a row there.
    ''' </summary>
    Private Sub txtServiceCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtServiceCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If dvgDisplayServiceDetail.Rows.Count = 0 Then
                    dvgDisplayServiceDetail.Visible = False
                    txtServiceCode.Text = ""
                    txtServiceCode.Focus()
                    Exit Sub
                End If
                dvgDisplayServiceDetail.Focus()
                Dim nIndex As Integer = dvgDisplayServiceDetail.CurrentRow.Index
                If e.KeyCode = Keys.Enter Then
                    selectItem(nIndex)
                End If
                ' Runs after selectItem and overrides its focus: the quantity is reset and the
                ' cursor goes to the price box instead.
                txtService_QTY.Text = "0"
                txtService_Cost.Focus()
            End If
            If e.KeyCode = Keys.Down Then
                dvgDisplayServiceDetail.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a result row picks it the same way Enter does.
    ''' </summary>
    Private Sub dvgDisplayServiceOther_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayServiceDetail.CellDoubleClick
        Try
            selectItem(e.RowIndex)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub dvgDisplayServiceOther_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayServiceDetail.KeyDown
        Try
            ' The guard avoids reading CurrentRow when there are no rows.
            If dvgDisplayServiceDetail.Rows.Count = 0 Then Exit Sub
            Dim nIndex As Integer = dvgDisplayServiceDetail.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                selectItem(nIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub selectItem(ByVal index As Integer)
        ' The TextChanged lookup is suppressed while the code is set, so the grid keeps the picked
        ' row. The name is set after the code, and the grid is cleared and hidden afterwards.
        Dim strCode As String = dvgDisplayServiceDetail.Rows(index).Cells(0).Value.ToString
        Lc_checkClear = False
        txtServiceCode.Text = strCode
        Lc_checkClear = True
        txtServiceName.Text = dvgDisplayServiceDetail.Rows(index).Cells(1).Value.ToString
        txtService_Unit.Text = dvgDisplayServiceDetail.Rows(index).Cells(2).Value.ToString
        txtService_Cost.Text = dvgDisplayServiceDetail.Rows(index).Cells(3).Value.ToString
        diaggroup = dvgDisplayServiceDetail.Rows(index).Cells(5).Value.ToString
        limitcost = (dvgDisplayServiceDetail.Rows(index).Cells(6).Value.ToString = "1")
        ' The item picked before may have left its reference total. Only a price-limited item
        ' gets a new one, from its quantity.
        txtService_RATECOST.Text = "0.00"
        chk_cancer = dvgDisplayServiceDetail.Rows(index).Cells(7).Value.ToString

        dvgDisplayServiceDetail.DataSource = Nothing
        dvgDisplayServiceDetail.Hide()

        ' When the item is flagged and proj is "Y", the claim is fixed at 0 and the box is
        ' disabled. cmdAdd_Service then skips its zero-claim check.
        If chk_cancer = "Y" And proj = "Y" Then     ' ตรวจสอบ cancer ตามโครงการ
            txtService_TOTPAY1.Text = "0"
            txtService_TOTPAY1.Enabled = False
        Else
            txtService_TOTPAY1.Enabled = True
        End If

        ' Setting the quantity runs txtService_QTY_TextChanged, which zeroes the claim and excess.
        ' With a price limit, it also recomputes the reference total as 0 × price = 0.00.
        txtService_QTY.Text = "0"
        txtService_QTY.Focus()
        txtService_QTY.SelectAll()
    End Sub

    ''' <summary>
    ''' Any change to the quantity discards the claim and excess typed so far, so the claim has to
    ''' be entered after the quantity. Text that is not numeric makes CDbl throw, and the handler
    ''' stops there.
    ''' </summary>
    Private Sub txtService_QTY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtService_QTY.TextChanged
        Try
            txtService_TOTPAY1.Text = "0"
            txtService_TOTCOPAY.Text = "0"
            If limitcost Then
                ' Reference total = quantity × reference price. For example, quantity 2 at 150
                ' gives "300.00".
                txtService_RATECOST.Text = (CDbl(txtService_QTY.Text) * CDbl(txtService_Cost.Text)).ToString("#,##0.00")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When focus leaves the claim box, any amount above the reference total is moved into the
    ''' excess and the claim is capped. Codes ending in "999" keep their claim and excess as they
    ''' are.
    ''' </summary>
    Private Sub txtService_TOTPAY1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtService_TOTPAY1.Leave
        Try
            'รหัสที่ลงท้ายด้วย 999 ไม่คำนวณส่วนเกิน
            If txtServiceCode.Text.Substring(txtServiceCode.TextLength - 3, 3).Equals("999") = False Then
                Dim regis As String = txtService_RATECOST.Text
                Dim realAV As String = txtService_TOTPAY1.Text
                ' With a reference total of 300.00 and a claim of 450, the excess becomes 150.00
                ' and the claim is reset to 300.00. A claim of 300 or less sets the excess to 0.
                If limitcost AndAlso CDbl(realAV) > CDbl(regis) Then
                    txtService_TOTCOPAY.Text = (Math.Abs(CDbl(regis) - CDbl(realAV))).ToString("#,##0.00")
                    txtService_TOTPAY1.Text = txtService_RATECOST.Text
                Else
                    txtService_TOTCOPAY.Text = "0"
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order: an item is picked, the quantity is nonzero, a claim is given unless
    ''' the box is disabled, the claim is within four times quantity × price (which can be
    ''' overridden), and a duplicate code is confirmed. Only then is the row written.
    ''' </summary>
    Private Sub cmdAdd_Service_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd_Service.Click
        If txtServiceName.Text = "" Then
            MessageBox.Show("กรุณาเลือกรหัสรายการก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtServiceCode.Focus()
            Exit Sub
        End If
        If txtService_QTY.Text = "0" Or txtService_QTY.Text = "" Then
            MessageBox.Show("ระบุจำนวน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtService_QTY.Focus()
            Exit Sub
        End If
        If CastDec(txtService_TOTPAY1.Text) = 0 And txtService_TOTPAY1.Enabled Then
            MessageBox.Show("กรุณาระบุจำนวนเงินขอเบิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtService_TOTPAY1.SelectAll()
            txtService_TOTPAY1.Focus()
            Exit Sub
        End If
        If CDbl(txtService_Cost.Text) > 0 Then
            ' For example, quantity 2 at price 150 allows up to 1,200. A claim of 1,300 asks for
            ' confirmation, and No is the default answer. Items with a price of 0 skip this check.
            If CDbl(txtService_TOTPAY1.Text) > ((CDbl(txtService_QTY.Text) * CDbl(txtService_Cost.Text)) * 4) Then
                If MessageBox.Show("จำนวนที่ขอเบิกไม่ควรเกิน 4 เท่าของราคากลาง" & vbCrLf & _
                                "กด Yes เพื่อยืนยันการบันทึกข้อมูล" & vbCrLf & _
                                "กด No เพื่อกลับไปแก้ไขราคาที่ขอเบิก", "", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    txtService_TOTPAY1.SelectAll()
                    txtService_TOTPAY1.Focus()
                    Exit Sub
                End If
            End If
        End If
        'แถวใหม่ของ ListView
        Dim lviServiceOther_NewItem As ListViewItem
        'เก็บค่าแต่ละ SubItem
        Dim strNewSubItem_ServiceOtherList() As String = Nothing
        Dim nIndex As Integer
        Try
            ' Codes are compared as text against subitem 0. Answering Yes marks the matching row
            ' for overwrite, and No stops the add.
            For nIndex = 0 To lsvServiceDetailList.Items.Count - 1
                If lsvServiceDetailList.Items.Item(nIndex).SubItems(0).Text = txtServiceCode.Text Then
                    If MessageBox.Show("รายการทีคุณเลือกมีอยู่แล้ว " & _
                                    "การเพิ่มรายการ จะเป็นการแก้ไขข้อมูลเดิมที่บันทึกไว้ " & _
                                    "ต้องการดำเนินการต่อหรือไม่", "ตรวจสอบ", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        Lc_Edit = True
                        Lc_EditRow = nIndex
                    Else
                        txtServiceCode.Focus()
                        txtServiceCode.SelectAll()
                        Exit Sub
                    End If
                End If
            Next
            'New SubItems
            strNewSubItem_ServiceOtherList = New String() _
              {txtServiceCode.Text, _
               txtServiceName.Text, _
               txtService_Unit.Text, _
               txtService_Cost.Text, _
               txtService_QTY.Text, _
               txtService_TOTPAY1.Text, diaggroup, txtService_TOTCOPAY.Text, txtService_RATECOST.Text}
            'Add ListView
            If Lc_Edit Then
                lviServiceOther_NewItem = lsvServiceDetailList.Items.Item(Lc_EditRow)
                ' Overwriting in place keeps the row's position and selection.
                For nColIndex As Integer = 0 To strNewSubItem_ServiceOtherList.Length - 1
                    lviServiceOther_NewItem.SubItems(nColIndex).Text = strNewSubItem_ServiceOtherList(nColIndex)
                Next
                Lc_Edit = False
            Else
                lviServiceOther_NewItem = New ListViewItem(strNewSubItem_ServiceOtherList)
                lsvServiceDetailList.Items.Add(lviServiceOther_NewItem)
            End If
            txtServiceName.Text = ""
            ' Clearing the code hides the lookup grid through its TextChanged handler.
            txtServiceCode.Text = ""
            ' This reset fires txtService_QTY_TextChanged, which also zeroes the claim and excess
            ' boxes.
            txtService_QTY.Text = "0"
            txtService_TOTPAY1.Text = "0.00"
            txtService_Cost.Text = "0.00"
            txtService_Unit.Text = ""
            diaggroup = ""
            Cal_Service()
        Catch Ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selected items are removed from last to first, so the indexes of the items still to remove
    ''' stay valid while the collection shrinks.
    ''' </summary>
    Private Sub cmdDel_Service_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDel_Service.Click
        Try
            Dim nIndex As Integer
            For nIndex = lsvServiceDetailList.SelectedItems.Count - 1 To 0 Step -1
                Dim LC_listviewitemDelete As ListViewItem = lsvServiceDetailList.SelectedItems(nIndex)
                lsvServiceDetailList.Items.Remove(LC_listviewitemDelete)
            Next
            txtTotal_TOTPAY1.Text = "0.00"
            ' The pending edit is cancelled, so the next add appends instead of writing to a row
            ' index that may no longer exist.
            Lc_Edit = False
            Cal_Service()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads a row back into the entry boxes and marks it for overwrite by the next cmdAdd_Service.
    ''' </summary>
    Private Sub lsvServiceOtherList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lsvServiceDetailList.DoubleClick
        Try
            If ReadonlyMode = True Then Exit Sub
            If lsvServiceDetailList.SelectedItems.Count = 0 Then Exit Sub
            Dim lviServiceOther_SelectedItem As ListViewItem = lsvServiceDetailList.SelectedItems(0)
            ' Setting the code runs a lookup that shows the grid, so the grid is hidden right
            ' after. The name is set after the code because the lookup clears it.
            txtServiceCode.Text = lviServiceOther_SelectedItem.SubItems(0).Text
            dvgDisplayServiceDetail.Hide()
            ' Only the text after the first space is kept. "A B C" becomes "B C", and a name
            ' without a space is kept whole because IndexOf returns -1.
            txtServiceName.Text = lviServiceOther_SelectedItem.SubItems(1).Text.Substring(lviServiceOther_SelectedItem.SubItems(1).Text.IndexOf(" ") + 1)
            txtService_Unit.Text = lviServiceOther_SelectedItem.SubItems(2).Text
            txtService_Cost.Text = lviServiceOther_SelectedItem.SubItems(3).Text
            ' The quantity is set before the claim and excess because its TextChanged handler
            ' zeroes both.
            txtService_QTY.Text = lviServiceOther_SelectedItem.SubItems(4).Text
            txtService_TOTPAY1.Text = lviServiceOther_SelectedItem.SubItems(5).Text
            diaggroup = lviServiceOther_SelectedItem.SubItems(6).Text
            txtService_RATECOST.Text = lviServiceOther_SelectedItem.SubItems(8).Text
            txtService_TOTCOPAY.Text = lviServiceOther_SelectedItem.SubItems(7).Text
            ' A row is treated as price-limited when its stored reference total is nonzero.
            limitcost = (CDbl(txtService_RATECOST.Text) <> 0)
            txtTotal_TOTPAY1.Text = "0.00"
            Lc_Edit = True
            Lc_EditRow = lsvServiceDetailList.SelectedItems(0).Index
            Cal_Service()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes both totals from every row: claims from subitem 5 and excess from subitem 7. For
    ''' example, rows with claims 300 and 150.50 show "450.50".
    ''' </summary>
    Private Sub Cal_Service()
        Try
            Dim Totalsum As Decimal
            Dim Totalsum1 As Decimal
            For nIndex As Integer = 0 To lsvServiceDetailList.Items.Count - 1
                Dim lviServicelist As ListViewItem = lsvServiceDetailList.Items(nIndex)
                Totalsum += CastDec(lviServicelist.SubItems(5).Text)
                Totalsum1 += CastDec(lviServicelist.SubItems(7).Text)
            Next
            txtTotal_TOTPAY1.Text = Totalsum.ToString("#,##0.00")
            txtTotal_TOTCOPAY.Text = Totalsum1.ToString("#,##0.00")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes without updateServiceitem, so the shared rows and the Reg totals stay as they were
    ''' before the dialog opened.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
