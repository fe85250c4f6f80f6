' Holds claim line items as plain field containers. InstSurgery records one implant for a surgery
' claim. Instrument, Leaveday, ServiceItem and ServiceOther carry per-claim rows keyed by
' ECLAIM_NO and HCODE. IPADT unpacks one split text record into named fields. InstSurgery keeps
' type, type2 and announce_type in step in two ways: its type setter derives the other two, and
' getTypeFull goes the other way. Its sn_flag setter wipes the device fields when the flag is off.
' Leaveday.INSERT hands its fields to the business entity layer and returns that call's result.
Imports System.Data.OleDb
Imports _eClaim.Framework.BusinessEntity.clsBusinessEntity
'รายละเอียดค่ารักษาตามที่ สสจ.ตรวจสอบ
Public Class InstSurgery

#Region "Property"
    Public inst_code As String = ""
    ''' <summary>
    ''' _type is changed in three places: through the type setter, which derives type2 and
    ''' announce_type from it, and directly by getTypeFull and the sn_flag setter, which set those
    ''' two fields themselves.
    ''' </summary>
    Private _type As String = ""
    Public type2 As String = ""
    Public side As String = ""
    Public detail As String = ""
    Private _surgery_flag As String = ""
    Private _sn_flag As String = ""
    Public company_id As String = ""
    Public company_name As String = ""
    Public model_id As String = ""
    Public model_name As String = ""
    Public serial_number As String = ""
    Public lot_no As String = ""
    Public announce_type As String = ""

    Public Property sn_flag() As String
        Get
            Return _sn_flag
        End Get
        Set(ByVal value As String)
            _sn_flag = value
            ' An empty or "N" flag clears every device field, including type2 and announce_type,
            ' by direct assignment; detail and _surgery_flag are left as they are. Any other
            ' value, such as "Y", only stores the flag.
            If value = "" Or value = "N" Then
                inst_code = ""
                _type = ""
                type2 = ""
                side = ""
                company_id = ""
                company_name = ""
                model_id = ""
                model_name = ""
                serial_number = ""
                lot_no = ""
                announce_type = ""
            End If
        End Set

    End Property

    Public Property type() As String
        Get
            Return _type
        End Get
        Set(ByVal value As String)
            _type = value
            ' ToUpper makes the match ignore case, and a Nothing value throws here after _type is
            ' already stored. Example: "Revision UKA" gives type2 "UKA" and announce_type "R",
            ' while "TKA" gives an empty type2 and announce_type "N".
            Select Case value.ToUpper
                Case "REVISION TKA"
                    type2 = "TKA"
                    announce_type = "R"
                Case "REVISION UKA"
                    type2 = "UKA"
                    announce_type = "R"
                Case String.Empty
                    type2 = String.Empty
                    announce_type = String.Empty
                Case Else
                    type2 = String.Empty
                    announce_type = "N"
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Shadows hides Object.ToString only for references typed as InstSurgery; through an Object
    ''' reference the base method runs instead. The result has one line for each empty field among
    ''' type, company_id, lot_no and serial_number. Trim drops the last line break, so a complete
    ''' record gives an empty string.
    ''' </summary>
    Public Shadows Function ToString() As String
        Dim result As String = ""
        result &= If(Me.type = String.Empty, "ยังไม่ได้บันทึก ชนิดการผ่าตัด" & vbCrLf, String.Empty)
        result &= If(Me.company_id = String.Empty, "ยังไม่ได้บันทึก บริษัท, รุ่น" & vbCrLf, String.Empty)
        result &= If(Me.lot_no = String.Empty, "ยังไม่ได้บันทึก หมายเลขชุดการผลิต" & vbCrLf, String.Empty)
        result &= If(Me.serial_number = String.Empty, "ยังไม่ได้บันทึก SN" & vbCrLf, String.Empty)
        Return result.Trim
    End Function

    ''' <summary>
    ''' Rebuilds the full type label from a type2 and announce_type pair, the inverse of the type
    ''' setter. For example, ("TKA","R") gives "REVISION TKA" and ("UKA","N") gives "UKA". Any other
    ''' pair, including lower-case input, stores Type2 unchanged as the type. The parameters hide
    ''' the fields of the same name because VB ignores case, so only Me.announce_type reaches the
    ''' field. The field type2 is never updated, and announce_type always takes the argument.
    ''' </summary>
    Public Function getTypeFull(ByVal Type2 As String, ByVal announce_type As String) As String
        Dim tempType As String = ""
        If Type2 = "TKA" And announce_type = "N" Then
            _type = "TKA"
            Me.announce_type = announce_type
            tempType = _type
        ElseIf Type2 = "TKA" And announce_type = "R" Then
            _type = "REVISION TKA"
            Me.announce_type = announce_type
            tempType = _type
        ElseIf Type2 = "UKA" And announce_type = "N" Then
            _type = "UKA"
            Me.announce_type = announce_type
            tempType = _type
        ElseIf Type2 = "UKA" And announce_type = "R" Then
            _type = "REVISION UKA"
            Me.announce_type = announce_type
            tempType = _type
        Else
            _type = Type2
            Me.announce_type = announce_type
            tempType = _type
        End If
        Return tempType
    End Function
