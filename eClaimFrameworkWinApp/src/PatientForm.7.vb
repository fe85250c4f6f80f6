' Holds the shared behaviour of the patient registration form: empty overridable hooks for derived
' forms, import of instrument charge rows into dtSev15 with running totals on Reg, Enter-style
' focus moves, age and title filling, the 13-digit ID check, drug cost box locking and default
' hospital codes. The methods share the form's Reg record, dtSev15, dtDrug and the cboMainInscl
' selection. UpdateDrugCost copies Reg's drug totals into the cost boxes before calling
' cmdFindDrugVisible, so its test sees whether the boxes were read-only before that call locks
' them.
Imports _eClaim.Framework.Common
Imports System.Data.SqlClient
Imports _eClaim.Framework.DataAccess
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports _eClaim.Framework.BusinessEntity
Imports Janus.Windows.GridEX
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Components
Partial Public Class PatientForm
    Inherits System.Windows.Forms.Form
#Region "Declaration"
    Protected Enum patient_type
        OP
        IP
    End Enum
    Protected Enum FormState
        AddNew
        Edit
    End Enum

    ' Each registration form overrides these with its own work.
    Public Overridable Sub Save()
    End Sub
    Public Overridable Function SearchReg(ByVal strClaimNo As String) As Boolean
        Return False
    End Function
    Public Overridable Sub search12F(ByVal id As String)
    End Sub
    Public Overridable Sub CleardataControl()
    End Sub
    Public Overridable Sub LockCtrl()
    End Sub
    Public Overridable Sub UnLockCtrl()
    End Sub
    Public Overridable Sub setFormByMaininscl()
    End Sub
    Public Overridable Sub EnableControlByMaininscl()
    End Sub
    Public Overridable Sub setPanelPPCOM()
    End Sub
    Public Overridable Sub CheckANC()
    End Sub
    Public Overridable Sub CheckAttachment()
    End Sub

#End Region
#Region "New 24 04 2014"
    ''' <summary>
    ''' Adds one row to dtSev15 for the code and adds the paid and copay parts to Reg.SEV15 and
    ''' Reg.SEV15U. It returns False with nothing added when the paid amount is negative, when the
    ''' main right is "SSS", when gdate sorts before the literal in string order, or when MapSev15
    ''' finds no row. It returns True once the row is added.
    ''' </summary>
    Protected Function LoadImportSev15(ByVal code As String, ByVal qty As Integer, _
                                        ByVal totpay1 As Decimal, ByVal totcopay As Decimal, _
                                        ByVal gdate As String)

        If totpay1 < 0 Then Return False

        If cboMainInscl.Right_main = "SSS" Or gdate < "25591001" Then Return False

        ' dtSev15 is created on first use, so rows and Reg totals build up across calls until the
        ' table is replaced elsewhere.
        If dtSev15 Is Nothing Then dtSev15 = New EclaimDS.M_INSTRUMENTDataTable

        Dim dr As DataRow = ClsBusiness.Lc_Business.MapSev15(code, cboMainInscl.Right_id, gdate)

        If dr Is Nothing Then Return False

        Dim cost As Object = clsFunction.CastDec(dr("cost").ToString)

        Dim ratecost As Object = (cost * qty)

        ' With a unit cost above zero, payment is capped at cost × qty. For example, cost 100, qty
        ' 2 and totpay1 250 give ratecost 200, totpay1 200 and totcopay 50. A totpay1 of 150 stays
        ' as is and totcopay becomes 0. With a cost of zero, the amounts passed in are used
        ' unchanged.
        If (cost > 0) Then
            If totpay1 > ratecost Then
                totcopay = CDec(totpay1 - ratecost)
                totpay1 = CDec(ratecost)
            Else
                totcopay = 0
            End If

        End If


        Dim newRow As EclaimDS.M_INSTRUMENTRow = dtSev15.NewM_INSTRUMENTRow()
        With newRow
            .CODE = dr("code").ToString
            .NAME = dr("name").ToString
            .UNIT = dr("unit").ToString
            .COST = cost
            .QTY = qty
            .RATECOST = ratecost

            ' For this code the whole amount goes to copay: the row holds it as TOTCOPAY, totcopay
            ' takes it, and the subtraction leaves totpay1 at 0. So Reg.SEV15 gains nothing and
            ' Reg.SEV15U gains the full amount.
            If dr("code").ToString = "XXX15" Then '' Ngoại trú

                .TOTCOPAY = totpay1
                .TOTPAY1 = 0
                totcopay = totpay1

                If totcopay > totpay1 Then
                    totpay1 = totcopay - totpay1
                Else
                    totpay1 = totpay1 - totcopay
                End If

            Else
                .TOTCOPAY = totcopay
                .TOTPAY1 = totpay1

            End If


        End With
        dtSev15.AddM_INSTRUMENTRow(newRow)
        ' totpay1 and totcopay are ByVal, so the adjusted amounts reach the caller only through
        ' these Reg totals and the new row.
        Reg.SEV15 = clsFunction.CastDec(Reg.SEV15) + totpay1
        Reg.SEV15U = clsFunction.CastDec(Reg.SEV15U) + totcopay

        Return True
    End Function
