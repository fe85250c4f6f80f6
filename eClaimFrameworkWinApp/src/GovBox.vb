Imports _eClaim.Framework.Business

''' <summary>
''' The patient's government department (code and name) for the civil-servant rights. Typing a
''' code or part of a name and pressing Enter looks it up in l_department for the main insurance
''' chosen in cboMaininscl: one match fills both boxes, several drop down in the name list to pick.
''' </summary>
Public Class GovBox

    Private _cboMaininscl As ComboInscl

    Public Property cboMaininscl() As ComboInscl
        Get
            Return _cboMaininscl
        End Get
        Set(ByVal value As ComboInscl)
            _cboMaininscl = value
        End Set
    End Property

    Public Property Govcode() As String
        Get
            Return txtGovcode.Text
        End Get
        Set(ByVal value As String)
            txtGovcode.Text = value
        End Set
    End Property

    Public Property Govname() As String
        Get
            Return cboGovname.Text
        End Get
        Set(ByVal value As String)
            cboGovname.DataSource = Nothing
            cboGovname.Text = value
        End Set
    End Property

    Public Sub Clear()
        txtGovcode.Text = ""
        cboGovname.DataSource = Nothing
        cboGovname.Text = ""
    End Sub

    Private Sub txtGov_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGovcode.KeyDown, cboGovname.KeyDown
        If e.KeyCode <> Keys.Enter Or cboGovname.DroppedDown Then Exit Sub
        Dim maininscl As String = ""
        If _cboMaininscl IsNot Nothing Then maininscl = _cboMaininscl.Right_id
        Try
            Dim dt As DataTable = ClsBusiness.Lc_Business.fnTableDept(CType(sender, Control).Text.Trim, maininscl)
            If dt.Rows.Count = 1 Then
                txtGovcode.Text = dt.Rows(0)("department_code").ToString
                Govname = dt.Rows(0)("department_name").ToString
            ElseIf dt.Rows.Count > 1 Then
                cboGovname.DataSource = dt
                cboGovname.DisplayMember = "department_name"
                cboGovname.ValueMember = "department_code"
                cboGovname.Focus()
                cboGovname.DroppedDown = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub cboGovname_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGovname.SelectionChangeCommitted
        If cboGovname.SelectedValue IsNot Nothing Then txtGovcode.Text = cboGovname.SelectedValue.ToString
    End Sub

End Class