#End Region
End Class

Public Class FormattedText

End Class

#Region "DataTransfer"
'ใบส่งของเครื่องมือ
Public Class Instrument

    ''' <summary>
    ''' Every field is text with an empty default; amounts such as QTY and COST are neither parsed
    ''' nor checked in this class.
    ''' </summary>
    Public ECLAIM_NO As String = ""
    Public HCODE As String = ""
    Public FILENAME_SEND As String = ""

    Public CODE As String = ""
    Public UNIT As String = ""
    Public QTY As String = ""
    Public COST As String = ""
    Public RATECOST As String = ""
    Public TOTPAY1 As String = ""
    Public TOTCOPAY As String = ""
    Public CHOICE As String = ""

End Class
'รายวันกลับบ้าน
Public Class Leaveday
    Public ECLAIM_NO As String = ""
    Public HCODE As String = ""
    Public SEQ As String = ""
    Public DATEOUT As String = ""
    Public TIMEOUT As String = ""
    Public DATEIN As String = ""
    Public TIMEIN As String = ""
    Public LEAVEDAY As String = ""

    ''' <summary>
    ''' Passes the eight fields, in this order, to Lc_BusinessEntity.InstTables_M_LEAVEDAY and
    ''' returns its Boolean unchanged; no field is checked first.
    ''' </summary>
    Public Function INSERT() As Boolean

        Return Lc_BusinessEntity.InstTables_M_LEAVEDAY(ECLAIM_NO, HCODE, SEQ, DATEOUT, _
                TIMEOUT, DATEIN, TIMEIN, LEAVEDAY)

    End Function

End Class
'ค่าบริการทางการแพทย์
Public Class ServiceItem

    ''' <summary>
    ''' Amounts are kept as text preset to "0.00" rather than empty. No member derives the CHARGE_
    ''' or SUMSALL_ totals, so whoever fills the object must set them to agree with the SEV fields.
    ''' </summary>
    Public ECLAIM_NO As String = ""
    Public HCODE As String = ""
    Public SERVICETYPE As String = ""
    Public SEV01 As String = "0.00" 'ค่าตรวจ
    Public SEV02 As String = "0.00" 'ค่าเจาะเลือด
    Public SEV03 As String = "0.00" 'ค่าเวชภัณฑ์
    Public SEV04 As String = "0.00" 'ค่าเอ็กซ์เรย์
    Public SEV05 As String = "0.00" 'ค่าผ่าตัด
    Public SEV06 As String = "0.00" 'ค่าวิสัญญี
    Public SEV07 As String = "0.00" 'ค่าทำคลอด
    Public SEV08 As String = "0.00" 'ค่าห้องผ่าตัด
    Public SEV09 As String = "0.00" 'ค่าห้องคลอด
    Public SEV10 As String = "0.00" 'ค่ายา
    Public SEV11 As String = "0.00" 'ค่าห้อง
    Public SEV12 As String = "0.00" 'ค่าธรรมเนียมแพทย์
    Public SEV13 As String = "0.00" 'ค่าพยาบาล
    Public SEV14 As String = "0.00" 'ค่าธรรมเนียมพยาบาล
    Public SEV15 As String = "0.00" 'ค่าธรรมเนียมอื่นๆ
    Public SEV16 As String = "0.00" 'ค่าบริการโลหิต
    Public SEV17 As String = "0.00" 'ค่าอุปกรณ์
    Public SEV18 As String = "0.00" 'ค่าบริการทางการแพทย์อื่นๆ
    Public SEV19 As String = "0.00" 'ค่าธรรมเนียมรวม
    Public CHARGE_RF As String = "0.00" 'ค่าบริการทางการแพทย์ รวม S ต่อกลุ่ม ค่าธรรมเนียมทางการแพทย์
    Public CHARGE_OHTER As String = "0.00" 'ค่าบริการทางการแพทย์ รวม Sอื่นๆ ต่อกลุ่ม ค่าธรรมเนียมทางการแพทย์
    Public SUMSALL_1 As String = "0.00" '  ค่าบริการทางการแพทย์ รวมทุกกลุ่ม ค่าธรรมเนียมทางการแพทย์
    Public CHARGE_SELF As String = "0.00" 'ค่าใช้จ่าย ร่วมจ่าย ตามที่ระบบสิทธิ์เพื่อให้บริการ (บาท)
    Public CHARGE_RULE As String = "0.00" 'ค่าใช้จ่าย ร่วมจ่าย ตามเงื่อนไขของโรงพยาบาล
    Public SUMSALL_2 As String = "0.00" 'ค่าใช้จ่าย ร่วมจ่าย ตามที่ระบบสิทธิ์เพื่อให้บริการ (บาท) + ค่าใช้จ่าย ร่วมจ่าย ตามเงื่อนไขของโรงพยาบาล

