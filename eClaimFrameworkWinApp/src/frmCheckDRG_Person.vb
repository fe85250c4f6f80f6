' A form that shows the inputs held in a DRG object and, on request, runs the grouping calculation
' and shows its results. The caller must set SetDRGObject before the form loads, because the Load
' handler reads every field from that object. cmdDRG_Click passes the same object to
' clsDrgCaller.DRGCalculate, then fills the result boxes and looks up error, warning and DRG name
' text through Lc_Business.
Imports _eClaim.Framework.Business.ClsBusiness
Imports _eClaim.Framework.Common.ClsControl
Imports _eClaim.Framework.Common.ClsFunction

Public Class frmCheckDRG_Person


    ''' <summary>
    ''' Assigned only through SetDRGObject, and dereferenced without a check in Load and
    ''' cmdDRG_Click.
    ''' </summary>
    Dim Lc_DRGObject As clsDrgObject
    Friend WriteOnly Property SetDRGObject() As clsDrgObject
        Set(ByVal value As clsDrgObject)
            Lc_DRGObject = value
        End Set
    End Property

    Private Sub frmCheckDRG_Person_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtLeave.Text = Lc_DRGObject.Leaveday
        txtManPdx.Text = Lc_DRGObject.Pdx
        txtManDischt.Text = Lc_DRGObject.DischType
        dateAdmit.Value = Lc_DRGObject.AdmitDate
        dateAdmit.IsNullDate = False
        DateDsc.Value = Lc_DRGObject.DscDate
        DateDsc.IsNullDate = False
        DateOfBirth.Value = Lc_DRGObject.DateOfBirth
        DateOfBirth.IsNullDate = False
        txtManAdmwt.Text = Lc_DRGObject.Admwt
        txtManSex.Text = Lc_DRGObject.Sex

        ' Sdx and SdxOther both fill the single SdxList, with the Sdx codes first; a collection
        ' that is Nothing is skipped.
        If Not Lc_DRGObject.Sdx Is Nothing Then
            For Each sdxCode As String In Lc_DRGObject.Sdx
                SdxList.Items.Add(sdxCode)
            Next
        End If

        If Not Lc_DRGObject.SdxOther Is Nothing Then
            For Each sdxOther As String In Lc_DRGObject.SdxOther
                SdxList.Items.Add(sdxOther)
            Next
        End If

        If Not Lc_DRGObject.Proc Is Nothing Then
            For Each procCode As String In Lc_DRGObject.Proc
                ProcList.Items.Add(procCode)
            Next
        End If
    End Sub

    Private Sub cmdDRG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDRG.Click
        Dim DRGM As New com.drg5.model.DRGM
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The DRGM created above is replaced by the calculated result; if this call throws,
            ' the Catch still sees the new empty instance when it reads getDetails.
            DRGM = clsDrgCaller.DRGCalculate(Lc_DRGObject)
            txtDRG.Text = DRGM.getDrg
            txtRW.Text = DRGM.getRw
            If Not DRGM.getManPdx() Is Nothing Then
                txtMDC.Text = DRGM.getManPdx().getMdc
            End If

            txtAdjRW.Text = DRGM.getAdjRw
            txtOT.Text = DRGM.getOt
            txtWTLOS.Text = DRGM.getWtlos
            txtManAge.Text = DRGM.getAge
            txtManDate.Text = DRGM.getAgeDay

            ' The message boxes are cleared first so text from an earlier calculation does not
            ' stay.
            txtError.Text = ""
            txtWarning.Text = ""
            ' Lookup failures here are ignored, such as a code with no row at Rows(0). A failed
            ' error lookup also skips the warning and name lookups, while the numeric results
            ' already shown stay.
            Try
                If DRGM.getErr() <> Nothing Then
                    txtError.Text = DRGM.getErr & " " & Lc_Business.FnDRGWarningError("e", DRGM.getErr).Tables(0).Rows(0).Item("explain").ToString()
                End If
                If Not DRGM.getWarn() = Nothing Then
                    txtWarning.Text &= DRGM.getWarn & " " & Lc_Business.FnDRGWarningError("w", DRGM.getWarn).Tables(0).Rows(0).Item("explain").ToString()

                End If
                txtDRG.Text &= " " & Lc_Business.FnDRGName(DRGM.getDrg.ToString)
            Catch EX As Exception

            End Try

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset on both the success path and the failure path.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.ToString)
            If Not DRGM.getDetails Is Nothing Then
                MessageBox.Show(DRGM.getDetails.toString)
            End If
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub
End Class