#End Region

#Region "Method"

    ''' <summary>
    ''' Hàm đưa focus đến control kế tiếp, thay vì dùng tab
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub SelectNextControl()
        SelectNextControl(Me.ActiveControl)
    End Sub
    ''' <summary>
    ''' Hàm đưa focus đến control kế tiếp, thay vì dùng tab
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub SelectNextControl(ByVal ctrl As Control)

        ' The arguments mean forward, tab stops only, nested controls included and no wrap-around.
        ' At the last tab stop, focus stays where it is.
        MyBase.SelectNextControl(ctrl, True, True, True, False)
        ' A ComboBox that receives focus this way opens its list at once, so the user can pick an
        ' item without another key press.
        If TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
            CType(Me.ActiveControl, System.Windows.Forms.ComboBox).DroppedDown = True
        End If

    End Sub

    ''' <summary>
    ''' Hiển thị/Ẩn control nhập thông tin bệnh viện chuyển đến
    ''' </summary>
    ''' <param name="val"></param>
    ''' <remarks></remarks>
    Protected Sub hmainProvVisible(ByVal val As Boolean)
        ' The two labels and two text boxes are always shown or hidden together.
        lblProvinceHmain.Visible = val
        lblHmainZone.Visible = val
        txtProvinceHmain.Visible = val
        txtHmainZone.Visible = val
    End Sub

    ''' <summary>
    ''' tính năm/tháng của bệnh nhân trong form Register
    ''' </summary>
    ''' <param name="Bdate">Bith date</param>
    ''' <param name="regdate">register date</param>
    ''' <remarks></remarks>
    Protected Sub CalculaBirth(ByVal Bdate As Date, ByVal regdate As Date)
        Try
            ' DateDiff by year counts calendar year boundaries, so one is taken off when the
            ' birthday has not yet come in the register year.
            Dim y As Int16 = DateDiff(DateInterval.Year, Bdate, regdate)
            If (regdate.Month < Bdate.Month) Or ((Bdate.Month = regdate.Month) And (regdate.Day < Bdate.Day)) Then
                y = y - 1
            End If
            txtYear.Text = y
            ' Months come from the total month difference mod 12, less one if the day of the month
            ' is not reached yet. A result of -1 wraps to 11. For a birth date of 20 May 2000: on
            ' 10 April 2014 this gives 13 years and 10 months, and on 10 May 2014 it gives 13
            ' years and 11 months.
            txtMonth.Text = DateDiff(DateInterval.Month, Bdate, regdate) Mod 12
            If (regdate.Day < Bdate.Day) Then
                txtMonth.Text -= 1
                If txtMonth.Text = -1 Then
                    txtMonth.Text = 11
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hàm kiểm tra MOD11
    ''' </summary>
    ''' <param name="strPid">Chuỗi pid</param>
    ''' <remarks></remarks>
    Protected Sub MOD11(ByVal strPid As String)
        Dim MChk As Boolean = False
        Dim strTempPid As String = ""
        Try
            strTempPid = Trim(strPid)
            ' An underscore or space means the masked ID box is not fully filled. The user is
            ' told, then focus returns to the box and the key sequence ends by selecting all its
            ' text for retyping.
            If strPid.IndexOf("_") > -1 Or strPid.IndexOf(" ") > -1 Then

                MsgBox("กรุณากรอกเลขบัตรประชาชนให้ครบ 13 หลัก" & " :" & strTempPid, MsgBoxStyle.OkOnly, "ตรวจสอบ")
                txtID_Card.Focus()
                SendKeys.Send("{END}")
                SendKeys.Send("{DEL}")
                SendKeys.Send("{HOME}")
                SendKeys.Send("^A")

                Exit Sub
            End If

            ' The checksum is checked only for exactly 13 characters; other lengths do nothing. If
            ' the check fails, the user may still accept the ID with Yes. Either Yes or a passing
            ' ID moves focus to the next control, while No sends focus back to the box.
            If Len(strTempPid) = 13 Then
                MChk = ClsBusiness.Lc_Business.checkMod11(strTempPid)
                If MChk = False Then
                    If MsgBox("เลขบัตรประจำตัวประชาชนผิดพลาด" & vbCrLf _
                              & "ยืนยันข้อมูลหรือไม่ ", MsgBoxStyle.YesNo, "ตรวจสอบ") = MsgBoxResult.No Then
                        txtID_Card.Focus()
                        SendKeys.Send("{END}")
                        SendKeys.Send("{DEL}")
                        SendKeys.Send("{HOME}")
                        SendKeys.Send("^A")
                        Exit Sub
                    End If
                End If
                SelectNextControl(txtID_Card)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' kiểm tra tuổi bệnh nhân là trẻ em thì gán chức danh ma bệnh nhân
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub CheckAge()
        ' Age comes from the year box. At 15 or more, a male gets title 3. A female's title
        ' changes only if it is still the girl title 2: marital status index 1 to 4 gives title 5,
        ' and any other index gives title 4. Under 15, the title is set to 1 or 2 by sex.
        If (clsFunction.CastInt(txtYear.Text) >= 15) Then
            ' nguoi lon
            If txtSex.Text = "ชาย" Then
                cboTitle_Name.Text = "3 นาย"
            Else
                If (cboTitle_Name.Text = "2 ด.ญ.") Then
                    If (cboStatus.SelectedIndex >= 1) And (cboStatus.SelectedIndex <= 4) Then
                        cboTitle_Name.Text = "5 นาง"
                    Else
                        cboTitle_Name.Text = "4 น.ส."
                    End If
                End If

            End If
        Else
            ' tre em
            If clsFunction.CastInt(txtYear.Text) < 15 Then
                If txtSex.Text = "ชาย" Then
                    cboTitle_Name.Text = "1 ด.ช."
                Else
                    cboTitle_Name.Text = "2 ด.ญ."
                End If
            End If
        End If

    End Sub

