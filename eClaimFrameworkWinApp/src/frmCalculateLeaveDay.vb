''' <summary>
''' Lets the user record leave periods during a hospital stay and totals the leave days and minutes.
''' The caller sets the admission and discharge times through the write-only properties, and may
''' fill lviLeaveDay with earlier rows. Load shows those rows and totals them. Each Add click checks
''' one leave period against minDate and the discharge time, then appends a row and updates the
''' totals. Delete removes the selected rows and reverses their totals. Close writes the day total
''' to ClsVariableShare.WinApp_Los and copies the rows back into lviLeaveDay.
''' </summary>
Public Class frmCalculateLeaveDay
    Private Lc_DateAdm As Date
    Private Lc_TimeAdm As String
    Private Lc_DateDsc As Date
    Private Lc_TimeDsc As String
    Dim backHomeDate As Date
    Dim backHosDate As Date
    ''' <summary>
    ''' Earliest time a new leave may start: the admission time at first, then the return time of
    ''' the most recently added or last remaining row.
    ''' </summary>
    Dim minDate As Date
    Dim totalAdmitMinute As Integer
    Dim totalLeaveMinute As Integer = 0
    ''' <summary>
    ''' SetTimeAdm must be set first, because this reads Lc_TimeAdm as "HH:mm": characters 0–1 are
    ''' hours and everything after index 3 is minutes, so a date with "08:30" becomes that day at
    ''' 08:30.
    ''' </summary>
    Friend WriteOnly Property SetDateAdmit() As Date
        Set(ByVal value As Date)
            Lc_DateAdm = value.AddMinutes(Convert.ToDouble(Lc_TimeAdm.Substring(3)))
            Lc_DateAdm = Lc_DateAdm.AddHours(Convert.ToDouble(Lc_TimeAdm.Substring(0, 2)))
            minDate = Lc_DateAdm
        End Set
    End Property
    Friend WriteOnly Property SetTimeAdm() As String
        Set(ByVal value As String)
            Lc_TimeAdm = value
        End Set
    End Property
    ''' <summary>
    ''' Like SetDateAdmit, this needs SetTimeDsc to be set first, or Lc_TimeDsc is Nothing and
    ''' Substring fails.
    ''' </summary>
    Friend WriteOnly Property SetDateDsc() As Date
        Set(ByVal value As Date)
            Lc_DateDsc = value.AddMinutes(Convert.ToDouble(Lc_TimeDsc.Substring(3)))
            Lc_DateDsc = Lc_DateDsc.AddHours(Convert.ToDouble(Lc_TimeDsc.Substring(0, 2)))
        End Set
    End Property
    Friend WriteOnly Property SetTimeDsc() As String
        Set(ByVal value As String)
            Lc_TimeDsc = value
        End Set
    End Property

    Private Sub frmCulateLeaveDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            lblDateAdm.Text = Lc_DateAdm.ToShortDateString & " " & Lc_DateAdm.ToShortTimeString
            lblDateDsc.Text = Lc_DateDsc.ToShortDateString & " " & Lc_DateDsc.ToShortTimeString
            lsvLeaveDetails.Columns.Add("DateLeave", "Date Leave", 80, HorizontalAlignment.Right, "")
            lsvLeaveDetails.Columns.Add("TimeLeave", "Time Leave", 80, HorizontalAlignment.Right, "")
            lsvLeaveDetails.Columns.Add("DateBack", "Date Back", 80, HorizontalAlignment.Right, "")
            lsvLeaveDetails.Columns.Add("TimeBack", "Time Back", 80, HorizontalAlignment.Right, "")
            lsvLeaveDetails.Columns.Add("LeaveDay", "LeaveDay", 80, HorizontalAlignment.Right, "")
            lsvLeaveDetails.View = View.Details
            lsvLeaveDetails.GridLines = True
            ' Whole minutes from admission to discharge; btnAddLeaveDay_Click subtracts
            ' totalLeaveMinute from this for its 240-minute check.
            totalAdmitMinute = DateDiff(DateInterval.Minute, Lc_DateAdm, Lc_DateDsc)

            If Not lviLeaveDay Is Nothing Then
                Dim leaveday As Integer = 0
                For Each ilv As ListViewItem In lviLeaveDay
                    ' Clone gives the form's list its own items, so the list owns them and
                    ' lviLeaveDay keeps separate ones; column 4 holds each row's leave days.
                    lsvLeaveDetails.Items.Add(ilv.Clone())
                    leaveday += CInt(ilv.SubItems(4).Text)
                    totalLeaveMinute += DateDiff(DateInterval.Minute, rowDate(ilv, 0), rowDate(ilv, 2))
                    ' The rows are taken in order, so minDate ends as the return time of the last
                    ' row, and the next leave cannot start before it.
                    minDate = rowDate(ilv, 2)
                Next
                txtLeaveDay.Text = leaveday
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DateAMD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ccBackHomeDate.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' A back-home date later than today is rejected and focus stays on the date box.
                If ccBackHomeDate.Value > Today Then
                    MessageBox.Show("คุณป้อนข้อมูลวันเดือนปีเกิด เกินวันที่ปัจจุบัน กรุณาป้อนวันเดือนปีเกิดอีกครั้ง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ccBackHomeDate.Focus()
                    Exit Sub
                End If
                ' Enter on an empty date jumps to Close; otherwise focus moves on to the time box.
                If ccBackHomeDate.IsNullDate Then
                    cmdClose.Focus()
                Else
                    txtBackHomeTime.Focus()
                    txtBackHomeTime.SelectAll()
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DateAMD_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ccBackHomeDate.ValueChanged
        Try
            If ccBackHomeDate.IsNullDate Then Exit Sub

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DateHome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ccBackHosDate.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                txtBackHosTime.Focus()
                txtBackHosTime.SelectAll()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DateHome_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ccBackHosDate.ValueChanged
        Try
            If ccBackHosDate.IsNullDate Then Exit Sub

        Catch ex As Exception

        End Try
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            ' Any exception here is caught and swallowed, and the form then stays open.
            ClsVariableShare.WinApp_Los = txtLeaveDay.Text
            If lsvLeaveDetails.Items.Count <> 0 Then
                ' The array is resized to fit the rows exactly before CopyTo; an empty list sets
                ' it to Nothing, which Load treats as having no rows.
                ReDim lviLeaveDay(lsvLeaveDetails.Items.Count - 1)
                lsvLeaveDetails.Items.CopyTo(lviLeaveDay, 0)
            Else
                lviLeaveDay = Nothing
            End If
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnAddLeaveDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLeaveDay.Click
        If ccBackHosDate.IsNullDate = True Then
            MessageBox.Show("คุณยังไม่ได้ป้อนข้อมูลวันเดือนปี วันที่กลับมาโรงพยาบาล กรุณาป้อนวันเดือนปีก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ccBackHosDate.Focus()
            Exit Sub
        End If
        If ccBackHomeDate.IsNullDate = True Then
            MessageBox.Show("คุณยังไม่ได้ป้อนข้อมูลวันเดือนปี วันที่ลากลับบ้าน กรุณาป้อนวันเดือนปีก่อน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ccBackHomeDate.Focus()
            Exit Sub
        End If
        ' An empty time box reads "  :", which becomes "00:00"; a missing minute part becomes
        ' ":00", so the Substring calls below always find "HH:mm".
        If txtBackHomeTime.Text = "  :" Then
            txtBackHomeTime.Text = "00:00"
        End If
        If txtBackHosTime.Text = "  :" Then
            txtBackHosTime.Text = "00:00"
        End If
        If txtBackHomeTime.Text.Substring(3).Trim = "" Then
            txtBackHomeTime.Text = txtBackHomeTime.Text.Substring(0, 2) & ":00"
        End If
        If txtBackHosTime.Text.Substring(3).Trim = "" Then
            txtBackHosTime.Text = txtBackHosTime.Text.Substring(0, 2) & ":00"
        End If

        backHomeDate = ccBackHomeDate.Value.AddHours(txtBackHomeTime.Text.Substring(0, 2))
        backHomeDate = backHomeDate.AddMinutes(txtBackHomeTime.Text.Substring(3))
        backHosDate = ccBackHosDate.Value.AddHours(txtBackHosTime.Text.Substring(0, 2))
        backHosDate = backHosDate.AddMinutes(txtBackHosTime.Text.Substring(3))

        ' The leave must start no earlier than minDate, which stops it overlapping admission or
        ' the previous leave, and its return must not come before it starts.
        If backHomeDate < minDate Or backHosDate < backHomeDate Then
            MessageBox.Show("ข้อมูลไม่ถูกต้อง วันที่ลากลับบ้านน้อยว่าวันที่เข้ารับการรักษาหรือการลาครั้งล่าสุด", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ccBackHomeDate.Focus()
            Exit Sub
        End If

        If backHosDate > Lc_DateDsc Then
            MessageBox.Show("ข้อมูลไม่ถูกต้อง ข้อมูลการลามากกว่าวันที่จำหน่าย", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ccBackHosDate.Focus()
            Exit Sub
        End If
        If backHosDate < backHomeDate Then
            MessageBox.Show("ข้อมูลไม่ถูกต้อง วันที่กลับมามีค่ามากกว่าวันที่ลากลับบ้าน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ccBackHosDate.Focus()
            Exit Sub
        End If
        Dim leaveDay As Integer

        ' CalLeaveDay applies the same rule. A stay whose admission and discharge dates are at
        ' most one calendar day apart gives 0. Otherwise, a leave that starts on the admission day
        ' counts one day fewer. Example: admitted on the 1st, out on the 1st and back on the 3rd
        ' gives 2−1=1; out on the 5th and back on the 7th gives 2.
        If DateDiff(DateInterval.DayOfYear, Lc_DateAdm.Date, Lc_DateDsc.Date) <= 1 Then
            leaveDay = 0
        Else
            If DateDiff(DateInterval.DayOfYear, backHomeDate.Date, Lc_DateAdm.Date) = 0 Then
                leaveDay = DateDiff(DateInterval.DayOfYear, backHomeDate.Date, backHosDate.Date) - 1
                If leaveDay < 0 Then
                    leaveDay = 0
                End If
            Else
                leaveDay = DateDiff(DateInterval.DayOfYear, backHomeDate.Date, backHosDate.Date)
            End If
        End If
        ' Dates as dd/MM/yyyy, the form DateofStr reads when the claim saves them (a short date may be d/M/yyyy).
        Dim listArr() As String = {backHomeDate.ToString("dd/MM/yyyy"), txtBackHomeTime.Text, backHosDate.ToString("dd/MM/yyyy"), txtBackHosTime.Text, leaveDay.ToString}
        Dim listAdd As New ListViewItem(listArr)

        lsvLeaveDetails.Items.Add(listAdd)
        ' The next leave must start at or after this return.
        minDate = backHosDate
        txtLeaveDay.Text = Convert.ToInt16(txtLeaveDay.Text) + leaveDay
        totalLeaveMinute += DateDiff(DateInterval.Minute, backHomeDate, backHosDate)

        ' Warns, without blocking the add, when the stay minus all leave is under 240 minutes.
        ' Example: 300 admitted minutes minus 90 minutes of leave leaves 210, which triggers the
        ' warning.
        If totalAdmitMinute - totalLeaveMinute < 240 Then
            MessageBox.Show("เวลานอนรวมน้อยกว่า 4 ชม. ต้องบันทึกข้อมูลเป็นผู้ป่วยนอก")
        End If

        ' Clears the inputs for the next entry; the row and the totals are already updated.
        ccBackHosDate.Text = ""
        ccBackHomeDate.Text = ""
        txtBackHomeTime.Text = ""
        txtBackHosTime.Text = ""
        ccBackHomeDate.Focus()
    End Sub

    ''' <summary>
    ''' Shared form of the leave-day rule in btnAddLeaveDay_Click, so callers can use it without
    ''' opening the form. It takes admission, discharge, leave-out and return dates; only their date
    ''' parts are used.
    ''' </summary>
    Public Shared Function CalLeaveDay(ByVal dateadm As Date, ByVal datedsc As Date, ByVal dateout As Date, ByVal datein As Date) As Int16
        Dim leaveDay As Int16
        If DateDiff(DateInterval.DayOfYear, dateadm.Date, datedsc.Date) <= 1 Then
            leaveDay = 0
        Else
            If DateDiff(DateInterval.DayOfYear, dateout.Date, dateadm.Date) = 0 Then
                leaveDay = DateDiff(DateInterval.DayOfYear, dateout.Date, datein.Date) - 1
                If leaveDay < 0 Then
                    leaveDay = 0
                End If
            Else
                leaveDay = DateDiff(DateInterval.DayOfYear, dateout.Date, datein.Date)
            End If
        End If
        Return leaveDay
    End Function

    ''' <summary>
    ''' Builds a Date from the date text in column col and the "HH:mm" text in col+1; col 0 gives
    ''' the leave start and col 2 gives the return.
    ''' </summary>
    Private Function rowDate(ByVal lvi As ListViewItem, ByVal col As Integer) As Date
        Dim d As Date = lvi.SubItems(col).Text
        d = d.AddHours(CInt(lvi.SubItems(col + 1).Text.Substring(0, 2)))
        Return d.AddMinutes(CInt(lvi.SubItems(col + 1).Text.Substring(3, 2)))
    End Function

    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Try
            Dim intCount As Integer = CType(lsvLeaveDetails.SelectedItems.Count - 1, Integer)
            ' The loop always takes SelectedItems(0), because each removal drops that item from
            ' the selection; it runs once per selected row.
            For i As Integer = 0 To intCount
                ' The days and minutes of each removed row are subtracted so the totals match the
                ' rows that remain.
                txtLeaveDay.Text = CInt(txtLeaveDay.Text) - CInt(lsvLeaveDetails.SelectedItems(0).SubItems(4).Text)
                Dim lvw As ListViewItem = lsvLeaveDetails.SelectedItems(0)
                totalLeaveMinute -= DateDiff(DateInterval.Minute, rowDate(lvw, 0), rowDate(lvw, 2))
                lsvLeaveDetails.Items.Remove(lvw)
            Next
            ' minDate is reset to the last remaining row's return time, or to the admission time
            ' when no rows remain.
            If lsvLeaveDetails.Items.Count <> 0 Then
                minDate = lsvLeaveDetails.Items(lsvLeaveDetails.Items.Count - 1).SubItems(2).Text
                minDate = minDate.AddHours(CInt(lsvLeaveDetails.Items(lsvLeaveDetails.Items.Count - 1).SubItems(3).Text.Substring(0, 2)))
                minDate = minDate.AddMinutes(CInt(lsvLeaveDetails.Items(lsvLeaveDetails.Items.Count - 1).SubItems(3).Text.Substring(3, 2)))
            Else
                minDate = Lc_DateAdm
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub txtBackHomeTime_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBackHomeTime.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBackHomeTime.Text = txtBackHomeTime.Text
            ' Enter moves through the fields in order: back-home time, return date, return time,
            ' then the Add button.
            ccBackHosDate.Focus()
        End If
    End Sub
    Private Sub txtBackHosTime_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtBackHosTime.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBackHosTime.Text = txtBackHosTime.Text
            btnAddLeaveDay.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both time boxes share this Leave handler; it uses a late-bound call on sender.
    ''' </summary>
    Private Sub timeControl(ByVal sender As Object, ByVal e As EventArgs) Handles txtBackHomeTime.Leave, txtBackHosTime.Leave
        sender.text = sender.text
    End Sub

End Class
