' Handles clicks on the registration form's explorer bar for inpatient records. The two search
' items first ask DiscardConfirm, then open a modal search dialog. The dialog passes its result
' back through shared ClsVariableShare fields: a key, a search flag, a result table and a selected
' row. The handler then loads the record and sets up the quick-navigation state (Lc_DS,
' Lc_CurrentRow, Lc_QuickNavType) and its labels. The DRG item builds a clsDrgObject from the
' form's fields and hands it to a check dialog.
Imports System.Windows.Forms
Imports _eClaim.Framework.Common.ICode
Imports _eClaim.Framework.Common

Partial Public Class frmRegis_IPD
    Inherits PatientForm

    Private Sub ExplorerBar1_ItemClick(ByVal sender As System.Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles ExplorerBar1.ItemClick
        Try
            With ExplorerBar1
                Select Case .SelectedItem.Key
                    ' Item1 is matched but does nothing.
                    Case "Item1"
                    Case "Item2"
                        ' If DiscardConfirm returns False, the handler exits before any dialog
                        ' opens.
                        If DiscardConfirm() = False Then Exit Sub

                        ' Saves the current claim number so it can be put back if the search
                        ' yields nothing usable.
                        Dim MM_ClaimNo As String = ClsVariableShare.WinApp_ClaimNo

                        Dim _frmSearch As New frmSearchDataOPDandIPD
                        _frmSearch.SetPERSON_TYPE = "2"
                        _frmSearch.ShowDialog()
                        _frmSearch.Dispose()

                        ' The record loads only if the dialog left both a claim number and a PID
                        ' and set the search flag. `And` evaluates all three conditions.
                        If ClsVariableShare.WinApp_ClaimNo <> "" And ClsVariableShare.WinApp_Pid <> "" And ClsVariableShare.WinApp_Search Then
                            SearchReg(ClsVariableShare.WinApp_ClaimNo)

                            ' Clears the flag so that a later dialog closed without a selection is
                            ' not read as a new result.
                            ClsVariableShare.WinApp_Search = False
                            Lc_DS = ClsVariableShare.WinApp_DSForQuickNav
                            Lc_CurrentRow = ClsVariableShare.WinApp_SelectedRow
                            Lc_QuickNavType = "IPD"
                            lblRowCount.Text = Lc_DS.Rows.Count
                            ' Lc_CurrentRow is zero-based, so a selected row of 0 is shown as 1.
                            lblCurrentRow.Text = Lc_CurrentRow + 1
                        Else
                            ' Puts back the claim number saved before the dialog, undoing any
                            ' change the dialog made to the shared value.
                            ClsVariableShare.WinApp_ClaimNo = MM_ClaimNo
                        End If
                    Case "Item12"
                        If DiscardConfirm() = False Then Exit Sub

                        Dim _frmSearch As New frmSearchData12Files
                        _frmSearch.SetPERSON_TYPE = "2"
                        _frmSearch.ShowDialog()
                        _frmSearch.Dispose()

                        ' Unlike Item2, this branch needs only the file ID and the search flag.
                        If ClsVariableShare.WinApp_12FID <> "" And ClsVariableShare.WinApp_Search Then

                            search12F(ClsVariableShare.WinApp_12FID)
                            ClsVariableShare.WinApp_Search = False
                            Lc_DS = ClsVariableShare.WinApp_DSForQuickNav
                            Lc_CurrentRow = ClsVariableShare.WinApp_SelectedRow
                            Lc_QuickNavType = "12"
                            lblRowCount.Text = Lc_DS.Rows.Count
                            lblCurrentRow.Text = Lc_CurrentRow + 1


                            'filter projectcode
                            Dim dt As String = clsFunction.DateofStr(dateDsc.Text)
                            Helper.filterProjectcode(cboProjects, cboMainInscl.Right_id, dt)

                        End If

                    Case "Item4"
                        'Grouping (DRG)
                        Dim dobj As New clsDrgObject
                        dobj.Pdx = Me.txtICD10_1.Text
                        If Me.txtLeaveDay.Text <> "" Then dobj.Leaveday = Me.txtLeaveDay.Text
                        ' Only the two recognized sex texts are mapped, to 1 and 2. Any other text
                        ' leaves Sex at its default.
                        If Me.txtSex.Text = "ชาย" Then
                            dobj.Sex = 1
                        ElseIf Me.txtSex.Text = "หญิง" Then
                            dobj.Sex = 2
                        End If
                        dobj.DateOfBirth = Me.dateBirth.Value
                        ' Takes the first character of the first column of the selected
                        ' discharge-type item.
                        dobj.DischType = Mid(Me.cboDISCHT.SelectedItem(0).ToString, 1, 1)
                        dobj.AdmitDate = Me.dateAdmit.Value
                        dobj.DscDate = Me.dateDsc.Value
                        ' Strips colons from the times, so "08:30" becomes "0830".
                        dobj.AdmitTime = Me.txtTimeAdmit.Text.Replace(":", "")
                        dobj.DscTime = Me.txtTimeDsc.Text.Replace(":", "")
                        dobj.Admwt = clsFunction.CastDbl(Me.txtKgm.Text)

                        Dim arrstring As New ArrayList
                        Dim arrstring_proc As New ArrayList
                        Dim arrstring_sdx As New ArrayList
                        For Each v As System.Windows.Forms.ListViewItem In Me.lsvICD101List.Items
                            ' Diagnoses are sorted by the first character of the third column.
                            ' Types 4 and 5 go to SdxOther, types 2 and 3 go to Sdx, and all other
                            ' types are left out.
                            If v.SubItems(2).Text.Substring(0, 1) = "4" Or v.SubItems(2).Text.Substring(0, 1) = "5" Then
                                arrstring_sdx.Add(v.SubItems(0).Text)
                            ElseIf v.SubItems(2).Text.Substring(0, 1) = "2" Or v.SubItems(2).Text.Substring(0, 1) = "3" Then
                                arrstring.Add(v.SubItems(0).Text)
                            End If
                        Next

                        ' Every procedure row is passed on, using its first column.
                        For Each v As System.Windows.Forms.ListViewItem In Me.lsvICDCMList.Items
                            arrstring_proc.Add(v.SubItems(0).Text)
                        Next
                        dobj.Sdx = arrstring.ToArray(GetType(String))
                        dobj.SdxOther = arrstring_sdx.ToArray(GetType(String))
                        dobj.Proc = arrstring_proc.ToArray(GetType(String))

                        Dim frm As New frmCheckDRG_Person
                        frm.SetDRGObject = dobj
                        frm.ShowDialog()
                        frm.Dispose()
                    ' Item5 opens the group DRG check without passing any data.
                    Case "Item5"
                        Dim frm As New frmCheckDRG_Group
                        frm.ShowDialog()
                        frm.Dispose()
                End Select
            End With
        Catch ex As Exception
            ' Any exception from any branch is shown as a message box, and the form stays open.
            MessageBox.Show(ex.Message)

        End Try
    End Sub


End Class
