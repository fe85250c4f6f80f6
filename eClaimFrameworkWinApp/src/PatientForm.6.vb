' Drives the entry of secondary diagnoses (ICD10) and procedures (ICDCM) on the patient form.
' Typing a code or doctor code asks Lc_Business for matching rows and shows them in a lookup grid.
' Picking a grid row by double-click, Enter or Tab copies the code into its text box, hides the
' grid and moves focus to the next field. The Add buttons validate the fields and append a row to
' a list view, whose columns the list double-click handlers read back into the fields for editing.
' The ICD10 list shares IsEdit and RowEdit across add, delete and double-click so an edited row is
' replaced in place, while a double-clicked ICDCM row is removed and must be added again.
Imports System.ComponentModel
Imports System.Resources
Imports _eClaim.Framework.Business.EnumManagement
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.Components

Partial Class PatientForm

    Inherits System.Windows.Forms.Form

#Region "Global Variable"

#End Region

    'txtDoctorCode_ICD10
    Private Sub txtDoctorCode_ICD10_TextChanged(sender As Object, e As EventArgs) Handles txtDoctorCode_ICD10_2.TextChanged
        ' Blank text or text rejected by IsValidSqlParam hides the grid without querying. Both
        ' sides of Or are evaluated, so IsValidSqlParam runs even on empty text.
        If txtDoctorCode_ICD10_2.Text = "" Or Not IsValidSqlParam(sender.Text) Then
            dvgDisplayDocterICD10_2.Visible = False
        Else
            Dim ds As DataSet = New DataSet
            ' Only the first table of the returned DataSet is used; no rows clears the binding and
            ' hides the grid.
            ds = Lc_Business.FntableDocter(txtDoctorCode_ICD10_2.Text, True)
            If ds.Tables(0).Rows.Count > 0 Then
                dvgDisplayDocterICD10_2.DataSource = ds.Tables(0)
                dvgDisplayDocterICD10_2.Visible = True
            Else
                dvgDisplayDocterICD10_2.DataSource = Nothing
                dvgDisplayDocterICD10_2.Visible = False
            End If
        End If
    End Sub

    Private Sub dvgDisplayDocter_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dvgDisplayDocterICD10_2.CellDoubleClick
        Try
            Dim r As Integer
            r = e.RowIndex
            ' The code is set before the grid is hidden because setting it raises TextChanged,
            ' which may re-query and show the grid again; the Hide after it wins.
            txtDoctorCode_ICD10_2.Text = dvgDisplayDocterICD10_2.Rows(r).Cells(0).Value.ToString
            dvgDisplayDocterICD10_2.Hide()
            DateICD10.Focus()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgDisplayDocter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dvgDisplayDocterICD10_2.KeyDown
        Try
            ' An empty grid has no CurrentRow, so the handler leaves before reading it.
            If dvgDisplayDocterICD10_2.RowCount = 0 Then Exit Sub
            Dim r As Integer
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                r = dvgDisplayDocterICD10_2.CurrentRow.Index
                txtDoctorCode_ICD10_2.Text = dvgDisplayDocterICD10_2.Rows(r).Cells(0).Value.ToString
                dvgDisplayDocterICD10_2.Hide()
                DateICD10.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgDisplayICD10_2_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dvgDisplayICD10_2.CellDoubleClick
        Try
            Dim i As Integer
            i = e.RowIndex
            ' Cell 0 holds the ICD10 code and cell 1 its name; a header double-click gives
            ' RowIndex -1, which throws and is swallowed, leaving the fields unchanged.
            txtICD10_2.Text = dvgDisplayICD10_2.Rows(i).Cells(0).Value.ToString
            txtNameICD10_2.Text = dvgDisplayICD10_2.Rows(i).Cells(1).Value.ToString
            dvgDisplayICD10_2.DataSource = Nothing
            dvgDisplayICD10_2.Hide()
            ' Focus moves to the type combo and opens its list, so the next step after picking a
            ' code is picking the diagnosis type.
            cboTypeICD.Focus()
            cboTypeICD.DroppedDown = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgDisplayICD10_2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dvgDisplayICD10_2.KeyDown
        Try
            If dvgDisplayICD10_2.Rows.Count = 0 Then Exit Sub
            ' The current row is read before the key test, so any key on an empty-safe grid still
            ' reaches this point but only Return or Tab acts.
            Dim i As Integer = dvgDisplayICD10_2.CurrentRow.Index
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                ' The name is read before the code is set, because setting the code re-filters
                ' this list.
                Dim Name As String = dvgDisplayICD10_2.Rows(i).Cells(1).Value.ToString
                txtICD10_2.Text = dvgDisplayICD10_2.Rows(i).Cells(0).Value.ToString
                txtNameICD10_2.Text = Name
                dvgDisplayICD10_2.DataSource = Nothing
                dvgDisplayICD10_2.Hide()
                cboTypeICD.Focus()
                cboTypeICD.DroppedDown = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: main diagnosis name, secondary name, secondary code differing from the
    ''' main code, no duplicate in the list, then doctor code when the main right is "S"; the first
    ''' failure shows a message and returns.
    ''' </summary>
    Private Sub cmdAdd_ICD101_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd_ICD101.Click
        Dim data As String() = Nothing
        Dim iIcd As Short = -1
        Try
            If txtNameICD10_1.Text = "" Then
                MessageBox.Show("กรุณากรอกข้อมูลการวินิจฉัยโรคหลัก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtICD10_1.Focus()
                Exit Sub
            End If
            If txtNameICD10_2.Text.Trim() = "" Then
                MessageBox.Show("กรุณากรอกข้อมูลการวินิจฉัยโรครอง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtICD10_2.Focus()
                Exit Sub
            End If

            'ตรวจสอบรหัสการวินิจฉัยโรครอง ไม่ให้เลือกซ้ำ
            If txtICD10_2.Text = txtICD10_1.Text Then '--2.0.0.1 ตรวจสอบหัตถการซ้ำกับการวินิจฉัยโรคหลัก
                MessageBox.Show("คุณเลือกรหัสวินิจฉัยโรครองซ้ำกับโรคหลัก กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtICD10_2.Focus()
                txtICD10_2.SelectAll()
                Exit Sub
            End If
            ' Codes are compared as exact text. Example: list rows 0 = A09 and 1 = J18 while
            ' editing row 1; saving J18 passes because row 1 is skipped, while saving A09 stops at
            ' row 0.
            For i_CountD10 As Integer = 0 To lsvICD101List.Items.Count - 1
                If IsEdit And i_CountD10 = RowEdit Then
                    '--ตรวจสอบถ้าเป็นแถวที่จะแก้ไข ให้ผ่านไปก่อน 
                    '--*ถ้ากดแก้ไขเปลี่ยนช่อง icd parameter แล้วกดที่เดิม  ก็จะเหมือนเป็นการเลือกซ้ำ แม้จะแก้ไขเสร็จแล้วก็ตาม 
                Else
                    If lsvICD101List.Items.Item(i_CountD10).SubItems(0).Text = txtICD10_2.Text Then
                        MessageBox.Show("คุณเลือกรหัสวินิจฉัยโรครองซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtICD10_2.Focus()
                        txtICD10_2.SelectAll()
                        Exit Sub
                    End If
                End If
            Next
            '2.0.1.2 Check upcc
            If cboMainInscl.Right_main = "S" And (txtDoctorCode_ICD10_2.Text.Trim() = "" Or Not isValidDoctorCode(txtDoctorCode_ICD10_2.Text.Trim())) Then
                MessageBox.Show("กรุณาบันทึกรหัสแพทย์ผู้รักษาในการวินิจฉัยโรครอง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' The date-time column is a 10-character date, a space and a 5-character time, the
            ' layout lsvICD101List_DoubleClick cuts apart; with no date both parts stay empty and
            ' the column is a single space.
            Dim sTime As String = ""
            Dim sDate As String = ""
            If DateICD10.IsNullDate = False Then
                sDate = DateICD10.Text
                sTime = ChkDate(txtTimeICD10.Text)
                ' When ChkDate hands back only the empty time mask, midnight is stored so the time
                ' part keeps five characters.
                If sTime = "  :" Then
                    sTime = "00:00"
                End If
            End If
            ' Column order is code, name, type, doctor code, date-time; lsvICD101List_DoubleClick
            ' reads the columns back by these indexes.
            data = New String() _
                       {txtICD10_2.Text.ToString _
                        , txtNameICD10_2.Text _
                        , cboTypeICD.SelectedItem.ToString _
                        , txtDoctorCode_ICD10_2.Text.ToString _
                        , sDate + " " + sTime _
                        }
            Dim lsvITEM As New ListViewItem(data)
            ' In edit mode the row at RowEdit is replaced at the same position and edit mode ends,
            ' so the next Add appends.
            If IsEdit Then
                lsvICD101List.Items.RemoveAt(RowEdit)
                lsvICD101List.Items.Insert(RowEdit, lsvITEM)
                IsEdit = False
            Else
                lsvICD101List.Items.Add(lsvITEM)
            End If
            ' Only the code and type are reset; the name, doctor, date and time fields keep their
            ' values.
            txtICD10_2.Text = ""
            cboTypeICD.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Selected items are gathered first and removed afterwards, since removing while walking
    ''' SelectedItems would shift that collection.
    ''' </summary>
    Private Sub cmdDel_ICD101_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDel_ICD101.Click
        Try
            Dim arr As New ArrayList
            Dim i As Integer
            For i = 0 To lsvICD101List.SelectedItems.Count - 1
                Dim it As ListViewItem = lsvICD101List.SelectedItems(i)
                arr.Add(it)
                ' Indexes are read before any removal. Deleting the edited row ends edit mode;
                ' each deleted row above it moves RowEdit up by one, e.g. editing row 3 and
                ' deleting rows 0 and 1 leaves RowEdit at 1.
                If it.Index = RowEdit Then
                    IsEdit = False
                ElseIf it.Index < RowEdit Then
                    RowEdit -= 1
                End If
            Next
            For i = 0 To arr.Count - 1
                lsvICD101List.Items.Remove(CType(arr(i), ListViewItem))
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first selected row into the entry fields and enters edit mode; with nothing
    ''' selected, SelectedItems(0) throws and IsEdit is left unchanged.
    ''' </summary>
    Private Sub lsvICD101List_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lsvICD101List.DoubleClick
        Dim lc_iTemp As Integer
        Try
            txtICD10_2.Text = lsvICD101List.SelectedItems.Item(0).SubItems(0).Text
            dvgDisplayICD10_2.Visible = False
            txtNameICD10_2.Text = lsvICD101List.SelectedItems.Item(0).SubItems(1).Text

            ' The type combo is matched by text; if no item matches, its current selection stays.
            For lc_iTemp = 0 To cboTypeICD.Items.Count - 1
                If cboTypeICD.Items.Item(lc_iTemp).ToString = lsvICD101List.SelectedItems.Item(0).SubItems(2).Text Then
                    cboTypeICD.SelectedIndex = lc_iTemp
                    Exit For
                End If
            Next
            txtDoctorCode_ICD10_2.Text = lsvICD101List.SelectedItems.Item(0).SubItems(3).Text
            ' A blank date-time column means no date was stored; otherwise characters 0–9 are the
            ' date and 11–15 the time.
            If lsvICD101List.SelectedItems.Item(0).SubItems(4).Text.Trim <> "" Then
                DateICD10.Text = lsvICD101List.SelectedItems.Item(0).SubItems(4).Text.Substring(0, 10)
                txtTimeICD10.Text = lsvICD101List.SelectedItems.Item(0).SubItems(4).Text.Substring(11, 5)
            End If
            ' RowEdit ends up as the last selected index in list order.
            For lc_iTemp = 0 To lsvICD101List.Items.Count - 1
                If lsvICD101List.Items(lc_iTemp).Selected = True Then
                    RowEdit = lc_iTemp
                End If
            Next
            IsEdit = True
        Catch ex As Exception
        End Try
    End Sub

#Region "ICDCM"
    ''' <summary>
    ''' Cell 1 is read first and the name assigned after the code, because setting txtICDCM raises
    ''' txtICDCM_TextChanged, which clears the name and rebinds this grid to a new query result.
    ''' </summary>
    Protected Sub selectProc(index As Integer)
        Try
            Dim lc_strICDCM As String = dvgDisplayICDCM.Rows(index).Cells(1).Value.ToString
            txtICDCM.Text = dvgDisplayICDCM.Rows(index).Cells(0).Value.ToString
            txtNameICDCM.Text = lc_strICDCM
            dvgDisplayICDCM.Visible = False
            txtICDCM_Exten.Text = ""
            txtICDCM_Exten.Focus()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtICDCM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtICDCM.KeyDown
        Try
            If e.KeyCode = Keys.Return Then
                ' With no suggestions and no resolved name, Enter abandons the code: it clears
                ' code and extension and jumps to the doctor code box.
                If dvgDisplayICDCM.Rows.Count = 0 And txtNameICDCM.Text = "" Then
                    txtDoctorCode_ICDCM.Focus()
                    dvgDisplayICDCM.Visible = False
                    txtICDCM.Text = ""
                    txtICDCM_Exten.Text = ""
                    Exit Sub
                End If
                dvgDisplayICDCM.Focus()
                ' If the grid is empty while a name is present, CurrentRow is Nothing and the
                ' exception is swallowed.
                Dim iRowIndex As Integer = dvgDisplayICDCM.CurrentRow.Index
                selectProc(iRowIndex)
            End If
            If e.KeyCode = Keys.Down Then
                ' Focus returns False when the grid cannot take focus, for example when hidden,
                ' and then Down skips to the extension box.
                If dvgDisplayICDCM.Focus() Then
                Else
                    txtICDCM_Exten.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtICDCM_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtICDCM.LostFocus
        ' Leaving the box to anything but the grid while suggestions show commits the grid's
        ' current row.
        If Not dvgDisplayICDCM.Focused And dvgDisplayICDCM.Visible Then
            selectProc(dvgDisplayICDCM.CurrentRow.Index)
        End If
    End Sub

    Private Sub txtICDCM_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtICDCM.TextChanged
        Dim ds As DataSet = Nothing
        Try
            ' Any edit clears the resolved name, so Add refuses a code that was typed but not
            ' picked from the grid.
            txtNameICDCM.Text = ""
            If (txtICDCM.Text = "") Then
                txtNameICDCM.Text = ""
                dvgDisplayICDCM.DataSource = Nothing
                dvgDisplayICDCM.Visible = False
                Exit Sub
            End If
            ds = New DataSet
            ' The trimmed text is sent to FnTableICDCM; matches fill a read-only grid with a
            ' 50-pixel code column, no matches hide it.
            ds = Lc_Business.FnTableICDCM(txtICDCM.Text.Trim)
            If ds.Tables(0).Rows.Count <> 0 Then
                dvgDisplayICDCM.Visible = True
                With dvgDisplayICDCM
                    .DataSource = ds.Tables(0)
                    .ReadOnly = True
                    .Columns(0).Width = 50
                End With
                dvgDisplayICDCM.Visible = True
            Else
                dvgDisplayICDCM.DataSource = Nothing
                dvgDisplayICDCM.Visible = False
            End If
            ds.Dispose()
            ds = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dvgDisplayICDCM_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dvgDisplayICDCM.CellDoubleClick
        ' A header double-click passes -1, which selectProc catches.
        selectProc(e.RowIndex)
    End Sub

    Private Sub dvgDisplayICDCM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dvgDisplayICDCM.KeyDown
        Try
            ' An empty grid has no CurrentRow, so the handler leaves first.
            If dvgDisplayICDCM.Rows.Count = 0 Then Exit Sub
            Dim i As Integer = dvgDisplayICDCM.CurrentRow.Index
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                selectProc(i)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtICDCM_Exten_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtICDCM_Exten.KeyDown
        Try
            ' Enter moves on to the doctor code; Backspace in an empty extension returns to the
            ' code box.
            If e.KeyCode = Keys.Return Then
                txtDoctorCode_ICDCM.Focus()
            Else
                If txtICDCM_Exten.Text = "" Then
                    If e.KeyCode = Keys.Back Then
                        txtICDCM.Focus()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtDoctorCode_ICDCM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtDoctorCode_ICDCM.KeyDown
        Try
            If e.KeyCode = Keys.Return Then
                If dvgDisplayDocterICDCM.Visible Then
                    ' Focus moves to the grid before the code is set, so
                    ' txtDoctorCode_ICDCM_TextChanged sees the box unfocused and does not re-query
                    ' or re-show the grid.
                    dvgDisplayDocterICDCM.Focus()
                    Dim iRowIndex As Integer = dvgDisplayDocterICDCM.CurrentRow.Index
                    txtDoctorCode_ICDCM.Text = dvgDisplayDocterICDCM.Rows(iRowIndex).Cells(0).Value.ToString
                    dvgDisplayDocterICDCM.Hide()
                End If
                ' Enter always moves to the procedure date, whether or not a grid row was taken.
                DateICDCM.Focus()
            ElseIf e.KeyCode = Keys.Down Then
                If dvgDisplayDocterICDCM.Focus() Then
                Else
                    DateICDCM.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtDoctorCode_ICDCM_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDoctorCode_ICDCM.LostFocus
        If Not dvgDisplayDocterICDCM.Focused And dvgDisplayDocterICDCM.Visible Then
            ' Reuses the grid's Enter handling with a synthetic Enter to commit the current row
            ' when focus leaves elsewhere.
            dvgDisplayDocterICDCM_KeyDown(dvgDisplayDocterICDCM, New KeyEventArgs(Keys.Enter))
        End If
    End Sub

    Private Sub txtDoctorCode_ICDCM_TextChanged(ByVal sender As System.Windows.Forms.TextBox, ByVal e As System.EventArgs) Handles txtDoctorCode_ICDCM.TextChanged
        ' Empty or rejected text hides the grid regardless of focus; a lookup runs only while the
        ' box is focused, so codes set by grid picks or list double-clicks do not reopen the grid.
        If txtDoctorCode_ICDCM.Text = "" Or Not IsValidSqlParam(sender.Text) Then
            dvgDisplayDocterICDCM.Hide()
        ElseIf txtDoctorCode_ICDCM.Focused Then
            Dim ds As DataSet = Lc_Business.FntableDocter(txtDoctorCode_ICDCM.Text, True)
            If ds.Tables(0).Rows.Count > 0 Then
                dvgDisplayDocterICDCM.DataSource = ds.Tables(0)
                dvgDisplayDocterICDCM.Show()
            Else
                dvgDisplayDocterICDCM.DataSource = Nothing
                dvgDisplayDocterICDCM.Hide()
            End If
        End If
    End Sub


    Private Sub dvgDisplayDocterICDCM_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dvgDisplayDocterICDCM.CellDoubleClick
        Try
            Dim r As Integer
            r = e.RowIndex
            txtDoctorCode_ICDCM.Text = dvgDisplayDocterICDCM.Rows(r).Cells(0).Value.ToString
            dvgDisplayDocterICDCM.Hide()
            DateICDCM.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' There is no empty-grid check here; a missing CurrentRow throws and is swallowed.
    ''' </summary>
    Private Sub dvgDisplayDocterICDCM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dvgDisplayDocterICDCM.KeyDown
        Try
            Dim r As Integer
            If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Tab) Then
                r = dvgDisplayDocterICDCM.CurrentRow.Index
                txtDoctorCode_ICDCM.Text = dvgDisplayDocterICDCM.Rows(r).Cells(0).Value.ToString
                dvgDisplayDocterICDCM.Hide()
                DateICDCM.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub DateICDCM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DateICDCM.KeyDown
        Try
            If e.KeyCode = Keys.Return Then
                ' Focus advances to the time only when checkDateProcedure accepts the date.
                If checkDateProcedure() Then
                    txtTimeICDCM.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtTimeICDCM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtTimeICDCM.KeyDown
        Try
            If e.KeyCode = Keys.Return Then
                ' FillZero rewrites the typed time before IsValidTime checks it; an invalid time
                ' is selected and focus stays.
                txtTimeICDCM.Text = FillZero(txtTimeICDCM.Text)
                If Not IsValidTime(txtTimeICDCM.Text) Then
                    txtTimeICDCM.SelectAll()
                    Exit Sub
                End If
                cmdAdd_ICDCM.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This body returns the default False, so date Enter in DateICDCM_KeyDown and
    ''' cmdAdd_ICDCM_Click never pass unless a derived form overrides it.
    ''' </summary>
    Public Overridable Function checkDateProcedure() As Boolean

    End Function

    Private Sub cmdAdd_ICDCM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd_ICDCM.Click
        Dim data As String() = Nothing
        Try
            If txtNameICDCM.Text = "" Then
                MessageBox.Show("กรุณาเลือกรหัสผ่าตัดหัตถการก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' An extension of exactly one character or containing "0" is refused; e.g. "12" passes
            ' while "1" and "10" fail, and an empty extension passes.
            If txtICDCM_Exten.Text.Length = 1 Or txtICDCM_Exten.Text.IndexOf("0") <> -1 Then
                MessageBox.Show("คุณกรอกรหัส Extension ผิดรูปแบบ กรุณาแก้ไข", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            '2.0.1.2 Check upcc
            If cboMainInscl.Right_main = "S" And (txtDoctorCode_ICDCM.Text.Trim() = "" Or Not isValidDoctorCode(txtDoctorCode_ICDCM.Text.Trim())) Then
                MessageBox.Show("กรุณาบันทึกรหัสแพทย์ผู้ทำการผ่าตัด", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim sCM As String
            Dim sDateTime As String

            If txtICDCM_Exten.Text = "" Then
                sCM = txtICDCM.Text
            Else
                ' Code and extension are joined with "+", which lsvICDCMList_DoubleClick splits
                ' back into the two boxes.
                sCM = txtICDCM.Text + "+" + txtICDCM_Exten.Text
            End If
            If DateICDCM.IsNullDate Then
                ' With no date the key is a single space, the same text stored in the date-time
                ' column when no date is given.
                sDateTime = " "
            Else
                sDateTime = DateICDCM.Text + " " + ChkDate(txtTimeICDCM.Text)
            End If
            'ตรวจสอบหัตถการหลัก แต่ละแถว
            For i_CountCM As Integer = 0 To lsvICDCMList.Items.Count - 1
                ' A duplicate needs both the same code-plus-extension and the same date-time, so
                ' one procedure can be listed at different times.
                If lsvICDCMList.Items.Item(i_CountCM).SubItems(0).Text = sCM And lsvICDCMList.Items.Item(i_CountCM).SubItems(3).Text = sDateTime Then
                    MessageBox.Show("คุณเลือกรหัสผ่าตัด/หัตถการ ซ้ำ กรุณาเลือกใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtICDCM.Focus()
                    txtICDCM.SelectAll()
                    Exit Sub
                End If
            Next
            ' The date check runs only after the field and duplicate checks pass.
            If Not checkDateProcedure() Then
                Exit Sub
            End If

            Dim sTimeInput As String
            ' The raw text is compared to the empty mask, and that case stores midnight.
            If txtTimeICDCM.Text = "  :" Then
                sTimeInput = "00:00"
            Else
                sTimeInput = ChkDate(txtTimeICDCM.Text)
            End If
            Dim sDate As String
            Dim sTime As String
            sDate = ""
            sTime = ""
            If Not DateICDCM.IsNullDate Then
                sDate = DateICDCM.Text
                sTime = sTimeInput
            End If
            ' Column order is code-with-extension, name, doctor code, date-time, as read back by
            ' lsvICDCMList_DoubleClick.
            data = New String() {sCM, txtNameICDCM.Text, txtDoctorCode_ICDCM.Text, sDate + " " + sTime}
            Dim lsvITEM As New ListViewItem(data)
            lsvICDCMList.Items.Add(lsvITEM)
            ' Clearing the code raises TextChanged, which hides the grid; doctor code, date and
            ' time stay for the next entry.
            txtICDCM.Text = ""
            txtNameICDCM.Text = ""
            txtICDCM_Exten.Text = ""
            txtICDCM_Exten.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdDel_ICDCM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDel_ICDCM.Click
        Try
            Dim arr As New ArrayList
            Dim i As Integer
            ' Items are gathered before removal so the SelectedItems collection is not altered
            ' mid-loop.
            For i = 0 To lsvICDCMList.SelectedItems.Count - 1
                Dim it As ListViewItem = lsvICDCMList.SelectedItems(i)
                arr.Add(it)
            Next
            For i = 0 To arr.Count - 1
                lsvICDCMList.Items.Remove(CType(arr(i), ListViewItem))
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads the row into the fields and removes it from the list; it returns only if Add is
    ''' pressed again.
    ''' </summary>
    Private Sub lsvICDCMList_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lsvICDCMList.DoubleClick
        Try
            If lsvICDCMList.SelectedItems.Count = 0 Then Exit Sub
            Dim itmIcdCm As String = lsvICDCMList.SelectedItems.Item(0).SubItems(0).Text()
            If itmIcdCm.IndexOf("+") <> -1 Then
                ' Setting the code raises TextChanged, which clears the name and may show the
                ' grid, so the grid is hidden and the name set afterwards.
                txtICDCM.Text = itmIcdCm.Split("+"c)(0)
                txtICDCM_Exten.Text = itmIcdCm.Split("+"c)(1)
            Else
                txtICDCM.Text = itmIcdCm
                txtICDCM_Exten.Text = ""
            End If
            dvgDisplayICDCM.Visible = False
            txtNameICDCM.Text = lsvICDCMList.SelectedItems.Item(0).SubItems(1).Text
            txtDoctorCode_ICDCM.Text = lsvICDCMList.SelectedItems.Item(0).SubItems(2).Text
            If lsvICDCMList.SelectedItems.Item(0).SubItems(3).Text.Trim <> "" Then
                DateICDCM.Text = lsvICDCMList.SelectedItems.Item(0).SubItems(3).Text.Substring(0, 10)
                ' The date is marked as entered so Add builds the date-time from it.
                DateICDCM.IsNullDate = False
                txtTimeICDCM.Text = lsvICDCMList.SelectedItems.Item(0).SubItems(3).Text.Substring(11, 5)
            End If
            lsvICDCMList.Items.Remove(lsvICDCMList.SelectedItems.Item(0))
        Catch ex As Exception
        End Try
    End Sub


#Region "Control"
    'Field ICD10

    'Field ICDCM
#End Region

End Class
