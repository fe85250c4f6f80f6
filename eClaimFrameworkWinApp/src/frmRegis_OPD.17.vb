' Extends the outpatient registration form with handlers that react to project and date inputs and
' reset cost fields. A project selection change triggers the CheckPAGE and CheckANC checks.
' Checksev12 uses the admit date and the main insurance combo to decide whether the SEV12 command
' is shown, and clears the SEV12 state when it is not.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports Janus.Windows.GridEX
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.DataAccess.DA_succ
Imports _eClaim.Framework.Components

Partial Public Class frmRegis_OPD
    Inherits _eClaim.Framework.WinApp.PatientForm

    Protected Sub CalculaGant(ByVal Bdate As Date, ByVal regdate As Date)
        Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every SelectedIndexChanged of cboProjects, calling CheckPAGE before CheckANC.
    ''' </summary>
    Private Sub cboProjects_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboProjects.SelectedIndexChanged
        Call CheckPAGE()
        Call CheckANC()
        If check12file = True Then
        End If
    End Sub

    ''' <summary>
    ''' Writes "0.00" into both the orf and Uorf cost box of service codes SEV01 to SEV13, SEV15,
    ''' SEV18 and SEV19. The other SEV numbers are left untouched.
    ''' </summary>
    Private Sub clearCost_OPrefer()
        txtCost_SEV01orf.Text = "0.00"
        txtCost_SEV01Uorf.Text = "0.00"
        txtCost_SEV02orf.Text = "0.00"
        txtCost_SEV02Uorf.Text = "0.00"
        txtCost_SEV03orf.Text = "0.00"
        txtCost_SEV03Uorf.Text = "0.00"
        txtCost_SEV04orf.Text = "0.00"
        txtCost_SEV04Uorf.Text = "0.00"
        txtCost_SEV05orf.Text = "0.00"
        txtCost_SEV05Uorf.Text = "0.00"
        txtCost_SEV06orf.Text = "0.00"
        txtCost_SEV06Uorf.Text = "0.00"
        txtCost_SEV07orf.Text = "0.00"
        txtCost_SEV07Uorf.Text = "0.00"
        txtCost_SEV08orf.Text = "0.00"
        txtCost_SEV08Uorf.Text = "0.00"
        txtCost_SEV09orf.Text = "0.00"
        txtCost_SEV09Uorf.Text = "0.00"
        txtCost_SEV10orf.Text = "0.00"
        txtCost_SEV10Uorf.Text = "0.00"
        txtCost_SEV11orf.Text = "0.00"
        txtCost_SEV11Uorf.Text = "0.00"
        txtCost_SEV12orf.Text = "0.00"
        txtCost_SEV12Uorf.Text = "0.00"
        txtCost_SEV13orf.Text = "0.00"
        txtCost_SEV13Uorf.Text = "0.00"
        txtCost_SEV15orf.Text = "0.00"
        txtCost_SEV15Uorf.Text = "0.00"
        txtCost_SEV18orf.Text = "0.00"
        txtCost_SEV18Uorf.Text = "0.00"
        txtCost_SEV19orf.Text = "0.00"
        txtCost_SEV19Uorf.Text = "0.00"
    End Sub


    Private Sub Checksev12()
        ' The admit date text is passed through clsFunction.DateofStr, and the result is sent to
        ' the query as a string.
        Dim regdate As String = clsFunction.DateofStr(dateAdmit.Text)
        Dim icd_cm As String = cboMainInscl.Right_id
        Dim dt As DataTable = Lc_Business.CheckTableSev12("", regdate, icd_cm)

        ' Any returned row makes the SEV12 command visible. An empty table hides it.
        If dt.Rows.Count <> 0 Then
            cmdSev12Visible(True)
        Else
            cmdSev12Visible(False)
            ' The SEV12 costs are zeroed only when dtSev12 was loaded. Dropping the table here
            ' keeps stale SEV12 data out of later use.
            If dtSev12 IsNot Nothing Then
                dtSev12 = Nothing
                Me.txtCost_SEV12.Text = "0.00"
                Me.txtCost_SEV12U.Text = "0.00"
            Else

            End If
        End If
    End Sub
End Class
