''' <summary>
''' Shows a DataTable in a read-only grid under a line of text (frmPrevalidate12File lists the
''' records behind a count with it).
''' </summary>
Public Class frmDataView

    Public Property DataTable() As DataTable
        Get
            Return Me.dgvData.DataSource
        End Get
        Set(ByVal value As DataTable)
            Me.dgvData.DataSource = value
        End Set
    End Property

    Public Property DisplayText() As String
        Get
            Return Me.lblDisplayText.Text
        End Get
        Set(ByVal value As String)
            Me.lblDisplayText.Text = value
        End Set
    End Property

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
