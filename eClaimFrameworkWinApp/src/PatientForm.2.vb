' Partial code of the patient form that sets a background colour from the patient type, keeps save
' and edit state fields, and wires up input controls when the form is built. The constructor
' attaches the shared key and text handlers and then binds the nation and marital-status combo
' boxes to lookup tables from the business layer.
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.DataAccess
Imports DRG.Drg40
Imports _eClaim.Framework.BusinessEntity.MappingDB
Imports System.Security.Cryptography


Partial Public Class PatientForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The starting value is the same as the non-IP branch of the FormType setter, so the colour
    ''' matches before FormType is ever assigned.
    ''' </summary>
    Dim color1 As System.Drawing.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
    ''' <summary>
    ''' Only the setter updates color1: IP gives (255,220,220) and any other type restores
    ''' (255,192,128). Reading the property never changes the colour.
    ''' </summary>
    Protected Property FormType() As patient_type
        Get
            Return Me._formtype
        End Get
        Set(ByVal value As patient_type)
            Me._formtype = value
            If value = patient_type.IP Then
                color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
            Else
                color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
            End If
        End Set
    End Property

    Protected Lc_isSave As Boolean = True
    Protected Lc_DateSave As String = ""
    Protected Lc_HCodeName As String = ""
    ''' <summary>
    ''' The view is created up front, so code that reads it before it is filled gets an empty view,
    ''' not Nothing.
    ''' </summary>
    Protected Lc_ICD10DV As New DataView
    Public Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Try
            ' Handlers are attached after InitializeComponent because the controls are created
            ' there. Any exception in this Try, including one from a lookup call, is shown to the user and
            ' skips all later steps. That can leave the nation and marital combos unbound.
            AddHandler Me.txtHcode.KeyPress, AddressOf Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
            ' The four code boxes share one alphanumeric KeyPress filter.
            AddHandler Me.txtHmain.KeyPress, AddressOf Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
            AddHandler Me.txtHmainRece.KeyPress, AddressOf Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress
            AddHandler Me.txtHmainRef.KeyPress, AddressOf Framework.Common.CustomEvent.txtAlphaNumeric_KeyPress

            ' The six ICD and doctor-code boxes share one TextChanged filter for SQL characters.
            AddHandler Me.txtICD10_1.TextChanged, AddressOf Framework.Common.CustomEvent.txtFilterSqlChar_TextChanged
            AddHandler Me.txtICD10_2.TextChanged, AddressOf Framework.Common.CustomEvent.txtFilterSqlChar_TextChanged
            AddHandler Me.txtICDCM.TextChanged, AddressOf Framework.Common.CustomEvent.txtFilterSqlChar_TextChanged
            AddHandler Me.txtDoctorCode_ICD10_1.TextChanged, AddressOf Framework.Common.CustomEvent.txtFilterSqlChar_TextChanged
            AddHandler Me.txtDoctorCode_ICD10_2.TextChanged, AddressOf Framework.Common.CustomEvent.txtFilterSqlChar_TextChanged
            AddHandler Me.txtDoctorCode_ICDCM.TextChanged, AddressOf Framework.Common.CustomEvent.txtFilterSqlChar_TextChanged
            Dim dtNation As DataTable = ClsBusiness.Lc_Business.LkTableNation()
            ' If the lookup returns no rows, the combo keeps its designer style and stays unbound.
            If dtNation.Rows.Count <> 0 Then
                Me.cboNation.DropDownStyle = ComboBoxStyle.DropDownList
                With Me.cboNation
                    .DataSource = dtNation
                    .DisplayMember = "nation_name"
                    .ValueMember = "nat_code"
                    ' This must come after ValueMember, because "099" is matched against the
                    ' nat_code column.
                    .SelectedValue = "099"
                End With
            End If

            Dim dtMarital As DataTable = ClsBusiness.Lc_Business.LkTableMaritalStatus()
            If dtMarital.Rows.Count <> 0 Then
                Me.cboStatus.DropDownStyle = ComboBoxStyle.DropDownList
                With Me.cboStatus
                    .DataSource = dtMarital
                    .DisplayMember = "marital_name"
                    ' No default is chosen here, unlike the nation combo.
                    .ValueMember = "mar_code"
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Protected IsEdit As Boolean = False
    Protected RowEdit As Integer = 0
End Class
