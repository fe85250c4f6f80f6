' Handles the extra cost items on the inpatient registration form: each item has a pair of cost
' text boxes (the plain one and the "U" one), a button that opens a calculation dialog, and a
' visibility routine. The visibility routines show or hide the button and decide whether the two
' boxes can be typed into or must be filled through the dialog. Each click handler uses the shared
' Reg object to pass values: it copies both boxes into Reg, opens the item's dialog modally with
' the main right, a date and a read-only flag, then copies Reg back into the boxes. Checksev12
' asks Lc_Business whether the SEV12 item applies to the discharge date and main right, and shows
' or hides that button.
Imports System.Data.SqlClient
Imports System.Math
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Common.clsFunction
Imports _eClaim.Framework.Business.ClsBusiness

Partial Class frmRegis_IPD
    Inherits PatientForm


    ''' <summary>
    ''' While the button is shown, the SEV07 boxes stay editable only when cboMainInscl.Right_id is
    ''' "UCS" or "SSS". For any other right, such as "OFC", they are locked and greyed, so their
    ''' values can only come back through the dialog. Hiding the button always unlocks the boxes and
    ''' restores color1.
    ''' </summary>
    Private Sub cmdSev7Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev7.Show()
            If cboMainInscl.Right_id = "UCS" Or cboMainInscl.Right_id = "SSS" Then
                txtCost_SEV07.ReadOnly = False
                txtCost_SEV07U.ReadOnly = False
                txtCost_SEV07.BackColor = color1

                txtCost_SEV07U.BackColor = color1
            Else
                txtCost_SEV07.ReadOnly = True
                txtCost_SEV07U.ReadOnly = True
                txtCost_SEV07.BackColor = System.Drawing.Color.Gainsboro
                txtCost_SEV07U.BackColor = System.Drawing.Color.Gainsboro
            End If
        Else
            cmdSev7.Hide()
            txtCost_SEV07.ReadOnly = False
            txtCost_SEV07U.ReadOnly = False
            txtCost_SEV07.BackColor = color1
            txtCost_SEV07U.BackColor = color1
        End If
    End Sub

    ''' <summary>
    ''' Unlike SEV07, showing the SEV06 button always locks both boxes, whatever the right. Hiding
    ''' it makes them editable again.
    ''' </summary>
    Private Sub cmdSev6Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev6.Show()
            txtCost_SEV06.ReadOnly = True
            txtCost_SEV06U.ReadOnly = True
            txtCost_SEV06.BackColor = System.Drawing.Color.Gainsboro
            txtCost_SEV06U.BackColor = System.Drawing.Color.Gainsboro
        Else
            cmdSev6.Hide()
            txtCost_SEV06.ReadOnly = False
            txtCost_SEV06U.ReadOnly = False
            txtCost_SEV06.BackColor = color1
            txtCost_SEV06U.BackColor = color1
        End If
    End Sub

    ''' <summary>
    ''' Follows the same lock-on-show rule as SEV06, but for the SEV13 boxes.
    ''' </summary>
    Private Sub cmdSev13Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev13.Show()
            txtCost_SEV13.ReadOnly = True
            txtCost_SEV13U.ReadOnly = True
            txtCost_SEV13.BackColor = System.Drawing.Color.Gainsboro
            txtCost_SEV13U.BackColor = System.Drawing.Color.Gainsboro
        Else
            cmdSev13.Hide()
            txtCost_SEV13.ReadOnly = False
            txtCost_SEV13U.ReadOnly = False
            txtCost_SEV13.BackColor = color1
            txtCost_SEV13U.BackColor = color1
        End If
    End Sub

    ''' <summary>
    ''' Works like the SEV07 rule, but only "UCS" keeps the boxes editable while the button is
    ''' shown. "SSS" gets locked boxes here.
    ''' </summary>
    Private Sub cmdSev15Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev15.Show()
            If cboMainInscl.Right_id = "UCS" Then
                txtCost_SEV15.ReadOnly = False
                txtCost_SEV15U.ReadOnly = False
                txtCost_SEV15.BackColor = color1
                txtCost_SEV15U.BackColor = color1
            Else
                txtCost_SEV15.ReadOnly = True
                txtCost_SEV15U.ReadOnly = True
                txtCost_SEV15.BackColor = System.Drawing.Color.Gainsboro
                txtCost_SEV15U.BackColor = System.Drawing.Color.Gainsboro
            End If
        Else
            cmdSev15.Hide()
            txtCost_SEV15.ReadOnly = False
            txtCost_SEV15U.ReadOnly = False
            txtCost_SEV15.BackColor = color1
            txtCost_SEV15U.BackColor = color1
        End If
    End Sub

    ''' <summary>
    ''' The guard stops before Reg or the dialog is touched when DateofStr returns an empty string
    ''' for the discharge date. ReadonlyMode is the inverse of cmdSave.Enabled, so when saving is
    ''' disabled the dialog opens read-only.
    ''' </summary>
    Private Sub cmdSev13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev13.Click
        Try
            If DateofStr(Me.dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่จำหน่าย")
                Exit Sub
            End If

            ' Reg is seeded from the boxes first, so the copy-back after the dialog reproduces the
            ' current text if the dialog leaves Reg unchanged.
            Reg.SEV13 = txtCost_SEV13.Text
            Reg.SEV13U = txtCost_SEV13U.Text
            Dim frm As New frmSev13
            frm.maininscl = cboMainInscl.Right_id
            frm.gdate = dateDsc.Text()
            frm.ReadonlyMode = Not cmdSave.Enabled
            frm.ShowDialog()
            ' ShowDialog blocks until the dialog closes, so these reads see whatever Reg holds
            ' after the user finishes.
            txtCost_SEV13.Text = Reg.SEV13
            txtCost_SEV13U.Text = Reg.SEV13U
            frm.Dispose()


        Catch ex As Exception
            ' Any exception in the sequence is shown with its full text and swallowed, so the form
            ' stays open. The boxes keep whatever they held at the point of failure.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same seed, modal dialog and copy-back order as the SEV13 handler, using frmSev15
    ''' and the SEV15 fields of Reg.
    ''' </summary>
    Private Sub cmdSev15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev15.Click
        Try
            If DateofStr(Me.dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่จำหน่าย")
                Exit Sub
            End If

            Reg.SEV15 = txtCost_SEV15.Text
            Reg.SEV15U = txtCost_SEV15U.Text
            Dim frm As New frmSev15
            frm.maininscl = cboMainInscl.Right_id
            frm.gdate = dateDsc.Text()
            frm.ReadonlyMode = Not cmdSave.Enabled
            frm.ShowDialog()
            txtCost_SEV15.Text = Reg.SEV15
            txtCost_SEV15U.Text = Reg.SEV15U
            frm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

    End Sub

    ''' <summary>
    ''' Handles cmdSev7.Click despite its name. It follows the same pattern with frmCalSev7 and
    ''' gates on, and passes, the discharge date.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev7.Click
        Try
            If DateofStr(Me.dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            Reg.SEV07 = txtCost_SEV07.Text
            Reg.SEV07U = txtCost_SEV07U.Text
            Dim frm As New frmCalSev7
            frm.maininscl = cboMainInscl.Right_id
            frm.gdate = dateDsc.Text()
            frm.ReadonlyMode = Not cmdSave.Enabled
            frm.ShowDialog()
            txtCost_SEV07.Text = Reg.SEV07
            txtCost_SEV07U.Text = Reg.SEV07U
            frm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern for SEV06 with frmCalSev6, gated on the discharge date.
    ''' </summary>
    Private Sub cmdSev6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev6.Click
        Try
            If DateofStr(Me.dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            Reg.SEV06 = txtCost_SEV06.Text
            Reg.SEV06U = txtCost_SEV06U.Text
            Dim frm As New frmCalSev6
            frm.maininscl = cboMainInscl.Right_id
            frm.gdate = dateDsc.Text()
            frm.ReadonlyMode = Not cmdSave.Enabled
            frm.ShowDialog()
            txtCost_SEV06.Text = Reg.SEV06
            txtCost_SEV06U.Text = Reg.SEV06U
            frm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern for SEV08 with frmCalSev8, gated on the discharge date.
    ''' </summary>
    Private Sub cmdSev8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev8.Click
        Try
            If DateofStr(Me.dateDsc.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            Reg.SEV08 = txtCost_SEV08.Text
            Reg.SEV08U = txtCost_SEV08U.Text
            Dim frm As New frmCalSev8
            frm.maininscl = cboMainInscl.Right_id
            frm.gdate = dateDsc.Text()
            frm.ReadonlyMode = Not cmdSave.Enabled
            frm.ShowDialog()
            txtCost_SEV08.Text = Reg.SEV08
            txtCost_SEV08U.Text = Reg.SEV08U
            frm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same lock-on-show rule as SEV06, but for the SEV08 boxes.
    ''' </summary>
    Private Sub cmdSev8Visible(ByVal visible As Boolean)
        If visible Then
            cmdSev8.Show()
            txtCost_SEV08.ReadOnly = True
            txtCost_SEV08U.ReadOnly = True
            txtCost_SEV08.BackColor = System.Drawing.Color.Gainsboro
            txtCost_SEV08U.BackColor = System.Drawing.Color.Gainsboro
        Else
            cmdSev8.Hide()
            txtCost_SEV08.ReadOnly = False
            txtCost_SEV08U.ReadOnly = False
            txtCost_SEV08.BackColor = color1
            txtCost_SEV08U.BackColor = color1
        End If
    End Sub

    ''' <summary>
    ''' Only the button's visibility depends on the argument. The SEV12 boxes are made editable with
    ''' color1 in both cases.
    ''' </summary>
    Private Sub cmdSev12Visible(ByVal visible As Boolean)

        If visible Then
            cmdSev12.Show()
        Else
            cmdSev12.Hide()
        End If
        txtCost_SEV12.ReadOnly = False
        txtCost_SEV12U.ReadOnly = False
        txtCost_SEV12.BackColor = color1
        txtCost_SEV12U.BackColor = color1

    End Sub


    ''' <summary>
    ''' Unlike the other handlers, this one checks dateAdmit instead of dateDsc and passes the
    ''' admission date to the dialog as gdate.
    ''' </summary>
    Private Sub cmdSev12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSev12.Click
        Try
            If DateofStr(Me.dateAdmit.Text) = "" Then
                MessageBox.Show("กรุณากรอกวันที่เข้ารับบริการ")
                Exit Sub
            End If

            Reg.SEV12 = txtCost_SEV12.Text
            Reg.SEV12U = txtCost_SEV12U.Text
            Dim frm As New frmCalSev12
            frm.maininscl = cboMainInscl.Right_id
            frm.gdate = dateAdmit.Text()
            frm.ReadonlyMode = Not cmdSave.Enabled
            frm.ShowDialog()
            txtCost_SEV12.Text = Reg.SEV12
            txtCost_SEV12U.Text = Reg.SEV12U
            frm.Dispose()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The discharge date and main right decide the result. Any row from CheckTableSev12 shows the
    ''' SEV12 button. An empty table hides it, and if dtSev12 was holding data, it clears that data
    ''' and resets both boxes to "0.00". For example, with no rows and dtSev12 already Nothing, the
    ''' button is hidden but the box text is left as it was.
    ''' </summary>
    Private Sub Checksev12()

        Dim DATEDS As String = DateofStr(dateDsc.Text)
        Dim hosp_main As String = cboMainInscl.Right_id

        ' The first argument is passed as an empty string; only the date and the main right vary
        ' between calls.
        Dim dt As DataTable = Lc_Business.CheckTableSev12("", DATEDS, hosp_main)


        If dt.Rows.Count <> 0 Then
            cmdSev12Visible(True)
        Else
            cmdSev12Visible(False)
            If dtSev12 IsNot Nothing Then
                dtSev12 = Nothing
                txtCost_SEV12.Text = "0.00"
                txtCost_SEV12U.Text = "0.00"
            End If
            Exit Sub
        End If


    End Sub
End Class
