' Holds one claim registration record: patient, admission, insurance, referral and per-category
' charge fields, all kept as strings, plus child data tables for the detail rows. Date setters
' move 8-digit dates below 22000000 up by 5430000, and GYEAR takes 543 back off the year. The
' WEIGHT setter rescales raw weights by the patient's age in days, so DOB and DATEADM must be set
' before WEIGHT. ReadFormattedText fills the record from a split text line and calls ProcessData
' to derive AGE and TITLES. SumsAll and SumsAllu total the charge fields, and Update and Insert
' pass the whole object to the business entity layer.
Imports System.Data
Imports _eClaim.Framework.Common.clsFunction


Public Class RegisterData
    Public ECLAIM_NO As String
    Public HCODE As String
    Public HN As String
    Public AN As String
    ''' <summary>
    ''' Fields with a leading underscore are the stores behind the DATEADM, DATEDSC, DOB and AEDATE
    ''' properties. Writing them directly skips the year shift those setters apply.
    ''' </summary>
    Public _DATEADM As String
    Public TIMEADM As String
    Public _DATEDSC As String
    Public TIMEDSC As String
    Public PERSON_TYPE As String
    Public IDTYPE As String
    Public PID As String
    Public TITLES As String
    Public FNAME As String
    Public LNAME As String
    Public _DOB As String
    Public SEX As String
    ''' <summary>
    ''' Private so that weights only come in through the WEIGHT setter, which rescales them.
    ''' </summary>
    Private _WEIGHT As String
    Public AGE As String
    Public AGE_MM As String
    Public MARRY_STATUS As String
    Public NATIONS As String
    Public OCCUPA As String
    Public HMAIN As String
    Public INSCL As String
    Public MAININSCL As String
    Public PROHMAIN As String
    Public PROZONE As String
    Public DEMAND_CLAIM_OPD As String
    Public DEMAND_CLAIM_IPD As String
    Public CLAIMCODE As String
    Public PROJCODE As String
    Public REFER_STATUS As String
    Public HMAIN_REFER_IN As String
    Public REFER_IN_CAUSE As String
    Public HMAIN_REFER_OUT As String
    Public REFER_OUT_CAUSE As String
    Public REFERCODE As String
    Public DISCHS As String
    Public DISCHT As String
    Public LOS As String
    Public SVCTYPE As String
    Public UUC As String
    Public AETYPE As String
    Public _AEDATE As String
    Public AETIME As String
    Public STATUS As String
    Public PARENT_ECLAIM_NO As String
    Public DATETIMEADJ As String
    Public PDX As String
    Public PDX_NAME As String
    Public PDX_DRDX As String
    Public SUMS_HC As String
    Public SUMS_PPCOM As String
    Public SUMS_SERVICEITEM As String
    Public SOURCE As String
    Public EXPORTDATE As String
    Public NOTEDATE As String
    Public EPAC_ID As String
    Public SEV01 As String
    Public SEV02 As String
    Public SEV03 As String
    Public SEV04 As String
    Public SEV05 As String
    Public SEV06 As String
    Public SEV07 As String
    Public SEV08 As String
    Public SEV09 As String
    Public SEV10 As String
    Public SEV11 As String
    Public SEV12 As String
    Public SEV13 As String
    Public SEV14 As String
    Public SEV15 As String
    Public SEV16 As String
    Public SEV17 As String
    Public SEV18 As String
    Public SEV19 As String
    Public SEV01U As String
    Public SEV02U As String
    Public SEV03U As String
    Public SEV04U As String
    Public SEV05U As String
    Public SEV06U As String
    Public SEV07U As String
    Public SEV08U As String
    Public SEV09U As String
    Public SEV10U As String
    Public SEV11U As String
    Public SEV12U As String
    Public SEV13U As String
    Public SEV14U As String
    Public SEV15U As String
    Public SEV16U As String
    Public SEV17U As String
    Public SEV18U As String
    Public SEV19U As String
    Public SEVPPCOM As String
    Public CHARGE_RF As String
    Public CHARGE_OHTER As String
    Public SUMSALL_1 As String
    Public CHARGE_SELF As String
    Public CHARGE_RULE As String
    Public SUMSALL_2 As String
    Public ATTACHFILES As String
    Public APPEAL_TYPE As String
    Public TRAN_ID As String
    Public DOCNO As String
    Public DEPARTMENT_CODE As String
    Public DEPARTMENT_NAME As String
    Public OWNRIGHTPID As String
    Public OWNNAME As String
    Public RELATE_INSCL As String
    Public OPDSEQ As String
    Public CONTRACT_TYPE As String
    Public AESTATUS As String
    Public ALERT_DATE As String
    Public ALERT_TIME As String

    ''' <summary>
    ''' Starts every string at "" or a numeric default, so later Trim, Length and concatenation
    ''' calls don't meet Nothing. Charge fields start at "0.00" and LOS, STATUS and ATTACHFILES at
    ''' "0". The detail table properties are not set here and stay Nothing until assigned.
    ''' </summary>
    Public Sub New()
        ECLAIM_NO = ""
        HCODE = ""
        HN = ""
        AN = ""
        _DATEADM = ""
        TIMEADM = ""
        _DATEDSC = ""
        TIMEDSC = ""
        PERSON_TYPE = ""
        IDTYPE = "" 'สถานะภาพการทำงาน
        PID = ""
        TITLES = ""
        FNAME = ""
        LNAME = ""
        _DOB = ""
        SEX = ""
        _WEIGHT = ""
        AGE = ""
        AGE_MM = ""
        MARRY_STATUS = ""
        NATIONS = ""
        OCCUPA = ""
        HMAIN = "" ' สิทธิหลัก
        INSCL = "" 'เลขสิทธิ/เลขบัตรประชาชน
        MAININSCL = "" 'รหัสย่อ สิทธิ
        PROHMAIN = "" 'สิทธิรอง
        PROZONE = ""
        DEMAND_CLAIM_OPD = ""
        DEMAND_CLAIM_IPD = ""
        CLAIMCODE = "" ' Ref_no  *
        PROJCODE = ""
        REFER_STATUS = ""
        HMAIN_REFER_IN = ""
        REFER_IN_CAUSE = ""
        HMAIN_REFER_OUT = ""
        REFER_OUT_CAUSE = ""
        REFERCODE = ""
        DISCHS = ""
        DISCHT = ""
        LOS = "0"
        SVCTYPE = "" 'ประเภทการให้บริการ
        UUC = ""
        AETYPE = "" ' งด
        _AEDATE = ""
        AETIME = ""
        STATUS = "0"
        PARENT_ECLAIM_NO = "" 'ADJREFER 
        DATETIMEADJ = "" 'ADJREFER 
        PDX = "" 'รหัสวินิจฉัยโรคหลัก
        PDX_NAME = ""
        PDX_DRDX = ""
        SUMS_HC = "0.00"
        SUMS_PPCOM = ""
        SUMS_SERVICEITEM = "0.00"
        SOURCE = ""
        EXPORTDATE = ""
        NOTEDATE = ""
        EPAC_ID = ""
        SEV01 = "0.00"
        SEV02 = "0.00"
        SEV03 = "0.00"
        SEV04 = "0.00"
        SEV05 = "0.00"
        SEV06 = "0.00"
        SEV07 = "0.00"
        SEV08 = "0.00"
        SEV09 = "0.00"
        SEV10 = "0.00"
        SEV11 = "0.00"
        SEV12 = "0.00"
        SEV13 = "0.00"
        SEV14 = "0.00"
        SEV15 = "0.00"
        SEV16 = "0.00"
        SEV17 = "0.00"
        SEV18 = "0.00"
        SEV19 = "0.00"
        SEV01U = "0.00"
        SEV02U = "0.00"
        SEV03U = "0.00"
        SEV04U = "0.00"
        SEV05U = "0.00"
        SEV06U = "0.00"
        SEV07U = "0.00"
        SEV08U = "0.00"
        SEV09U = "0.00"
        SEV10U = "0.00"
        SEV11U = "0.00"
        SEV12U = "0.00"
        SEV13U = "0.00"
        SEV14U = "0.00"
        SEV15U = "0.00"
        SEV16U = "0.00"
        SEV17U = "0.00"
        SEV18U = "0.00"
        SEV19U = "0.00"
        SEVPPCOM = "0.00"
        CHARGE_RF = "0.00"
        CHARGE_OHTER = "0.00"
        SUMSALL_1 = "0.00"
        CHARGE_SELF = "0.00"
        CHARGE_RULE = "0.00"
        SUMSALL_2 = "0.00"
        ATTACHFILES = "0"
        APPEAL_TYPE = ""
        TRAN_ID = ""
        DOCNO = ""
        DEPARTMENT_CODE = ""
        DEPARTMENT_NAME = ""
        OWNRIGHTPID = ""
        OWNNAME = ""
        RELATE_INSCL = ""
        OPDSEQ = ""
        CONTRACT_TYPE = ""
        AESTATUS = ""
        ALERT_DATE = ""
        ALERT_TIME = ""
        CODE_ID = ""
        IMPORT_ID = ""
        REP = ""
        TOTAL_CHT = ""
        FILENAME = ""
        FILENAME_SEND = ""
    End Sub

    Public Property DATEADM As String
        Get
            Return _DATEADM
        End Get
        Set(value As String)
            ' Both sides of And are evaluated, so value must not be Nothing. Example: "19990101"
            ' is below 22000000 and becomes 19990101 + 5430000 = "25420101", while "25420101" is
            ' stored unchanged.
            If CastInt(value) < 22000000 And value.Trim <> "" Then
                value = (CastInt(value) + 5430000).ToString
            End If
            _DATEADM = value
        End Set
    End Property

    ''' <summary>
    ''' Returns an untyped value. It takes the year from DATEADM for PERSON_TYPE "1" and from
    ''' DATEDSC otherwise, minus 543; for example "25420101" gives 2542 - 543 = 1999. Substring
    ''' throws if the chosen date is shorter than 4 characters.
    ''' </summary>
    Public ReadOnly Property GYEAR
        Get
            If PERSON_TYPE = "1" Then
                Return CastInt(DATEADM.Substring(0, 4)) - 543
            Else
                Return CastInt(DATEDSC.Substring(0, 4)) - 543
            End If
        End Get
    End Property


    Public Property DATEDSC As String
        Get
            Return _DATEDSC
        End Get
        Set(value As String)
            ' Same year shift as DATEADM: "20000115" becomes 20000115 + 5430000 = "25430115".
            If CastInt(value) < 22000000 And value.Trim <> "" Then
                value = (CastInt(value) + 5430000).ToString
            End If
            _DATEDSC = value
        End Set
    End Property

    ''' <summary>
    ''' Picks the date the same way GYEAR does: admission date for PERSON_TYPE "1", discharge date
    ''' for every other type.
    ''' </summary>
    Public ReadOnly Property GDATE As String
        Get
            If PERSON_TYPE = "1" Then
                Return DATEADM
            Else
                Return DATEDSC
            End If
        End Get
    End Property

    Public Property DOB As String
        Get
            Return _DOB
        End Get
        Set(value As String)
            ' Same year shift as the other date setters, so CalculateAge in ProcessData compares
            ' DOB and DATEADM on the same year scale.
            If CastInt(value) < 22000000 And value.Trim <> "" Then
                value = (CastInt(value) + 5430000).ToString
            End If
            _DOB = value
        End Set
    End Property

    Public Property WEIGHT As String
        Get
            Return _WEIGHT
        End Get
        Set(ByVal Value As String)
            ' Rescaling only happens when both DOB and DATEADM are already set. Otherwise the
            ' value is stored as given, which is why callers set the dates first.
            If _DOB.Trim <> "" And _DATEADM.Trim <> "" Then
                ' Under 28 days old, whole weights are divided down to one-digit values: 32 gives
                ' 3.2, 320 gives 3.2, 3200 gives 3.2. Values below 10 are kept.
                If DateDiff(DateInterval.DayOfYear, CDate(StrofDate(_DOB)), CDate(StrofDate(_DATEADM))) < 28 Then
                    If CastDbl(Value) >= 10 And CastDbl(Value) < 100 Then
                        Value = CastDbl(Value) / 10 '10 เท่าของน้ำหนัก
                    ElseIf CastDbl(Value) >= 100 And CastDbl(Value) < 1000 Then
                        Value = CastDbl(Value) / 100
                    ElseIf CastDbl(Value) >= 1000 Then
                        Value = CastDbl(Value) / 1000
                    End If
                ElseIf DateDiff(DateInterval.DayOfYear, CDate(StrofDate(_DOB)), CDate(StrofDate(_DATEADM))) < 365 Then
                    If CastDbl(Value) >= 25 And CastDbl(Value) < 250 Then
                        Value = CastDbl(Value) / 10
                    ElseIf CastDbl(Value) >= 250 And CastDbl(Value) < 2500 Then
                        Value = CastDbl(Value) / 100
                    ElseIf CastDbl(Value) >= 2500 Then
                        Value = CastDbl(Value) / 1000
                    End If
                Else
                    ' From one year old, only values of 2500 or more are divided by 1000, so 65000
                    ' gives 65. Any smaller value is taken as already final.
                    If CastDbl(Value) >= 2500 Then
                        Value = CastDbl(Value) / 1000
                    End If
                End If
            End If
            ' Value may now hold a Double from the division, and it is turned back into a string
            ' on assignment.
            _WEIGHT = Value
        End Set
    End Property

    Public Property AEDATE As String
        Get
            Return _AEDATE
        End Get
        Set(value As String)
            ' Same year shift as the other date setters, applied to the accident date.
            If CastInt(value) < 22000000 And value.Trim <> "" Then
                value = (CastInt(value) + 5430000).ToString
            End If
            _AEDATE = value
        End Set
    End Property

    ''' <summary>
    ''' These auto-properties are set to "" in the constructor along with the fields.
    ''' </summary>
    Public Property CODE_ID As String
    Public Property IMPORT_ID As String
    Public Property REP As String
    Public Property TOTAL_CHT As String
    Public Property FILENAME As String
    Public Property FILENAME_SEND As String

    Public Property Leaveday As EclaimDS.M_LEAVEDAYDataTable
    Public Property Diag As EclaimDS.M_DIAGNOSISDataTable
    Public Property Proc As EclaimDS.M_PROCEDURESDataTable
    Public Property HCData As EclaimDS.M_HCDataTable
    Public Property OPHeart As EclaimDS.M_HC_OPHEARTDataTable
    Public Property Ca As EclaimDS.M_HC_CABREASTDataTable
    Public Property HCLL As EclaimDS.M_HC_LLDataTable
    ''' <summary>
    ''' Icu, Inst, Med, Sev13Item, Sev15Item and SerOth all share the M_INSTRUMENT table type. Only
    ''' the property used tells their rows apart.
    ''' </summary>
    Public Property Icu As EclaimDS.M_INSTRUMENTDataTable
    Public Property Inst As EclaimDS.M_INSTRUMENTDataTable
    Public Property Drug As EclaimDS.M_DRUGDataTable
    Public Property Med As EclaimDS.M_INSTRUMENTDataTable
    Public Property Sev13Item As EclaimDS.M_INSTRUMENTDataTable
    Public Property Sev6Item As EclaimDS.M_SEV6DataTable
    Public Property Sev7Item As EclaimDS.M_SEV7DataTable
    Public Property Sev15Item As EclaimDS.M_INSTRUMENTDataTable
    Public Property SpecialDiag As EclaimDS.M_SPECIALDIAGDataTable
    Public Property SerOth As EclaimDS.M_INSTRUMENTDataTable
    Public Property ServiceItem As EclaimDS.M_SERVICEITEMDataTable


    'for epac and DMIS
    Public ReadOnly Property isIpd As Boolean
        Get
            Return PERSON_TYPE = "2"
        End Get
    End Property
    Public ReadOnly Property isOpd As Boolean
        Get
            Return PERSON_TYPE = "1"
        End Get
    End Property

    ''' <summary>
    ''' Uses the same test that SumsAll uses to leave SUMS_HC out of the total.
    ''' </summary>
    Public ReadOnly Property isOpref As Boolean
        Get
            Return PERSON_TYPE = "1" And SVCTYPE = "9"
        End Get
    End Property
    Public ReadOnly Property isOfc As Boolean
        Get
            Return MAININSCL = "OFC" Or MAININSCL = "LGO" Or MAININSCL = "NHS"
        End Get
    End Property

    ''' <summary>
    ''' True for any MAININSCL that begins with an upper-case S.
    ''' </summary>
    Public ReadOnly Property isSSSi As Boolean
        Get
            Return MAININSCL.StartsWith("S")
        End Get
    End Property

    Public ReadOnly Property isAccident() As Boolean
        Get
            ' Looks for the letter anywhere in either demand field. ReadFormattedText builds
            ' DEMAND_CLAIM_IPD as two parts joined by "|", so a match in either part counts.
            Return DEMAND_CLAIM_IPD.IndexOf("A") >= 0 Or DEMAND_CLAIM_OPD.IndexOf("A") >= 0
        End Get
    End Property

    Public ReadOnly Property isEmergency() As Boolean
        Get
            Return DEMAND_CLAIM_IPD.IndexOf("E") >= 0 Or DEMAND_CLAIM_OPD.IndexOf("E") >= 0
        End Get
    End Property
    'for epac and DMIS
    Public Function checkLength() As String()
        ' Returns the labels of fields longer than their limits, some of them Thai. An empty array
        ' means every checked field fits.
        Dim errors As New ArrayList
        Try
            If HN.Length > 50 Then errors.Add("HN")
            If AN.Length > 50 Then errors.Add("AN")
            If DATEADM.Length > 8 Then errors.Add("วันเข้ารับบริการ")
            If DATEDSC.Length > 8 Then errors.Add("วันจำหน่าย")
            If PERSON_TYPE.Length > 1 Then errors.Add("ประเภทผู้ป่วย")
            If IDTYPE.Length > 1 Then errors.Add("IDTYPE")
            If DOB.Length > 8 Then errors.Add("วันเกิด")
            If SEX.Length > 1 Then errors.Add("เพศ")
            If WEIGHT.Length > 10 Then errors.Add("น้ำหนัก")
            If AGE.Length > 5 Then errors.Add("อายุปี")
            If AGE_MM.Length > 5 Then errors.Add("อายุเดือน")
            If MARRY_STATUS.Length > 1 Then errors.Add("สถานภาพ")
            If NATIONS.Length > 50 Then errors.Add("สัญชาติ")
            If MAININSCL.Length > 100 Then errors.Add("สิทธิ")
            If PDX.Length > 10 Then errors.Add("รหัสวินิจฉัยโรคหลัก")
        Catch ex As Exception
        End Try
        Return errors.ToArray(GetType(String))
    End Function

    ''' <summary>
    ''' Both persistence calls hand the whole object to Lc_BusinessEntity and return its Boolean
    ''' result.
    ''' </summary>
    Public Function Update() As Boolean
        Return _eClaim.Framework.BusinessEntity.clsBusinessEntity.Lc_BusinessEntity.UpdateTables_M_REGISTERDATA(Me)
    End Function
    Public Function Insert() As Boolean
        Return _eClaim.Framework.BusinessEntity.clsBusinessEntity.Lc_BusinessEntity.InstTables_M_REGISTERDATA(Me)
    End Function

    ''' <summary>
    ''' Requires HN, DATEADM, TIMEADM, PID, HCODE and SEX to be set. Only TIMEADM is trimmed, so a
    ''' field holding only spaces passes every other test.
    ''' </summary>
    Public Function IsImportable() As Boolean
        If HN = "" Then
            Return False
        ElseIf DATEADM = "" Then
            Return False
        ElseIf TIMEADM.Trim = "" Then
            Return False
        ElseIf PID = "" Then
            Return False
        ElseIf HCODE = "" Then
            Return False
        ElseIf SEX = "" Then
            Return False
        Else
            Return True
        End If
    End Function
    Public Function SumsAll() As Decimal
        ' Example: SEV01 "100.00", SUMS_HC "50.00", SUMS_PPCOM "20.00" and the rest "0.00". An OP
        ' refer (PERSON_TYPE "1", SVCTYPE "9") totals 120. Every other case adds SUMS_HC and
        ' totals 170.
        If PERSON_TYPE = "1" And SVCTYPE = "9" Then 'ประเภทการให้บริการ OP Refer ให้บวก PPCOM รวมด้วยตามกฏเกณฑ์ สปสช.
            Return CastDec(Me.SEV01) + CastDec(Me.SEV02) + CastDec(Me.SEV03) + CastDec(Me.SEV04) + _
                    CastDec(Me.SEV05) + CastDec(Me.SEV06) + CastDec(Me.SEV07) + CastDec(Me.SEV08) + _
                    CastDec(Me.SEV09) + CastDec(Me.SEV10) + CastDec(Me.SEV11) + CastDec(Me.SEV12) + _
                    CastDec(Me.SEV13) + CastDec(Me.SEV14) + CastDec(Me.SEV15) + CastDec(Me.SEV16) + _
                    CastDec(Me.SEV17) + CastDec(Me.SEV18) + CastDec(Me.SEV19) + _
                    CastDec(Me.SUMS_PPCOM)
        Else
            Return CastDec(Me.SEV01) + CastDec(Me.SEV02) + CastDec(Me.SEV03) + CastDec(Me.SEV04) + _
                    CastDec(Me.SEV05) + CastDec(Me.SEV06) + CastDec(Me.SEV07) + CastDec(Me.SEV08) + _
                    CastDec(Me.SEV09) + CastDec(Me.SEV10) + CastDec(Me.SEV11) + CastDec(Me.SEV12) + _
                    CastDec(Me.SEV13) + CastDec(Me.SEV14) + CastDec(Me.SEV15) + CastDec(Me.SEV16) + _
                    CastDec(Me.SEV17) + CastDec(Me.SEV18) + CastDec(Me.SEV19) + _
                    CastDec(Me.SUMS_HC) + CastDec(Me.SUMS_PPCOM)
        End If
    End Function
    ''' <summary>
    ''' Totals only the nineteen U charge fields. SUMS_HC and SUMS_PPCOM are not included.
    ''' </summary>
    Public Function SumsAllu() As Decimal
        Return CastDec(Me.SEV01U) + CastDec(Me.SEV02U) + CastDec(Me.SEV03U) + CastDec(Me.SEV04U) + _
                    CastDec(Me.SEV05U) + CastDec(Me.SEV06U) + CastDec(Me.SEV07U) + CastDec(Me.SEV08U) + _
                    CastDec(Me.SEV09U) + CastDec(Me.SEV10U) + CastDec(Me.SEV11U) + CastDec(Me.SEV12U) + _
                    CastDec(Me.SEV13U) + CastDec(Me.SEV14U) + CastDec(Me.SEV15U) + CastDec(Me.SEV16U) + _
                    CastDec(Me.SEV17U) + CastDec(Me.SEV18U) + CastDec(Me.SEV19U)
    End Function

    ''' <summary>
    ''' Copies only six identifying columns; every other field keeps its current value. Each named
    ''' column must exist in the row's table, or the DataRow indexer throws.
    ''' </summary>
    Public Sub ReadDatarow(ByVal dr As DataRow)
        Me.ECLAIM_NO = dr("ECLAIM_NO").ToString
        Me.HCODE = dr("HCODE").ToString
        Me.SOURCE = dr("SOURCE").ToString

        Me.STATUS = dr("STATUS").ToString
        Me.EPAC_ID = dr("EPAC_ID").ToString
        Me.TRAN_ID = dr("TRAN_ID").ToString
    End Sub

    ''' <summary>
    ''' Fills an inpatient record from an already split line. data must have at least 46 entries,
    ''' since index 45 is read. Indices 7, 8, 14, 20 to 26, 28, 29, 31, 33 and 35 are not read. Any
    ''' exception is rethrown to the caller.
    ''' </summary>
    Public Sub ReadFormattedText(ByVal data As String())
        Try
            ' Every record read this way is marked PERSON_TYPE "2" and STATUS "2".
            Me.PERSON_TYPE = "2"
            Me.STATUS = "2"
            Me.AN = data(0)
            Me.HN = data(1)
            '---------------------------------------------------------TYPEAREA-----------------------------------------------------------------------

            Select Case (data(2))
                Case "0"
                    Me.IDTYPE = "1" 'สิทธิ UCS
                Case "3"
                    Me.IDTYPE = "2" 'สิทธิ UCS แปลง
                Case "1"
                    Me.IDTYPE = "3" 'สิทธิ OFC
                Case "9"
                    Me.IDTYPE = "4" 'สิทธิ SSS
                Case Else
                    Me.IDTYPE = "4" 'IDTYPE ไม่ฉพาะ
            End Select
            '---------------------------------------------------------TYPEAREA-----------------------------------------------------------------------
            Me.PID = data(3)
            ' The name is split at the first space. "A B C" gives FNAME "A" and LNAME "B C". With
            ' no space, LNAME keeps its previous value.
            Me.FNAME = data(4).Split(" "c)(0)

            If data(4).Split(" "c).Length > 1 Then
                Me.LNAME = data(4).Split(New Char() {" "c}, 2)(1)
            End If
            ' DOB and DATEADM must be assigned before ProcessData and WEIGHT below, since both
            ' read them.
            Me.DOB = data(5)
            Me.SEX = data(6)
            Me.NATIONS = data(9)

            Me.DATEADM = data(10)
            Me.TIMEADM = data(11)
            Me.DATEDSC = data(12)
            Me.TIMEDSC = data(13)
            ' Runs after the date fields are loaded, so AGE and TITLES come from the shifted DOB
            ' and DATEADM.
            Me.ProcessData()
            Me.LOS = data(15)
            Me.DISCHS = data(16)
            Me.DISCHT = data(17)
            ' Set after DOB and DATEADM so the WEIGHT setter can rescale by age in days.
            Me.WEIGHT = data(18)
            'ignore20 age
            Me.SVCTYPE = data(19)
            ' "IP" and "AM" are turned into "1" and "2"; any other source value is kept as it is.
            If data(19) = "IP" Then Me.SVCTYPE = "1"
            If data(19) = "AM" Then Me.SVCTYPE = "2"
            'ignore22 prohmain
            'ignore23 diag 
            'ignore24 income
            Me.HMAIN = data(27)
            'ignore25 rank1
            'ignore26 item_out
            'ignore28-29 icd3-4
            Me.UUC = data(30)
            'ignore31 act
            Me.PROJCODE = data(32)
            'ignore33 detai
            Me.CLAIMCODE = data(34)
            'ignore35 late
            Me.AEDATE = data(36)
            ' AEDATE goes through its setter and gets the year shift; AETIME and AETYPE are stored
            ' raw.
            Me.AETIME = data(37)
            Me.AETYPE = data(38)
            Me.HMAIN_REFER_IN = data(39)
            ' Both refer causes go through ConvertReferCause; HMAIN_REFER_IN, REFERCODE and
            ' HMAIN_REFER_OUT are stored raw.
            Me.REFER_IN_CAUSE = ConvertReferCause(data(40))
            Me.REFERCODE = data(41)
            Me.HMAIN_REFER_OUT = data(42)
            Me.REFER_OUT_CAUSE = ConvertReferCause(data(43))
            'refer7
            Me.DEMAND_CLAIM_IPD = data(44) + "|" + data(45).Replace(vbCr, "")


            ' REFER_STATUS becomes "1" when either refer hospital is non-blank, and "0" otherwise.
            If Me.HMAIN_REFER_IN.Trim <> "" Or Me.HMAIN_REFER_OUT.Trim <> "" Then
                Me.REFER_STATUS = "1"
            Else
                Me.REFER_STATUS = "0"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' When a row is given, its eight values overwrite this object's fields before hashing. DATEADM
    ''' goes through its setter, so the year shift applies to the hashed value.
    ''' </summary>
    Public Function getEclaimHashCode(Optional ByVal dr As DataRow = Nothing) As String
        If dr IsNot Nothing Then
            ECLAIM_NO = dr("eclaim_no").ToString
            HCODE = dr("hcode").ToString
            PERSON_TYPE = dr("person_type").ToString
            PID = dr("pid").ToString
            HN = dr("hn").ToString
            DATEADM = dr("dateadm").ToString
            TIMEADM = dr("timeadm").ToString
            STATUS = dr("status").ToString
        End If
        ' The eight fields are joined with no separator, so only their combined text reaches
        ' getEclaimHash.
        Return getEclaimHash(ECLAIM_NO + HCODE + PERSON_TYPE + PID + HN + DATEADM + TIMEADM + STATUS)
    End Function 
    ''' <summary>
    ''' Needs DOB and DATEADM already set. An age of 14 gets a child title and 15 an adult title. A
    ''' SEX other than "1" or "2" leaves TITLES unchanged.
    ''' </summary>
    Public Sub ProcessData()
        Me.AGE = CalculateAge(Me.DOB, Me.DATEADM)
        If CastInt(Me.AGE) < 15 Then
            If Me.SEX = "1" Then
                Me.TITLES = "1 ด.ช."
            ElseIf Me.SEX = "2" Then
                Me.TITLES = "2 ด.ญ."
            End If
        Else
            If Me.SEX = "1" Then
                Me.TITLES = "3 นาย"
            ElseIf Me.SEX = "2" Then
                Me.TITLES = "4 น.ส."
            End If
        End If
    End Sub

    ''' <summary>
    ''' rowindex must be a valid index into dt.Rows. Only the columns ReadDatarow copies are loaded.
    ''' </summary>
    Public Sub ReadDataTable(ByVal dt As DataTable, ByVal rowindex As Integer)
        ReadDatarow(dt.Rows(rowindex))

    End Sub
    ''' <summary>
    ''' Shared lookup from a STATUS code ("0" to "9", "U" to "Z") to its display text. Any other
    ''' code is returned unchanged.
    ''' </summary>
    Public Shared Function GetStatusDetails(ByVal status As String) As String
        Select Case status
            Case "0"
                Return "ผ่านการตรวจสอบขั้นต้น รอส่ง"
            Case "1"
                Return "ส่งข้อมูลไปยังสปสช."
            Case "2"
                Return "ไม่ผ่านการตรวจสอบขั้นต้น"
            Case "3"
                Return "ไม่ผ่านการตรวจสอบจากสปสช.(C)"
            Case "4"
                Return "ผ่านการตรวจสอบจากสปสช.(A)"
            Case "5"
                Return "บันทึกของข้อมูลเก่าที่ทำการแก้ไขแล้ว"
            Case "6"
                Return "บันทึกของข้อมูลเก่าที่ขอแก้ไข e-Pac"
            Case "7"
                Return "บันทึกของข้อมูลเก่าที่ขออุทธรณ์"
            Case "8"
                Return "ยกเลิก e-Pac"
            Case "9"
                Return "ยกเลิกอุทธรณ์"
            Case "U"
                Return "ข้อมูลอุทธรณ์ไม่ผ่านการอนุมัติ"
            Case "V"
                Return "ข้อมูลอุทธรณ์ไม่ผ่านการตรวจสอบจากส่วนกลาง"
            Case "W"
                Return "รอการอนุมัติ"
            Case "X"
                Return "ข้อมูลถูกยกเลิก"
            Case "Y"
                Return "ข้อมูลวันเข้ารับบริการทับซ้อนกับหน่วยบริการอื่น"
            Case "Z"
                Return "ข้อมูลที่ส่ง e-Pac ไม่ทันวันตัดยอด"
            Case Else
                Return status
        End Select
    End Function

End Class
