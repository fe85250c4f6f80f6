Imports System.Xml

Public Class frmConfigHmain

    Private Sub frmConfigHmain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AddHandler txtHCode.KeyPress, AddressOf _eClaim.Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
            Framework.DataAccess.clsDataAccess.Lc_DataAcc.TypeDB = WinApp_DBType
            WinApp_StatusType = "StandAlone"
            Framework.DataAccess.clsDataAccess.Lc_DataAcc.getDB_Conn()
            Dim dset As DataSet = _
           Framework.Business.ClsBusiness.Lc_Business.ConfigHcode()
            If dset.Tables(0).Rows.Count > 0 Then
                Me.txtHCode.Text = dset.Tables(0).Rows(0)("hcode").ToString
                ' Runs the lookup on the stored code so the name and province boxes show before
                ' the user does anything.
                cmdSearchHCode_Click(Me.cmdSearchHCode, New System.EventArgs)
            End If
            Dim dtData As New DataTable
            dtData.Columns.Add("value")
            dtData.Columns.Add("name")
            dtData.Rows.Add("0", "กรุณาเลือกประเภทสถานพยาบาล")
            dtData.Rows.Add("1", "สถานพยาบาลหลัก")
            dtData.Rows.Add("2", "สถานพยาบาลที่รักษา")
            cboHtype.DataSource = dtData
            cboHtype.ValueMember = "value"
            cboHtype.DisplayMember = "name"
            ' SelectedValue matches against ValueMember, so both must be set first.
            cboHtype.SelectedValue = DefaultHtype
            hideHtype()

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdSaveHcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveHcode.Click
        Try
            ' The name box is only filled by a successful lookup and is cleared on any edit of the
            ' code, so a changed code cannot be saved until it has been looked up again.
            If txtHcodeName.Text.Trim = "" Then
                MessageBox.Show("กรุณาระบุรหัสหน่วยบริการ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim Str_Date As String = ""
            Dim result As Boolean

            Dim xmlD As New XmlDocument
            ' The file must already hold DefaultMaininscl and DefaultHtype nodes with a child node
            ' each; if not, the exception reaches the Catch below.
            xmlD.Load(XmlConfigDbPath)
            Dim nDefaultMaininscl As XmlNode = xmlD.SelectSingleNode("/Configuration/Configurations/DefaultMaininscl")
            nDefaultMaininscl.ChildNodes(0).InnerText = ComboInscl1.Right_id
            Dim nDefaultHtype As XmlNode = xmlD.SelectSingleNode("/Configuration/Configurations/DefaultHtype")
            nDefaultHtype.ChildNodes(0).InnerText = cboHtype.SelectedValue
            ' The file and the shared defaults are updated before the database step, so they keep
            ' the new values even when the insert fails.
            xmlD.Save(XmlConfigDbPath)
            DefaultMaininscl = ComboInscl1.Right_id
            DefaultHtype = cboHtype.SelectedValue

            result = Framework.BusinessEntity.clsBusinessEntity.Lc_BusinessEntity.Delete_ConfigHcode()
            ' Only this insert's result decides which message is shown.
            result = Framework.BusinessEntity.clsBusinessEntity.Lc_BusinessEntity.InstTables_L_CONFIGHCODE(Me.txtHCode.Text, Me.txtProvinceID.Text, _
            Framework.DataAccess.clsDataAccess.G_DBPathName, WinApp_StatusType, DateTime.Now)
            If result = True Then
                MessageBox.Show("บันทึกเสร็จเรียบร้อยแล้ว", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
                WinApp_HCode = ""
            Else
                MessageBox.Show("ไม่สามารถบันทึกข้อมูล กรุณาลองใหม่", "ผลการทำงาน", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtHCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtHCode.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                cmdSearchHCode_Click(cmdSearchHCode, New EventArgs)
                cmdSaveHcode.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub cmdCloseHcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCloseHcode.Click
        Me.Close()
    End Sub

    Private Sub cmdSearchHCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSearchHCode.Click
        Try
            ' Codes shorter than five characters stop here, and MaxLength keeps them from being
            ' longer.
            If txtHCode.Text.Trim.Length <> 5 Then
                MessageBox.Show("ใส่รหัสหน่วยบริการ 5 หลัก ", "แนะนำ", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim ds As DataSet = Nothing
            Dim status As Boolean = False
            Dim dt As DataTable = Framework.Business.ClsBusiness.Lc_Business.FnTableHospital(txtHCode.Text.Trim)
            If dt.Rows.Count <> 0 Then
                ' Writing the code back fires txtHCode_TextChanged, which clears the name and
                ' province boxes, so those must be filled after this line.
                Me.txtHCode.Text = dt.Rows(0).Item("hmain").ToString.Trim
                Me.txtHcodeName.Text = dt.Rows(0).Item("hname").ToString.Trim
                Me.txtProvinceID.Text = dt.Rows(0).Item("PROVINCE_ID").ToString.Trim
                status = True
                ds = Framework.Business.ClsBusiness.Lc_Business.FnTableProvince(txtProvinceID.Text.Trim)
                If ds.Tables("Table1").Rows.Count <> 0 Then
                    Me.txtProvinceName.Text = ds.Tables("Table1").Rows(0).Item("province_name").ToString.Trim
                    status = True
                Else
                    ' A hospital whose province is missing is treated as not found and clears the
                    ' code too.
                    Me.txtHCode.Text = ""
                    Me.txtHcodeName.Text = ""
                    Me.txtProvinceID.Text = ""
                    Me.txtProvinceName.Text = ""
                    status = False

                End If
            Else
                Me.txtHCode.Text = ""
                Me.txtHcodeName.Text = ""
                Me.txtProvinceID.Text = ""
                status = False
            End If
            If status = False Then
                MessageBox.Show("ไม่พบรหัสหน่วยบริการ กรุณาลองใหม่อีกครั้งหนึ่ง ", "แนะนำ", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            If ds IsNot Nothing Then ds.Dispose()

        Catch ex As Exception
            MessageBox.Show("มีข้อผิดพลาด ดังนี้ : " & ex.ToString, "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtHCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHCode.TextChanged
        Me.txtHcodeName.Text = ""
        txtProvinceID.Text = ""
        txtProvinceName.Text = ""
    End Sub

    Private Sub ComboInscl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboInscl1.SelectedIndexChanged
        hideHtype()
    End Sub

    Private Sub hideHtype()
        ' Facility type is only offered for schemes whose Right_main is "S".
        If ComboInscl1.Right_main = "S" Then
            lblHtype.Visible = True
            cboHtype.Visible = True
        Else
            lblHtype.Visible = False
            cboHtype.Visible = False
        End If
    End Sub
End Class
