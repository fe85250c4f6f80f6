' Creates an appeal copy of an existing claim whose number is typed into TextBox1, run from
' Button1. The claim's register row is reloaded. A status "4" claim is re-inserted under a fresh
' claim number, and its related tables are copied along with it. A status "6" claim instead has
' its "E" ePac record reset. The ePac status update runs afterwards for any status, and every
' failure ends in an error message box.
Imports _eClaim.Framework.Business 'Add On
Imports _eClaim.Framework.BusinessEntity 'Add On
Public Class frmTextAppeal

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.ePac()
    End Sub

    Private Sub ePac()

        Dim ds As DataSet = New DataSet()
        Dim strSource As String = "" ' Added on 12/09/2014
        Dim strHosContact As String = "" ' Added on 12/09/2014

        Dim dt As DataTable
        Dim mTable() As String = GetMTableExceptRegister()


        Try
            strSource = "A"
            strHosContact = "7"

            Dim reClaimNo As String = ClsVariableShare.Win_HCODE
            ' Fetched before the status check, but only the status "4" branch uses it.
            Dim eclaimNo As String = Lc_Business.GetNewClaimNo()
            Dim drReply As DataRow

            dt = Lc_Business.FnTableRegisterData(TextBox1.Text, "").Tables(0)
            drReply = dt.Rows(0)
            If dt.Rows(0)("STATUS") = "4" Then
                ' SetAdded works only on an Unchanged row, so it comes before the field edits; the
                ' adapter then inserts a copy and leaves the original row as stored.
                drReply.SetAdded()


                drReply("ECLAIM_NO") = eclaimNo
                drReply("STATUS") = "0"
                drReply("PARENT_ECLAIM_NO") = TextBox1.Text
                drReply("SOURCE") = strSource ' Added on 12/09/2014
                ' A claim number shorter than ten characters throws here and is reported by the
                ' catch below.
                drReply("epac_id") = TextBox1.Text.Substring(0, 10) ' Added on 12/09/2014


                Lc_Business.AdapterUpdate(dt)

                ' ============ update ข้อมูลตารางอื่นๆ =====================

                For Each dr As String In mTable

                    Dim dts As DataTable = Lc_Business.ExTable(dr, TextBox1.Text).Tables(0)
                    For Each dtr As DataRow In dts.Rows


                        ' Uses the same insert-as-copy step as the register row, so each related
                        ' row is duplicated under the new claim number.
                        dtr.SetAdded()

                        dtr("ECLAIM_NO") = eclaimNo


                    Next
                    Lc_Business.AdapterUpdate(dts)
                Next

            ElseIf dt.Rows(0)("STATUS") = "6" And strSource = "A" Then ' ================================================================================
                ' เพิ่มเงื่อนไข 22/02/2017  ถ้าสถานะเป็น 6 คือผ่านไปแล้ว แต่ถูกส่งกลับไปรอตรวจสอบใหม่ ใช้พิมพ์ Appeal อีกรอบ สถานะก็เป็น ถูกลง // สถานะ Epac ต้องถูกเปลี่ยนเป็นถูกลงด้วย ถ้าไม่เปลี่ยน ลงไปแล้วจะไม่โชว์ขึ้น
                ' แก้ปัญหา Appeal แล้ว Epac ไม่ถูกลง ไม่เปลี่ยนสถานะภายใน Epac เอง ค้างอยู่ตรวจสอบนอก ->> เกิดจาก SQL เดิม ( A->2 ) ไม่ตรงกับ B->3 เลยไม่update สถานะ
                Dim dtE As DataTable = Lc_Business.FnEpac(drReply("ECLAIM_NO").ToString(), "E").Tables(0)
                If dtE.Rows.Count > 0 Then
                    dtE.Rows(0)("STATUS") = "0"
                    dtE.Rows(0)("SOURCE") = strSource
                    dtE.Rows(0)("epac_id") = drReply("ECLAIM_NO").ToString().Substring(0, 10)

                    Lc_Business.AdapterUpdate(dtE)
                End If
            End If


            ' Update ข้อมูลสถานะใน ePac

            Lc_BusinessEntity.ePac(TextBox1.Text, drReply("HN").ToString, drReply("DATEADM").ToString, drReply("TIMEADM").ToString, strHosContact, TextBox1.Text.Substring(0, 10))


        Catch ex As Exception
            MessageBox.Show(ex.ToString, "เกิดข้อผิดพลาด")
        End Try

    End Sub

End Class