#End Region

#Region "Event"
    ''' <summary>
    ''' chọn lại tiep tuc dieu tri
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cboRelateInscl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRelateInscl.SelectedIndexChanged
        ' Relation value "0" copies the card ID and full name into the owner fields and locks
        ' them. Any other value unlocks them but keeps the text that was copied earlier.
        If cboRelateInscl.SelectedValue Is Nothing Then Exit Sub
        If cboRelateInscl.SelectedValue.ToString = "0" Then
            txtPid2.Text = txtID_Card.Text
            txtPid2.Enabled = False
            txtOwnName.Text = txtFname.Text & " " & txtLname.Text
            txtOwnName.Enabled = False
        Else
            txtPid2.Enabled = True
            txtOwnName.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' sinh ngầm thời gian
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtTimeAdmit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeAdmit.TextChanged
        ' Every edit of the admit time overwrites both diagnosis and procedure times, so a time
        ' typed there by hand is lost on the next admit time change.
        txtTimeICD10.Text = txtTimeAdmit.Text
        txtTimeICDCM.Text = txtTimeAdmit.Text
    End Sub

#End Region

#Region "Check Drug Pannel"


    Protected Sub cmdFindDrugVisible(ByVal visible As Boolean)

        ' While the drug panel is shown, the four drug cost boxes are read-only and greyed. Hiding
        ' the panel makes them editable again with their normal colours.
        If visible Then
            pnlDrugF7.Show()
            cmdFindDrug.Show()

            If (True Or cboMainInscl.Right_id <> "UCS" Or (dtDrug IsNot Nothing AndAlso dtDrug.Rows.Count > 0)) Then

                txtCost_SEV03.ReadOnly = True
                txtCost_SEV03U.ReadOnly = True
                txtCost_SEV04.ReadOnly = True
                txtCost_SEV04U.ReadOnly = True
                txtCost_SEV03.BackColor = System.Drawing.Color.Gainsboro
                txtCost_SEV03U.BackColor = System.Drawing.Color.Gainsboro
                txtCost_SEV04.BackColor = System.Drawing.Color.Gainsboro
                txtCost_SEV04U.BackColor = System.Drawing.Color.Gainsboro
            Else
                txtCost_SEV03.ReadOnly = False
                txtCost_SEV03U.ReadOnly = False
                txtCost_SEV04.ReadOnly = False
                txtCost_SEV04U.ReadOnly = False
                txtCost_SEV03.BackColor = color1
                txtCost_SEV03U.BackColor = color1
                txtCost_SEV04.BackColor = System.Drawing.Color.WhiteSmoke
                txtCost_SEV04U.BackColor = System.Drawing.Color.WhiteSmoke

            End If
        Else
            pnlDrugF7.Hide()
            cmdFindDrug.Hide()
            txtCost_SEV03.ReadOnly = False
            txtCost_SEV03U.ReadOnly = False
            txtCost_SEV04.ReadOnly = False
            txtCost_SEV04U.ReadOnly = False
            txtCost_SEV03.BackColor = color1
            txtCost_SEV03U.BackColor = color1
            txtCost_SEV04.BackColor = System.Drawing.Color.WhiteSmoke
            txtCost_SEV04U.BackColor = System.Drawing.Color.WhiteSmoke

        End If
    End Sub

    Protected Sub UpdateDrugCost()
        Dim flag_UCS As Boolean = IIf(cboMainInscl.Right_id = "UCS", True, False)
        Dim flag_Drug_F7 As Boolean = IIf(dtDrug IsNot Nothing AndAlso dtDrug.Rows.Count > 0, True, False)
        ' The boxes are refreshed from Reg's drug totals unless the right is UCS, no drug rows are
        ' loaded and the boxes are still editable. In that case, typed values are kept.
        If txtCost_SEV03.ReadOnly OrElse flag_UCS = False OrElse flag_Drug_F7 Then
            txtCost_SEV03.Text = Reg.SEV03
            txtCost_SEV03U.Text = Reg.SEV03U
            txtCost_SEV04.Text = Reg.SEV04
            txtCost_SEV04U.Text = Reg.SEV04U
        End If
        ' This is called after the refresh, so the boxes are locked only after the read-only check
        ' above has run.
        cmdFindDrugVisible(True)
    End Sub

#End Region


#Region "Setup hmain and hcode"
    Protected Sub setDefaultHmain_Hcode()

        ' The same code and name from Win_HCODE go into the main hospital fields for DefaultHtype
        ' "1" or into the hcode fields for "2". The matching lookup grid is hidden. Any other type
        ' leaves both sets unchanged.
        Dim hcodeCode As String = clsFunction.getCode(ClsVariableShare.Win_HCODE)
        Dim hcodeName As String = clsFunction.getName(ClsVariableShare.Win_HCODE)
        Select Case EclaimModule.DefaultHtype
            Case "1"

                txtHmain.Text = hcodeCode
                dvgDisplayHmain.Visible = False
                txtHmainName.Text = hcodeName

            Case "2"
                txtHcode.Text = hcodeCode
                dvgDisplayHcode.Visible = False
                txtHcodeName.Text = hcodeName
        End Select
    End Sub

#End Region


End Class
