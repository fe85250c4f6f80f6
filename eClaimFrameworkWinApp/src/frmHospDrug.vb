''' <summary>
''' Maintains the hospital's own drug list: a code box with a popup grid (dvgDisplayDrug) finds
''' drugs through FnTableDrug, the Add button stores the chosen code in l_drug_hosp, and the lower
''' grid dgvDrug shows the stored list. Load points the data layer at the configured database and
''' needs a service-unit code before anything else runs. Typing in txtDrugID searches and fills the
''' popup, and Enter, Down, a double-click or Enter inside the popup copy one row into the detail
''' boxes. Every change to the stored list (add, delete, import) ends with refreshData so dgvDrug is
''' reloaded.
''' </summary>
Public Class frmHospDrug
    Dim Lc_checkClear As Boolean = True
    Dim Lc_Action As String

    Private Sub frmCalculateDrug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Keys typed into the code box go through the shared alphanumeric filter, so the
            ' search in TextChanged only sees text that filter lets through.
            AddHandler txtDrugID.KeyPress, AddressOf Common.CustomEvent.txtAlphaNumeric_KeyPress
            ' The popup grid overlaps other controls, so it is raised above them before it is ever
            ' shown.
            dvgDisplayDrug.BringToFront()

            Dim ds As DataSet = Nothing

            Dim aa As String() = Nothing

            ' The database type and path must be set before refreshData below reads from the
            ' database.
            DataAccess.clsDataAccess.Lc_DataAcc.TypeDB = ClsVariableShare.WinApp_DBType

            ClsVariableShare.WinApp_StatusType = "StandAlone"

            DataAccess.clsDataAccess.G_DBPathName = ClsVariableShare.WinApp_DBPath

            ' Without a service-unit code the form closes, the configuration dialog opens modally
            ' and refreshData is skipped. The Add button later takes the first five characters of
            ' this code.
            If ClsVariableShare.Win_HCODE = "" Then
                MessageBox.Show("กรุณาตั้งค่าหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Close()
                Dim frm As New frmConfigHmain
                frm.ShowDialog()
                Exit Sub
            End If

            refreshData()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtDrugID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDrugID.KeyDown
        Try
            iskeyup = False
            ' Enter with an empty popup hides it and clears the typed code, which through
            ' TextChanged also clears the name.
            If e.KeyCode = Keys.Enter Then
                If dvgDisplayDrug.Rows.Count = 0 Then
                    dvgDisplayDrug.Visible = False
                    txtDrugID.Text = ""
                    Exit Sub
                End If

                Dim Lc_row_index As Integer
                Lc_row_index = dvgDisplayDrug.CurrentRow.Index
                If e.KeyCode = Keys.Enter Then
                    Lc_checkClear = False
                    ' Setting the code fires TextChanged, which clears txtDrugName. That is why
                    ' the name is set after the code. Popup columns are 0 code, 1 name, 5
                    ' strength, 6 form, 7 unit and 8 price.
                    txtDrugID.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(0).Value.ToString
                    txtDrugName.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(1).Value.ToString
                    txtDrug_Unit.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(7).Value.ToString
                    txtDrug_Dosageform.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(6).Value.ToString
                    txtDrug_Strength.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(5).Value.ToString
                    Dim str As String = dvgDisplayDrug.Rows(Lc_row_index).Cells(8).Value.ToString
                    str = IIf(str = "", "0.00", str)
                    txtDrug_RateCost.Text = Convert.ToDouble(str).ToString("#,#0.00")
                    dvgDisplayDrug.Visible = False
                    Lc_checkClear = True
                End If
            End If
            ' Down with an empty box loads FnTableDrug with an empty filter into the popup. With
            ' text present the popup already holds the matches from TextChanged, so only focus
            ' moves and the arrow keys can walk its rows.
            If e.KeyCode = Keys.Down Then
                If txtDrugID.Text = "" Then
                    Dim ds As New DataSet
                    ds = Business.ClsBusiness.Lc_Business.FnTableDrug("", "Code")
                    dvgDisplayDrug.DataSource = ds.Tables(0)
                    dvgDisplayDrug.ReadOnly = True
                    dvgDisplayDrug.Columns(0).Width = 160
                    dvgDisplayDrug.Columns(1).Width = 150
                    dvgDisplayDrug.Columns(2).Width = 80
                    dvgDisplayDrug.Show()
                    dvgDisplayDrug.Focus()
                Else
                    dvgDisplayDrug.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Dim iskeyup As Boolean
    Private Sub txtDrugID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDrugID.KeyUp
        iskeyup = True
    End Sub

    Private Sub txtDrugID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDrugID.TextChanged
        Try
            Dim ds As DataSet = Nothing
            ' When the popup has focus, the text was set by picking a row there, so the search and
            ' the clearing of the name are skipped. Otherwise the name just picked would be wiped.
            If dvgDisplayDrug.Focused Then Return
            ' Because every typed change clears the name, txtDrugName only holds a value after a
            ' row is picked, which is what the Add button checks.
            txtDrugName.Text = ""
            If txtDrugID.Text = "" Then
                dvgDisplayDrug.DataSource = Nothing
                dvgDisplayDrug.Visible = False
                Return
            End If
            ds = New DataSet
            ' The trimmed code is the filter, and the result is read from the table named Table1.
            ds = Business.ClsBusiness.Lc_Business.FnTableDrug(txtDrugID.Text.Trim, "")
            If ds.Tables("Table1").Rows.Count <> 0 Then
                Dim Lc_row As Integer = 0
                ' Removes a fixed word from every companyname value before binding, so the popup
                ' shows shorter company names.
                For Lc_row = 0 To (ds.Tables(0).Rows.Count - 1)
                    ds.Tables(0).Rows(Lc_row)("companyname") = ds.Tables(0).Rows(Lc_row)("companyname").ToString.Replace("บริษัท", "")
                Next
                dvgDisplayDrug.Visible = True
                With dvgDisplayDrug
                    .DataSource = ds.Tables("Table1")
                    .ReadOnly = True
                    .Columns(0).Width = 140
                    .Columns(1).Width = 150
                    ' Column 7, the unit, is hidden but is still read when a row is picked.
                    .Columns(2).Visible = False
                    .Columns(3).Width = 180
                    .Columns(4).Width = 80
                    .Columns(5).Width = 60
                    .Columns(6).Width = 50
                    .Columns(7).Visible = False
                End With
                dvgDisplayDrug.Visible = True
            Else
                dvgDisplayDrug.DataSource = Nothing
                dvgDisplayDrug.Visible = False
            End If
            ds.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgDisplayDrug_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayDrug.CellDoubleClick
        Try
            ' A double-click on the header row gives RowIndex -1, the row lookup throws and the
            ' empty Catch ignores it, leaving the boxes unchanged.
            txtDrugID.Text = dvgDisplayDrug.Rows(e.RowIndex).Cells(0).Value.ToString
            txtDrugName.Text = dvgDisplayDrug.Rows(e.RowIndex).Cells(1).Value.ToString
            txtDrug_Unit.Text = dvgDisplayDrug.Rows(e.RowIndex).Cells(7).Value.ToString
            txtDrug_Dosageform.Text = dvgDisplayDrug.Rows(e.RowIndex).Cells(6).Value.ToString
            txtDrug_Strength.Text = dvgDisplayDrug.Rows(e.RowIndex).Cells(5).Value.ToString
            Dim str As String = dvgDisplayDrug.Rows(e.RowIndex).Cells(8).Value.ToString
            str = IIf(str = "", "0.00", str)
            txtDrug_RateCost.Text = Convert.ToDouble(str).ToString("#,#0.00")
            ' Unbinding empties the popup, so a later Enter in the code box finds no rows and only
            ' hides it.
            dvgDisplayDrug.DataSource = Nothing
            dvgDisplayDrug.Hide()
            dvgDisplayDrug.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgDisplayDrug_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayDrug.KeyDown
        Try
            ' An empty popup has no current row, so the method returns before CurrentRow is used.
            If dvgDisplayDrug.Rows.Count = 0 Then Exit Sub
            Dim Lc_row_index As Integer = dvgDisplayDrug.CurrentRow.Index
            If e.KeyCode = Keys.Enter Then
                txtDrugID.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(0).Value.ToString
                ' On this path the name also has the fixed company word removed, unlike the two
                ' other pick paths.
                txtDrugName.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(1).Value.ToString.Replace("บริษัท", "")
                txtDrug_Unit.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(7).Value.ToString
                txtDrug_Dosageform.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(6).Value.ToString
                txtDrug_Strength.Text = dvgDisplayDrug.Rows(Lc_row_index).Cells(5).Value.ToString
                Dim str As String = dvgDisplayDrug.Rows(Lc_row_index).Cells(8).Value.ToString
                str = IIf(str = "", "0.00", str)
                txtDrug_RateCost.Text = Convert.ToDouble(str).ToString("#,#0.00")
                dvgDisplayDrug.DataSource = Nothing
                dvgDisplayDrug.Hide()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmdAdd_INSTRUMENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd_INSTRUMENT.Click
        Try
            If txtDrugName.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสรายการก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                txtDrugID.Focus()
                Exit Sub
            End If

            ' The typed code is looked up in l_drug_hosp by didstd, with single quotes doubled so
            ' they stay inside the SQL literal. An existing row stops the add, so each code is
            ' stored at most once.
            If Business.ClsBusiness.Lc_Business.ExecuteQuery(String.Format("select * from l_drug_hosp where didstd = '{0}'", txtDrugID.Text.Replace("'", "''"))).Rows.Count > 0 Then
                MessageBox.Show("รายการนี้มีข้อมูลแล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Exit Sub
            Else
                ' Substring(0, 5) throws when the service-unit code is shorter than five
                ' characters. The empty Catch then drops the insert without a message.
                BusinessEntity.clsBusinessEntity.Lc_BusinessEntity.InstTables_L_Drug_Hosp(ClsVariableShare.Win_HCODE.Substring(0, 5), txtDrugID.Text)
            End If

            refreshData()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reloads dgvDrug from FnTableDrug2 with an empty filter. Load, Add, Delete and Import all
    ''' call this so the grid matches the stored list.
    ''' </summary>
    Private Sub refreshData()
        Dim ds As DataSet
        ds = Business.ClsBusiness.Lc_Business.FnTableDrug2("", "Code")
        dgvDrug.DataSource = ds.Tables(0)
        dgvDrug.Refresh()
    End Sub

    Private Sub cmdDel_INSTRUMENT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel_INSTRUMENT.Click
        If dgvDrug.SelectedRows.Count = 0 Then Return

        ' Despite its name, this variable holds the value of cell 0 of the first selected row,
        ' which is the key passed to the delete. There is no Try here, so an error from the delete
        ' reaches the caller.
        Dim Lc_row_index As String = CStr(dgvDrug.SelectedRows(0).Cells(0).Value)

        BusinessEntity.clsBusinessEntity.Lc_BusinessEntity.DelTables_L_Drug_Hosp(Lc_row_index)

        refreshData()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub btnDrugSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrugSearch.Click

    End Sub


    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Dim frm As New frmHospDrugImport
        frm.ShowDialog()
        ' The import dialog is modal, so the list reloads only after it closes and any imported
        ' rows then appear in dgvDrug.
        refreshData()
    End Sub
End Class
