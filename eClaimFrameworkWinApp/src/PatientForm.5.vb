' Type-ahead pickers on the patient form fill in the main, receiving and referral hospital, the
' principal and second diagnosis codes, and the attending doctor codes. Each picker pairs a text
' box with a hidden grid. The box's TextChanged runs a query or a DataView filter and shows the
' grid when rows match. Enter, Down or leaving the box, or Enter, Tab or a double-click in the
' grid, copies the chosen row's code and name back and hides the grid. Focus then moves along the
' entry chain. The diagnosis pickers filter the shared view Lc_ICD10DV, and the main-hospital pick
' is checked against Lc_HCodeName.
Imports System.Data
Imports System.Data.SqlClient
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business

Partial Public Class PatientForm
    Inherits System.Windows.Forms.Form

#Region "HMain"

    ''' <summary>
    ''' Enter or Tab in the main-hospital list commits the highlighted row. An empty grid returns
    ''' first because it has no current row to read.
    ''' </summary>
    Private Sub dvgDisplayHmain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayHmain.KeyDown
        Try
            If dvgDisplayHmain.Rows.Count = 0 Then Return
            Dim intSelectedRows As Integer = dvgDisplayHmain.CurrentRow.Index
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                selectHmain(intSelectedRows)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen row into four boxes. Cell 0 is the code, 1 the name, 2 the province and 3
    ''' the zone.
    ''' </summary>
    Protected Sub selectHmain(ByVal index As Integer)
        Try
            ' Every cell is read before txtHmain.Text changes, so the values come from the row the
            ' user picked even if a handler on that box rebinds the grid.
            Dim Name As String = dvgDisplayHmain.Rows(index).Cells(1).Value.ToString()

            Dim Province = dvgDisplayHmain.Rows(index).Cells(2).Value.ToString()
            Dim Zone = dvgDisplayHmain.Rows(index).Cells(3).Value.ToString()
            txtHmain.Text = dvgDisplayHmain.Rows(index).Cells(0).Value.ToString()
            txtHmainName.Text = Name
            txtProvinceHmain.Text = Province
            txtHmainZone.Text = Zone
            ' Unbinding and hiding leaves the grid empty until the next search binds fresh rows.
            Me.dvgDisplayHmain.DataSource = Nothing
            Me.dvgDisplayHmain.Hide()
            ' This runs only when the chosen code is a prefix of Lc_HCodeName. A Yes answer moves
            ' on. A No answer returns focus to txtHmain so the code can be changed.
            If txtHmain.Enabled And Lc_HCodeName.StartsWith(txtHmain.Text.Trim) Then
                If MessageBox.Show("หน่วยบริการหลักตรงกับหน่วยบริการที่รับรักษา ท่านต้องการยืนยันข้อมูลหรือไม่", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    SelectNextControl(txtHmain)
                Else : txtHmain.Focus()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "HMain Receiver"

    ''' <summary>
    ''' Enter has three cases. With no suggestions and no name, the code is discarded. With no
    ''' suggestions but a name already filled, the earlier pick is kept. With suggestions, the
    ''' highlighted row is committed.
    ''' </summary>
    Private Sub txtHmainRece_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHmainRece.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' A name is only present after a row was chosen, because every edit clears it. For
                ' example, typing a code that matches nothing leaves the name empty, so Enter
                ' blanks the code. Blanking it runs TextChanged, which also hides and unbinds the
                ' grid.
                If dvgDisplayHmainRece.Rows.Count = 0 And txtHmainNameRece.Text = "" Then
                    SelectNextControl(sender)
                    Me.dvgDisplayHmainRece.Visible = False
                    Me.txtHmainRece.Text = ""
                    Return
                End If
                ' The grid is empty but the name is filled, so the code was picked earlier and not
                ' edited since. It is kept as is.
                If dvgDisplayHmainRece.Rows.Count = 0 Then
                    SelectNextControl(sender)
                    Return
                End If
                Me.dvgDisplayHmainRece.Focus()
                ' CurrentRow is the row highlighted in the grid. The first match is highlighted
                ' unless the user moved the selection.
                Dim index As Integer = dvgDisplayHmainRece.CurrentRow.Index
                selectHmainRece(index)
            End If
            If e.KeyCode = Keys.Down Then
                ' Focus() returns False when the grid cannot take focus, for example while it is
                ' hidden. Down then moves on to the next control instead of into the list.
                If Not Me.dvgDisplayHmainRece.Focus Then
                    SelectNextControl(sender)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box while the list is open and focus did not go into the grid commits the
    ''' highlighted row. Tabbing away after typing therefore still picks a match.
    ''' </summary>
    Private Sub txtHmainRece_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHmainRece.LostFocus
        If Not dvgDisplayHmainRece.Focused And dvgDisplayHmainRece.Visible Then
            selectHmainRece(dvgDisplayHmainRece.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Every edit clears the name first. A non-empty name therefore always means a row was chosen
    ''' and the code has not changed since.
    ''' </summary>
    Private Sub txtHmainRece_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHmainRece.TextChanged
        Try
            txtHmainNameRece.Text = ""
            If txtHmainRece.Text = "" Then
                Me.txtHmainNameRece.Text = ""
                Me.dvgDisplayHmainRece.DataSource = Nothing
                Me.dvgDisplayHmainRece.Visible = False
                Return
            End If

            Dim DT As DataTable
            ' Looks up hospitals with the trimmed text. selectHmainRece reads column 0 as the code
            ' and column 1 as the name from this result.
            DT = ClsBusiness.Lc_Business.FnTableHospital(txtHmainRece.Text.Trim)
            ' The row count converts to Boolean, so any non-zero count shows the list and zero
            ' hides it.
            If DT.Rows.Count Then
                With dvgDisplayHmainRece
                    .DataSource = DT
                    .ReadOnly = True

                    .Columns(0).Width = 60

                End With
                Me.dvgDisplayHmainRece.Visible = True
            Else
                Me.dvgDisplayHmainRece.DataSource = Nothing
                Me.dvgDisplayHmainRece.Visible = False
            End If

            DT.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a header gives RowIndex -1. selectHmainRece then fails to read a row, and
    ''' its Catch leaves the form unchanged.
    ''' </summary>
    Private Sub dvgDisplayHmainRece_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayHmainRece.CellDoubleClick
        selectHmainRece(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Same Enter and Tab commit as the main-hospital grid, but for the receiving-hospital list.
    ''' </summary>
    Private Sub dvgDisplayHmainRece_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayHmainRece.KeyDown
        Try
            If dvgDisplayHmainRece.Rows.Count = 0 Then Return
            Dim intSelectedRows As Integer = dvgDisplayHmainRece.CurrentRow.Index
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                selectHmainRece(intSelectedRows)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Commits a receiving-hospital row and moves focus on from txtHmainRece.
    ''' </summary>
    Protected Sub selectHmainRece(ByVal index As Integer)
        Try
            ' The name must be read before the code is written. Setting txtHmainRece.Text runs
            ' txtHmainRece_TextChanged, which clears the name box and rebinds the grid to a new
            ' query result.
            Dim Name As String = dvgDisplayHmainRece.Rows(index).Cells(1).Value.ToString()
            txtHmainRece.Text = dvgDisplayHmainRece.Rows(index).Cells(0).Value.ToString()
            ' The name is set after the code for the same reason: the TextChanged raised by the
            ' code assignment would otherwise blank it.
            txtHmainNameRece.Text = Name
            ' The TextChanged raised above may have re-shown the grid with new matches. Unbinding
            ' and hiding here closes it again.
            Me.dvgDisplayHmainRece.DataSource = Nothing
            Me.dvgDisplayHmainRece.Hide()
            SelectNextControl(txtHmainRece)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "HMain refer"

    ''' <summary>
    ''' Referral-hospital counterpart of txtHmainRece_KeyDown, with the same three Enter cases and
    ''' the same Down behaviour.
    ''' </summary>
    Private Sub txtHmainRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHmainRef.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If dvgDisplayHmainRef.Rows.Count = 0 And txtHmainNameRef.Text = "" Then
                    SelectNextControl(sender)
                    Me.dvgDisplayHmainRef.Visible = False
                    Me.txtHmainRef.Text = ""
                    Return
                End If
                If dvgDisplayHmainRef.Rows.Count = 0 Then
                    SelectNextControl(sender)
                    Return
                End If
                Me.dvgDisplayHmainRef.Focus()
                Dim index As Integer = dvgDisplayHmainRef.CurrentRow.Index
                selectHmainRef(index)
            End If
            If e.KeyCode = Keys.Down Then
                If Not Me.dvgDisplayHmainRef.Focus Then
                    SelectNextControl(sender)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Commits the highlighted referral row when focus leaves the box for anything other than the
    ''' open list.
    ''' </summary>
    Private Sub txtHmainRef_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHmainRef.LostFocus
        If Not dvgDisplayHmainRef.Focused And dvgDisplayHmainRef.Visible Then
            selectHmainRef(dvgDisplayHmainRef.CurrentRow.Index)
        End If
    End Sub

    ''' <summary>
    ''' Works like txtHmainRece_TextChanged, but leaves column widths at their defaults.
    ''' </summary>
    Private Sub txtHmainRef_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHmainRef.TextChanged
        Try
            txtHmainNameRef.Text = ""
            If txtHmainRef.Text = "" Then
                Me.txtHmainNameRef.Text = ""
                Me.dvgDisplayHmainRef.DataSource = Nothing
                Me.dvgDisplayHmainRef.Visible = False
                Return
            End If

            Dim DT As DataTable
            DT = ClsBusiness.Lc_Business.FnTableHospital(txtHmainRef.Text.Trim)
            If DT.Rows.Count Then
                With dvgDisplayHmainRef
                    .DataSource = DT
                    .ReadOnly = True
                End With
                Me.dvgDisplayHmainRef.Visible = True
            Else
                Me.dvgDisplayHmainRef.DataSource = Nothing
                Me.dvgDisplayHmainRef.Visible = False
            End If

            DT.Dispose()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub dvgDisplayHmainRef_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayHmainRef.CellDoubleClick
        selectHmainRef(e.RowIndex)
    End Sub

    Private Sub dvgDisplayHmainRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayHmainRef.KeyDown
        Try
            If dvgDisplayHmainRef.Rows.Count = 0 Then Return
            Dim intSelectedRows As Integer = dvgDisplayHmainRef.CurrentRow.Index
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                selectHmainRef(intSelectedRows)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same order as selectHmainRece: read the name, write the code (which re-runs the search),
    ''' write the name, then unbind and hide.
    ''' </summary>
    Protected Sub selectHmainRef(ByVal index As Integer)
        Try
            Dim Name As String = dvgDisplayHmainRef.Rows(index).Cells(1).Value.ToString()
            txtHmainRef.Text = dvgDisplayHmainRef.Rows(index).Cells(0).Value.ToString()
            txtHmainNameRef.Text = Name
            Me.dvgDisplayHmainRef.DataSource = Nothing
            Me.dvgDisplayHmainRef.Hide()
            SelectNextControl(txtHmainRef)
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "PDX detail"


    ''' <summary>
    ''' Commits a principal diagnosis and jumps straight to its doctor code box. The grid is only
    ''' hidden, not unbound, because its source is the shared view Lc_ICD10DV.
    ''' </summary>
    Protected Sub selectPDX(ByVal index As Integer)
        Try
            ' The name is read first because writing txtICD10_1.Text refilters Lc_ICD10DV. That
            ' changes which rows the grid shows.
            Dim Name As String = dvgDisplayICD10_1.Rows(index).Cells(1).Value.ToString()
            txtICD10_1.Text = dvgDisplayICD10_1.Rows(index).Cells(0).Value.ToString()
            txtNameICD10_1.Text = Name
            ' The refilter from the code assignment can make the grid visible again. Hiding it
            ' last keeps the list closed.
            Me.dvgDisplayICD10_1.Visible = False
            txtDoctorCode_ICD10_1.Focus()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enter with no matches throws away the typed text and moves to the doctor box. Unlike the
    ''' hospital pickers, no earlier pick is kept in this case.
    ''' </summary>
    Private Sub txtICD10_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtICD10_1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If dvgDisplayICD10_1.Rows.Count = 0 Then
                    txtDoctorCode_ICD10_1.Focus()
                    Me.dvgDisplayICD10_1.Visible = False
                    Me.txtICD10_1.Text = ""
                    Return
                End If
                Me.dvgDisplayICD10_1.Focus()
                Dim index As Integer = dvgDisplayICD10_1.CurrentRow.Index
                selectPDX(index)
            End If
            If e.KeyCode = Keys.Down Then
                If Not Me.dvgDisplayICD10_1.Focus Then
                    txtDoctorCode_ICD10_1.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box while the list is open, without going into it, commits the highlighted
    ''' diagnosis.
    ''' </summary>
    Private Sub txtICD10_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtICD10_1.LostFocus
        If Not dvgDisplayICD10_1.Focused Then
            If dvgDisplayICD10_1.Visible = True Then
                selectPDX(dvgDisplayICD10_1.CurrentRow.Index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refilters the shared ICD-10 view on each edit instead of querying the database.
    ''' </summary>
    Private Sub txtICD10_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtICD10_1.TextChanged
        Try
            txtNameICD10_1.Text = ""
            If txtICD10_1.Text = "" Then
                Me.txtNameICD10_1.Text = ""
                Me.dvgDisplayICD10_1.DataSource = Nothing
                Me.dvgDisplayICD10_1.Visible = False
                Return
            End If

            ' Single quotes are doubled so the text stays inside the quoted literal of the
            ' RowFilter expression. For example, O'B becomes O''B.
            Dim strFilter As String = txtICD10_1.Text.Replace("'", "''")
            ' One character only matches code prefixes. Longer text also searches descriptions.
            ' For example, A gives CODE LIKE 'A%', while A0 gives CODE LIKE 'A0%' or DESC_R LIKE
            ' '%A0%'.
            If txtICD10_1.Text.Length = 1 Then
                Lc_ICD10DV.RowFilter = "CODE LIKE '" & strFilter & "%'"
            Else
                Lc_ICD10DV.RowFilter = "CODE LIKE '" & strFilter & "%' or DESC_R LIKE '%" & strFilter & "%'"
            End If

            ' Count is the number of rows passing the filter. Any non-zero value shows the list.
            If Lc_ICD10DV.Count Then
                Me.dvgDisplayICD10_1.Visible = True
                With dvgDisplayICD10_1
                    .DataSource = Lc_ICD10DV
                    .ReadOnly = True
                    .Columns(0).Width = 50
                End With
                Me.dvgDisplayICD10_1.Visible = True
            Else
                Me.dvgDisplayICD10_1.DataSource = Nothing
                Me.dvgDisplayICD10_1.Visible = False
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub dvgDisplayICD10_1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayICD10_1.CellDoubleClick
        selectPDX(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Enter or Tab in the principal-diagnosis list commits the highlighted row through selectPDX.
    ''' </summary>
    Private Sub dvgDisplayICD10_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayICD10_1.KeyDown
        Try
            If dvgDisplayICD10_1.Rows.Count = 0 Then Return
            Dim intSelectedRows As Integer = dvgDisplayICD10_1.CurrentRow.Index
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                selectPDX(intSelectedRows)
            End If
        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Doctor ICD10_1"


    ''' <summary>
    ''' Enter with no doctor matches keeps the typed code and moves to the second diagnosis.
    ''' Otherwise the highlighted doctor's code replaces the text.
    ''' </summary>
    Private Sub txtDoctorCode_ICD10_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDoctorCode_ICD10_1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If dvgDisplayDocterICD10_1.RowCount = 0 Then
                    txtICD10_2.Focus()
                    Return
                End If
                dvgDisplayDocterICD10_1.Focus()
                Dim index As Integer = dvgDisplayDocterICD10_1.CurrentRow.Index
                ' Only column 0 (the code) is copied. The doctor box has no separate name box
                ' here.
                txtDoctorCode_ICD10_1.Text = dvgDisplayDocterICD10_1.Rows(index).Cells(0).Value.ToString
                dvgDisplayDocterICD10_1.Hide()
                txtICD10_2.Focus()
            ElseIf e.KeyCode = Keys.Down Then
                If Not dvgDisplayDocterICD10_1.Focus Then
                    txtICD10_2.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Losing focus while the list is open reuses the grid's KeyDown handler with a synthesized
    ''' Enter key. Leaving the box therefore commits the highlighted doctor.
    ''' </summary>
    Private Sub txtDoctorCode_ICD10_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoctorCode_ICD10_1.LostFocus
        If Not dvgDisplayDocterICD10_1.Focused And dvgDisplayDocterICD10_1.Visible = True Then
            Me.dvgDisplayDocterICD10_1_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        End If
    End Sub

    ''' <summary>
    ''' Whatever is typed as the first doctor code is copied into the second-diagnosis and procedure
    ''' doctor boxes, so all three start with the same doctor.
    ''' </summary>
    Private Sub txtDoctorCode_ICD10_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoctorCode_ICD10_1.TextChanged
        txtDoctorCode_ICD10_2.Text = txtDoctorCode_ICD10_1.Text
        txtDoctorCode_ICDCM.Text = txtDoctorCode_ICD10_1.Text
        ' The second doctor list is kept hidden while its box is driven from here.
        dvgDisplayDocterICD10_2.Visible = False
        ' Empty text, or text that clsFunction.IsValidSqlParam rejects, closes the list without
        ' running a lookup.
        If txtDoctorCode_ICD10_1.Text = "" Or Not clsFunction.IsValidSqlParam(sender.Text) Then
            dvgDisplayDocterICD10_1.Visible = False
        Else
            Dim DS As DataSet = New DataSet
            DS = ClsBusiness.Lc_Business.FntableDocter(txtDoctorCode_ICD10_1.Text, True)
            ' A lookup that returns Nothing or an empty first table closes the list. The second
            ' argument True is passed as given.
            If DS IsNot Nothing AndAlso DS.Tables(0).Rows.Count > 0 Then
                dvgDisplayDocterICD10_1.DataSource = DS.Tables(0)
                dvgDisplayDocterICD10_1.Visible = True
            Else
                dvgDisplayDocterICD10_1.DataSource = Nothing
                dvgDisplayDocterICD10_1.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-click copies the clicked doctor code, closes the list and moves to the second
    ''' diagnosis.
    ''' </summary>
    Private Sub dvgDisplayDocterICD10_1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dvgDisplayDocterICD10_1.CellDoubleClick
        Try
            txtDoctorCode_ICD10_1.Text = Me.dvgDisplayDocterICD10_1.Rows(e.RowIndex).Cells(0).Value.ToString()
            dvgDisplayDocterICD10_1.Hide()
            txtICD10_2.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter or Tab commits the highlighted doctor. An empty grid returns before CurrentRow is
    ''' read.
    ''' </summary>
    Private Sub dvgDisplayDocterICD10_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dvgDisplayDocterICD10_1.KeyDown
        Try
            If dvgDisplayDocterICD10_1.RowCount = 0 Then Return
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
                Dim index As Integer
                index = dvgDisplayDocterICD10_1.CurrentRow.Index
                txtDoctorCode_ICD10_1.Text = dvgDisplayDocterICD10_1.Rows(index).Cells(0).Value.ToString
                dvgDisplayDocterICD10_1.Hide()
                txtICD10_2.Focus()

            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "ICD10_2"
    ''' <summary>
    ''' The second diagnosis is committed inline rather than through a select routine. After a pick,
    ''' or with no matches, focus moves to cboTypeICD and its drop-down opens.
    ''' </summary>
    Private Sub txtICD10_2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtICD10_2.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' No matches: the typed code is discarded, as with the principal diagnosis.
                If dvgDisplayICD10_2.Rows.Count = 0 Then
                    cboTypeICD.Focus()
                    Me.dvgDisplayICD10_2.Visible = False
                    Me.txtICD10_2.Text = ""
                    Return
                End If
                Me.dvgDisplayICD10_2.Focus()
                Dim index As Integer = dvgDisplayICD10_2.CurrentRow.Index
                ' The name is read before txtICD10_2.Text changes, because that change refilters
                ' the view bound to this grid.
                Dim Name As String = dvgDisplayICD10_2.Rows(index).Cells(1).Value.ToString()
                txtICD10_2.Text = dvgDisplayICD10_2.Rows(index).Cells(0).Value.ToString
                txtNameICD10_2.Text = Name
                Me.dvgDisplayICD10_2.Visible = False
                cboTypeICD.Focus()
                cboTypeICD.DroppedDown = True
            End If
            If e.KeyCode = Keys.Down Then
                If Not Me.dvgDisplayICD10_2.Focus Then
                    cboTypeICD.Focus()
                    cboTypeICD.DroppedDown = True
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box with the list open passes a synthesized Enter key to
    ''' dvgDisplayICD10_2_KeyDown. The sender argument is a new blank object.
    ''' </summary>
    Private Sub txtICD10_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtICD10_2.LostFocus
        If Not dvgDisplayICD10_2.Focused And dvgDisplayICD10_2.Visible Then
            dvgDisplayICD10_2_KeyDown(New Object, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh filtered view on every edit. The view is dropped when the text is cleared.
    ''' </summary>
    Private Sub txtICD10_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtICD10_2.TextChanged
        Try
            Dim DSICD10 As DataSet = Nothing
            txtNameICD10_2.Text = ""
            If txtICD10_2.Text = "" Then
                txtNameICD10_2.Text = ""
                Me.dvgDisplayICD10_2.DataSource = Nothing
                Me.dvgDisplayICD10_2.Visible = False
                Return
            End If

            ' The second diagnosis list filters its own view of the table behind Lc_ICD10DV, so
            ' the rows behind dvgDisplayICD10_1 are left as they are.
            Dim ICD10DV As New DataView(Lc_ICD10DV.Table, "", Lc_ICD10DV.Sort, Lc_ICD10DV.RowStateFilter)
            ' Uses the same quoting and one-character rule as the principal diagnosis filter.
            Dim strFilter As String = txtICD10_2.Text.Replace("'", "''")
            If txtICD10_2.Text.Length = 1 Then
                ICD10DV.RowFilter = "CODE LIKE '" & strFilter & "%'"
            Else
                ICD10DV.RowFilter = "CODE LIKE '" & strFilter & "%' or DESC_R LIKE '%" & strFilter & "%'"
            End If

            If ICD10DV.Count Then
                Me.dvgDisplayICD10_2.Visible = True
                With dvgDisplayICD10_2
                    .DataSource = ICD10DV
                    .ReadOnly = True
                    .Columns(0).Width = 50

                End With
                Me.dvgDisplayICD10_2.Visible = True
            Else
                Me.dvgDisplayICD10_2.DataSource = Nothing
                Me.dvgDisplayICD10_2.Visible = False
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Enter in the diagnosis-type list moves on to the second doctor code.
    ''' </summary>
    Private Sub cboTypeICD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTypeICD.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                txtDoctorCode_ICD10_2.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter only moves on to the time box when the date is not later than today. Otherwise it
    ''' shows an error and keeps focus on the date.
    ''' </summary>
    Private Sub DateICD10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateICD10.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Only the date parts are compared. For example, a value for today at 23:59 is
                ' still accepted.
                If DateICD10.Value.Date > Today Then
                    MessageBox.Show("คุณป้อนข้อมูลวันที่ เกินวันที่ปัจจุบัน กรุณาป้อนวันที่ใหม่อีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    DateICD10.Focus()
                    Return
                Else
                    txtTimeICD10.Focus()
                    txtTimeICD10.SelectAll()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shared by both time boxes, so re-entering either one selects its whole mask for overtyping.
    ''' The CType cast requires each sender to be a MaskedTextBox.
    ''' </summary>
    Private Sub txtTime_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimeICD10.GotFocus, txtTimeICDCM.GotFocus
        Dim sendertype As Windows.Forms.MaskedTextBox
        sendertype = CType(sender, System.Windows.Forms.MaskedTextBox)
        sendertype.SelectAll()
    End Sub

    Private Sub txtTimeICD10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTimeICD10.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The entered time is zero-filled by clsFunction.FillZero and then checked with
                ' clsFunction.IsValidTime. An invalid time is selected for retyping. Focus stays
                ' in the box either way.
                txtTimeICD10.Text = clsFunction.FillZero(txtTimeICD10.Text)
                If Not clsFunction.IsValidTime(txtTimeICD10.Text) Then
                    txtTimeICD10.SelectAll()
                End If

                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Second-diagnosis doctor counterpart of the first doctor box. Focus moves on to DateICD10,
    ''' and with no matches the typed code is kept.
    ''' </summary>
    Private Sub txtDoctorCode_ICD10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDoctorCode_ICD10_2.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                If dvgDisplayDocterICD10_2.RowCount = 0 Then
                    DateICD10.Focus()
                    Return
                End If
                dvgDisplayDocterICD10_2.Focus()
                Dim index As Integer = dvgDisplayDocterICD10_2.CurrentRow.Index
                txtDoctorCode_ICD10_2.Text = dvgDisplayDocterICD10_2.Rows(index).Cells(0).Value.ToString
                dvgDisplayDocterICD10_2.Hide()
                DateICD10.Focus()
            ElseIf e.KeyCode = Keys.Down Then
                If Not dvgDisplayDocterICD10_2.Focus Then
                    DateICD10.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving the box while its list is open passes a synthesized Enter key to
    ''' dvgDisplayDocter_KeyDown.
    ''' </summary>
    Private Sub txtDoctorCode_ICD10_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoctorCode_ICD10_2.LostFocus
        If Not dvgDisplayDocterICD10_2.Focused And dvgDisplayDocterICD10_2.Visible = True Then
            dvgDisplayDocter_KeyDown(sender, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        End If

    End Sub

#End Region


End Class
