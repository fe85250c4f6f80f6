''' <summary>
''' One claim's grouping input, filled by frmRegis_IPD (menu Item4) and frmCheckDRG_Group and
''' handed to clsDrgCaller.DRGCalculate.
''' </summary>
Public Class clsDrgObject
    ''' <summary>
    ''' Stored as given with no range check, and 0 until set, which matches neither value in the
    ''' property's summary.
    ''' </summary>
    Private _Sex As Integer
    ''' <summary>
    ''' Dates default to Date.MinValue (1 January 0001) until set, and no setter here checks that
    ''' birth comes before admission or admission before discharge.
    ''' </summary>
    Private _DateOfBirth As Date
    Private _Age As Integer
    Private _AdmitDate As Date
    Private _DscDate As Date
    ''' <summary>
    ''' The time strings start as empty strings rather than Nothing, so the getters can be compared
    ''' or measured before any value is set. The setters accept any text, not only four digits.
    ''' </summary>
    Private _AdmitTime As String = ""
    Private _DscTime As String = ""
    ''' <summary>
    ''' DischType and Pdx also start as empty strings, so a claim whose codes were never filled
    ''' carries empty codes rather than Nothing.
    ''' </summary>
    Private _DischType As String = ""
    ''' <summary>
    ''' Admwt, Callos and Leaveday start at 0 when a caller never sets them.
    ''' </summary>
    Private _Admwt As Double
    Private _Callos As Integer
    Private _Leaveday As Integer
    Private _Pdx As String = ""
    ''' <summary>
    ''' The three code arrays have no initializer and stay Nothing until set, so code reading Sdx,
    ''' SdxOther or Proc must handle Nothing as well as an empty array.
    ''' </summary>
    Private _Sdx As String()
    Private _SdxOther As String()
    Private _Proc As String()
    Private _RowSelect As Integer

    ''' <summary>1 male, 2 female.</summary>
    Public Property Sex() As Integer
        Get
            Return _Sex
        End Get
        Set(ByVal value As Integer)
            _Sex = value
        End Set
    End Property

    Public Property DateOfBirth() As Date
        Get
            Return _DateOfBirth
        End Get
        Set(ByVal value As Date)
            _DateOfBirth = value
        End Set
    End Property

    ''' <summary>Age in years; 0 lets the grouper work it out from the birth and admission dates.</summary>
    Public Property Age() As Integer
        Get
            Return _Age
        End Get
        Set(ByVal value As Integer)
            ' Any integer is kept, including negatives. A caller that never sets Age leaves it at
            ' 0 and so gets the behaviour the summary describes.
            _Age = value
        End Set
    End Property

    Public Property AdmitDate() As Date
        Get
            Return _AdmitDate
        End Get
        Set(ByVal value As Date)
            _AdmitDate = value
        End Set
    End Property

    Public Property DscDate() As Date
        Get
            Return _DscDate
        End Get
        Set(ByVal value As Date)
            _DscDate = value
        End Set
    End Property

    ''' <summary>"HHMM", for example "0930".</summary>
    Public Property AdmitTime() As String
        Get
            Return _AdmitTime
        End Get
        Set(ByVal value As String)
            _AdmitTime = value
        End Set
    End Property

    ''' <summary>"HHMM", for example "1400".</summary>
    Public Property DscTime() As String
        Get
            Return _DscTime
        End Get
        Set(ByVal value As String)
            _DscTime = value
        End Set
    End Property

    Public Property DischType() As String
        Get
            Return _DischType
        End Get
        Set(ByVal value As String)
            _DischType = value
        End Set
    End Property

    ''' <summary>Admission weight in kilograms.</summary>
    Public Property Admwt() As Double
        Get
            Return _Admwt
        End Get
        Set(ByVal value As Double)
            _Admwt = value
        End Set
    End Property

    Public Property Callos() As Integer
        Get
            Return _Callos
        End Get
        Set(ByVal value As Integer)
            _Callos = value
        End Set
    End Property

    Public Property Leaveday() As Integer
        Get
            Return _Leaveday
        End Get
        Set(ByVal value As Integer)
            _Leaveday = value
        End Set
    End Property

    Public Property Pdx() As String
        Get
            Return _Pdx
        End Get
        Set(ByVal value As String)
            _Pdx = value
        End Set
    End Property

    ''' <summary>Secondary diagnoses of types 2 and 3.</summary>
    Public Property Sdx() As String()
        Get
            Return _Sdx
        End Get
        Set(ByVal value As String())
            ' The array reference is stored, not a copy. Later changes the caller makes to that
            ' array show through Sdx, and changing the returned array changes this object's data.
            _Sdx = value
        End Set
    End Property

    ''' <summary>Diagnoses of types 4 and 5: shown on frmCheckDRG_Person, not grouped.</summary>
    Public Property SdxOther() As String()
        Get
            Return _SdxOther
        End Get
        Set(ByVal value As String())
            _SdxOther = value
        End Set
    End Property

    Public Property Proc() As String()
        Get
            Return _Proc
        End Get
        Set(ByVal value As String())
            _Proc = value
        End Set
    End Property

    ''' <summary>The claim's row in frmCheckDRG_Group's list.</summary>
    Public Property RowSelect() As Integer
        Get
            Return _RowSelect
        End Get
        Set(ByVal value As Integer)
            _RowSelect = value
        End Set
    End Property
End Class
