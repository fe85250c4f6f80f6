' Shows one invoice's rows and its appeal log in two grids, both queried by the same filename. The
' caller must set filename before calling loadData and then showing the form, and setting filename
' also updates the label.
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports _eClaim.Framework.Components
Imports eClaim.Framework.DataAccess
Imports eClaim.Framework.Common
Imports _eClaim.Framework.Business.ClsBusiness
Imports ICSharpCode.SharpZipLib

Public Class frmReportInvoiceView

    Private _filename As String
    Public Property filename() As String
        Get

            Return _filename

        End Get
        Set(ByVal value As String)
            _filename = value
            ' The label reads back through the getter, so it shows the value just stored.
            lblFilename.Text = filename
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        ' Both grids get their column setup once, in the constructor, before loadData binds any
        ' data.
        Helper.setRepColumns(Me.dgv1)
        Helper.setRepColumns(Me.dgvLogAppeal)
    End Sub

    Private Sub frmReportInvoiceView_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Public Sub loadData()
        Dim dt As DataTable = Lc_Business.selectInvoice(filename)
        Me.dgv1.DataSource = dt

        Dim dt2 As DataTable = Lc_Business.selectAppealByFilename(filename)
        Me.dgvLogAppeal.DataSource = dt2

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
