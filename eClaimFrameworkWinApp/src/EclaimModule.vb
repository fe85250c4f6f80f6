' Module-level globals shared across forms. They cover the pending attachment list and folder,
' claim status sets and table name lists for transfer and backup. They also hold the current
' registration record, working data tables, list view rows and lookup caches. Reg, DrugGrpMap and
' getIcd10DS each create or load their value on first read and keep it for later reads.
Imports System.IO
Imports _eClaim.Framework.Business.ClsBusiness
Module EclaimModule
    Public attachment As List(Of EclaimAttachment)
    Public attachPath As String = Application.StartupPath & "\Datas\Attach\"

    ''' <summary>
    ''' The two status sets do not overlap: 0, 2 and 3 are editable, while 1, 4 to 9 and U to Z are
    ''' not.
    ''' </summary>
    Public editableStatus As Char() = New Char() {"0"c, "2"c, "3"c}

    Public unEditableStatus As Char() = New Char() {"1"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c, "U"c, "V"c, "W"c, "X"c, "Y"c, "Z"c}

    Public icd10DS As DataSet

    Public strTableList As String() = {"M_REGISTERDATA", "M_DIAGNOSIS", "M_HC", "M_HC_CABREAST", _
    "M_HC_OPHEART", "M_INSTRUMENT", "M_PPCOM", "M_PROCEDURES", "M_SERVICEITEM", "M_SERVICEOTHER", "M_LEAVEDAY", "M_LABORATORY", "M_DRUG", "M_SPECIALDIAG", "M_HC_LL", "M_INTENSIVE_CARE_UNITS", "M_MEDICAL_SUPPLIES", "M_SEV13", "M_SEV15", "M_SEV6", "M_SEV7", "M_SEV8", "M_SEV12"}

    Public ProgrammmerVersion As Boolean = False
    ''' <summary>
    ''' Returns a new array on each call, so callers may change it. Compared with strTableList it
    ''' drops M_REGISTERDATA and adds M_SUM_SUBFUND, M_SUMFUND and M_SUM_OPREFER.
    ''' </summary>
    Function GetMTableExceptRegister() As String()
        Return New String() {"M_DIAGNOSIS", "M_HC", "M_HC_CABREAST", _
        "M_HC_OPHEART", "M_INSTRUMENT", "M_PPCOM", "M_PROCEDURES", "M_SERVICEITEM", "M_SERVICEOTHER", "M_LEAVEDAY", "M_LABORATORY", "M_DRUG", "M_SPECIALDIAG", "M_HC_LL", "M_SUM_SUBFUND", "M_SUMFUND", "M_SUM_OPREFER", "M_INTENSIVE_CARE_UNITS", "M_MEDICAL_SUPPLIES", "M_SEV13", "M_SEV15", "M_SEV6", "M_SEV7", "M_SEV8", "M_SEV12"}
    End Function
    ' ปรับปรุงลำดับสำหรับ Backup เอง
    Function GetTableListForBackup() As String()
        ' Starts with M_REGISTERDATA, adds the lookup tables L_DOCTER, L_confighcode and
        ' L_DRUG_CATALOG, and lists M_LABORATORY before M_LEAVEDAY.
        Return New String() {"M_REGISTERDATA", "M_DIAGNOSIS", "M_HC", "M_HC_CABREAST", _
        "M_HC_OPHEART", "M_INSTRUMENT", "M_PPCOM", "M_PROCEDURES", "M_SERVICEITEM", "M_SERVICEOTHER", "M_LABORATORY", "M_LEAVEDAY", "L_DOCTER", "L_confighcode", "M_DRUG", "M_SPECIALDIAG", "M_HC_LL", "M_SUM_SUBFUND", "M_SUMFUND", "M_SUM_OPREFER", "M_INTENSIVE_CARE_UNITS", "M_MEDICAL_SUPPLIES", "M_SEV13", "M_SEV15", "L_DRUG_CATALOG", "M_SEV6", "M_SEV7", "M_SEV8", "M_SEV12"}


    End Function

    Public _Reg As BusinessEntity.RegisterData
    ''' <summary>
    ''' Reading never returns Nothing, because an empty _Reg is replaced by a new RegisterData.
    ''' Assigning Nothing therefore resets the record on the next read, while reading the public
    ''' _Reg directly can still give Nothing.
    ''' </summary>
    Public Property Reg As BusinessEntity.RegisterData
        Get
            If Not _Reg Is Nothing Then

                Return _Reg
            Else
                _Reg = New BusinessEntity.RegisterData
                Return _Reg
            End If
        End Get
        Set(ByVal value As BusinessEntity.RegisterData)
            _Reg = value
        End Set
    End Property

    Public dtHC_CA As BusinessEntity.EclaimDS.M_HC_CABREASTDataTable

    Public dtDrug As BusinessEntity.EclaimDS.M_DRUGDataTable

    ''' <summary>
    ''' dtIcu, dtMedSup, dtSev13 and dtSev15 all use the M_INSTRUMENT table type.
    ''' </summary>
    Public dtIcu As BusinessEntity.EclaimDS.M_INSTRUMENTDataTable

    Public dtMedSup As BusinessEntity.EclaimDS.M_INSTRUMENTDataTable

    Public dtSev13 As BusinessEntity.EclaimDS.M_INSTRUMENTDataTable

    Public dtSev15 As BusinessEntity.EclaimDS.M_INSTRUMENTDataTable

    Public dtSev6 As BusinessEntity.EclaimDS.M_SEV6DataTable
    Public dtSev7 As BusinessEntity.EclaimDS.M_SEV7DataTable
    Public dtSev8 As BusinessEntity.EclaimDS.M_SEV8DataTable
    Public dtSev12 As BusinessEntity.EclaimDS.M_SEV12DataTable

    Public dtPPCom As BusinessEntity.EclaimDS.M_PPCOMDataTable

    Public lviLeaveDay() As ListViewItem
    Public lviInstrument() As ListViewItem
    Public lviInstrument2() As ListViewItem
    Public lviServiceOth() As ListViewItem
    Public lviHomeDrug() As ListViewItem
    Public lviOthDrug() As ListViewItem
    Public lviSpecialDiag() As ListViewItem
    Public lviServiceDetail() As ListViewItem
    Public lviServiceDetailGroup11() As ListViewItem

    Private drug_group As Hashtable
    Public ReadOnly Property DrugGrpMap() As Hashtable
        Get
            Dim dt As DataTable
            ' Loads grpcode-to-grpname pairs on first read; a repeated grpcode makes Hashtable.Add
            ' throw ArgumentException.
            If drug_group Is Nothing Then
                drug_group = New Hashtable()
                dt = Lc_Business.FnTableL_Drug_Group("").Tables(0)
                For Each dr As DataRow In dt.Rows
                    drug_group.Add(dr("grpcode").ToString(), dr("grpname").ToString())

                Next
            End If
            Return drug_group
        End Get
    End Property
    Public ReadOnly Property getIcd10DS() As DataSet
        Get
            ' A Nothing result from LoadTableICD101 is not cached, so the load is tried again on
            ' the next read.
            If icd10DS Is Nothing Then
                icd10DS = Lc_Business.LoadTableICD101()
            End If
            Return icd10DS
        End Get
    End Property
    ''' <summary>
    ''' ComboInscl.SetDefault selects this value by prefix, so it must begin one of the rightArr
    ''' entries.
    ''' </summary>
    Public DefaultMaininscl As String = "UCS"
    Public DefaultHtype As String = "0"
End Module
Public Class EclaimAttachment
    Public delete As Boolean
    Public [file] As System.IO.FileInfo
    Public _newName As String

    Public Property newName() As String
        Get
            Return _newName
        End Get
        Set(ByVal value As String)
            _newName = value
        End Set
    End Property
    Public Sub New(ByVal path As String)
        [file] = New FileInfo(path)
        ' This is a prefix test on path text. For a file in StartupPath\Datas\Attach,
        ' DirectoryName lacks the trailing backslash yet still matches, so newName becomes the
        ' file name. A folder whose path is not a prefix of attachPath leaves newName as Nothing.
        If attachPath.StartsWith([file].DirectoryName) Then
            newName = [file].Name
        End If
    End Sub

End Class