End Class
'บริการของโรงพยาบาล
Public Class ServiceOther

    Public ECLAIM_NO As String = ""
    Public HCODE As String = ""
    Public UNIT As String = ""
    Public RATE As String = ""
    Public COST As String = ""
    Public TOTPAY1 As String = ""
    Public TOTCOPAY As String = ""

    Public Function CheckLength() As Boolean

    End Function

End Class

#Region "ประกันสังคม"
Public Class IPADT
    ''' <summary>
    ''' Unlike the other classes here, these fields have no initializer and stay Nothing until the
    ''' constructor assigns them.
    ''' </summary>
    Public AN As String
    Public HN As String
    Public IDTYPE As String
    Public PIDPAT As String
    Public NAMEPAT As String
    Public DOB As String
    Public SEX As String
    Public NATION As String
    Public DATEADM As String
    Public TIMEADM As String
    Public DATEDSC As String
    Public TIMEDSC As String
    Public DCONFIRM As String
    Public LEAVEDAY As String
    Public DISCHS As String
    Public DISCHT As String
    Public ADM_W As String
    Public SVCTYPE As String
    Public SVCCODE As String
    Public CHRGITEM As String
    Public AMOUNT As String
    Public PAY3 As String
    Public PAY4 As String
    Public PAY5 As String
    Public PAY6 As String
    Public UCHMAIN As String
    Public UCPURPROV As String
    Public UBCLASS As String
    Public UUC As String
    Public DZ8 As String
    Public PROJCODE As String
    Public EVENTCODE As String
    Public AUTHAE As String
    Public SVDOM As String
    Public AEDATE As String
    Public AETIME As String
    Public AETYPE As String
    Public REFMAINI As String
    Public IREFTYPE As String
    Public AUTHREFI As String
    Public REFMAINO As String
    Public OREFTYPE As String
    Public UCAE As String
    Public EMTYPE As String
    ''' <summary>
    ''' Maps fixed positions of a split record onto fields. It reads indices 0 to 6, 9 to 13 and 15
    ''' to 45, so data must hold at least 46 elements or an IndexOutOfRangeException is thrown. A
    ''' field whose index is not read keeps Nothing.
    ''' </summary>
    Public Sub New(ByVal data As String())
        Me.AN = data(0)
        Me.HN = data(1)
        Me.IDTYPE = data(2)
        Me.PIDPAT = data(3)
        Me.NAMEPAT = data(4)
        Me.DOB = data(5)
        Me.SEX = data(6)
        Me.NATION = data(9)
        Me.DATEADM = data(10)
        Me.TIMEADM = data(11)
        Me.DATEDSC = data(12)
        Me.TIMEDSC = data(13)
        Me.LEAVEDAY = data(15)
        Me.DISCHS = data(16)
        Me.DISCHT = data(17)
        Me.ADM_W = data(18)
        Me.SVCTYPE = data(19)
        Me.SVCCODE = data(20)
        Me.CHRGITEM = data(21)
        Me.AMOUNT = data(22)
        Me.PAY3 = data(23)
        Me.PAY4 = data(24)
        Me.PAY5 = data(25)
        Me.PAY6 = data(26)
        Me.UCHMAIN = data(27)
        Me.UCPURPROV = data(28)
        Me.UBCLASS = data(29)
        Me.UUC = data(30)
        Me.DZ8 = data(31)
        Me.PROJCODE = data(32)
        Me.EVENTCODE = data(33)
        Me.AUTHAE = data(34)
        Me.SVDOM = data(35)
        Me.AEDATE = data(36)
        Me.AETIME = data(37)
        Me.AETYPE = data(38)
        Me.REFMAINI = data(39)
        Me.IREFTYPE = data(40)
        Me.AUTHREFI = data(41)
        Me.REFMAINO = data(42)
        Me.OREFTYPE = data(43)
        Me.UCAE = data(44)
        Me.EMTYPE = data(45)
    End Sub

End Class
#End Region

#End Region
