' Shows the validation codes stored on an eClaim's register row and, when a transaction id is
' given, the deny or warning codes of its sub-fund rows, each in its own list view. loadResult
' fills both lists from the business layer and returns haveResult, so callers can show the form
' only when something was found.
Imports _eClaim.Framework.Business

Public Class frmValidateResult

    Public ReadOnly Property haveResult() As Boolean
        Get
            ' True when either list holds at least one row.
            Return (lsvValidateResult.Items.Count > 0 Or lsvDenyResult.Items.Count > 0)
        End Get
    End Property

    Public Function loadResult(ByVal eclaim_no As String, ByVal tran_id As String) As Boolean
        ' Any failure, such as no register row, stops the load with its message; rows added before
        ' it stay listed and still count toward the result.
        Try
            ' Clearing first lets the same form instance be reloaded for another claim after it
            ' was hidden.
            lsvValidateResult.Items.Clear()
            lsvDenyResult.Items.Clear()
            Dim ds As DataSet = ClsBusiness.Lc_Business.FnTableRegisterData(eclaim_no, "")

            ' CODE_ID is a comma-separated list, so "A1,B2" gives two rows in the validation list.
            Dim code As String = ds.Tables(0).Rows(0).Item("CODE_ID").ToString()
            Dim dtr As DataRow
            If code <> "" Then
                Dim dsc() As String = code.Split(",")

                ' ds is replaced by the validation code table, which the deny loop below also uses
                ' to look up names.
                ds = ClsBusiness.Lc_Business.FnTableValidateData("")

                For Each c As String In dsc
                    Try
                        ' Indexing (0) throws when no row matches; the catch still lists the code,
                        ' with blank name and remark.
                        dtr = ds.Tables(0).Select("CODE_ID = '" & c & "'")(0)
                        Dim tmp_lst As New ListViewItem(New String() {c, dtr("CODE_NAME").ToString, dtr("REMARKDATA").ToString})
                        lsvValidateResult.Items.Add(tmp_lst)
                    Catch ex As Exception
                        Dim tmp_lst As New ListViewItem(New String() {c, "", ""})
                        lsvValidateResult.Items.Add(tmp_lst)
                    End Try

                Next
            End If

            'เพิ่มการทำ Deny/warning
            If tran_id <> "" Then
                ' Loads the validation table only when the block above skipped it, because the
                ' deny lookup falls back to it.
                If code = "" Then ds = ClsBusiness.Lc_Business.FnTableValidateData("")
                Dim tblsum As DataTable = ClsBusiness.Lc_Business.GetSumSubfund(tran_id)
                Dim tblCodeDeny As DataTable = ClsBusiness.Lc_Business.FnDenyWarning("")

                For Each r As DataRow In tblsum.Rows
                    If (r("DENY").ToString.Trim = "") Then Continue For

                    Dim strDeny As String = r("DENY").ToString.Trim
                    Dim ar As String() = strDeny.Split(",")

                    For Each d As String In ar
                        Try

                            ' The deny/warning table is tried first, then the validation table; a
                            ' code found in neither is listed with blank item and description.
                            If tblCodeDeny.Select(String.Format("code = '{0}'", d)).Count > 0 Then
                                dtr = tblCodeDeny.Select(String.Format("code = '{0}'", d))(0)
                                Dim tmp_lst As New ListViewItem(New String() {d, r.Item("item_code").ToString(), dtr("desc_name").ToString})
                                lsvDenyResult.Items.Add(tmp_lst)
                            ElseIf ds.Tables(0).Select("CODE_ID = '" & d & "'").Count > 0 Then
                                dtr = ds.Tables(0).Select("CODE_ID = '" & d & "'")(0)
                                Dim tmp_lst As New ListViewItem(New String() {d, r.Item("item_code").ToString(), dtr("CODE_NAME").ToString})
                                lsvDenyResult.Items.Add(tmp_lst)
                            Else
                                Dim tmp_lst As New ListViewItem(New String() {d, "", ""})
                                lsvDenyResult.Items.Add(tmp_lst)
                            End If

                        Catch ex As Exception
                            Dim tmp_lst As New ListViewItem(New String() {d, "", ""})
                            lsvDenyResult.Items.Add(tmp_lst)
                        End Try
                    Next
                Next
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "ผลการตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Rows added before a caught error still make this true.
        Return haveResult

    End Function

    Private Sub cmdCloseValidateResultPanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCloseValidateResultPanel.Click
        ' Hiding rather than closing keeps the instance usable for the next loadResult call.
        Me.Hide()
    End Sub
End Class
