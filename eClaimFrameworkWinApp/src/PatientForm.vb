' Declares the state and controls of a Windows Forms patient form. The state is a DataTable, an
' integer row position, a navigation-type string and a patient_type value. The controls cover
' patient identity, hospital-code lookups shown in grids, insurance fields, cost entry, record
' navigation, and diagnosis and procedure code entry with doctor, date and time fields. Every
' control field is declared WithEvents, so methods can attach to its events through Handles
' clauses.
Imports System.Windows.Forms
Imports eClaim.Framework.Common.Util
Imports eClaim.Framework.Common
Imports eClaim.Framework.Components
Imports eClaim.Framework.BusinessEntity.Json
Imports eClaim.Framework.BusinessEntity
Imports eClaim.Framework.Business
Imports eClaim.Framework.Common.DDW
Imports eClaim.Framework.Business.PreferenceBiz
Imports eClaim.Framework.Business.SystemBiz
Imports eClaim.Framework.Business.ProcessingBiz
Imports eClaim.Framework.Business.DataPreparationBiz
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports System


Imports ClosedXML.Excel

Partial Public Class PatientForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Protected, like the other fields here except components and _formtype, so derived forms can
    ''' read and replace it; as a reference field it stays Nothing until something assigns a table.
    ''' </summary>
    Protected Lc_DS As DataTable
    ''' <summary>
    ''' Defaults to Nothing, not an empty string, until assigned, so a comparison with the =
    ''' operator treats the two alike but a call on the value would not.
    ''' </summary>
    Protected Lc_QuickNavType As String
    ''' <summary>
    ''' Private, so derived forms cannot reach this value through this declaration the way they can
    ''' reach the Protected fields.
    ''' </summary>
    Private _formtype As patient_type
    ''' <summary>
    ''' Starts at 0, which matches the first row of a DataTable, so an unset position and the first
    ''' row cannot be told apart from this field alone.
    ''' </summary>
    Protected Lc_CurrentRow As Integer
    ''' <summary>
    ''' Because the field is WithEvents, assigning a different Label to it detaches any
    ''' Handles-based handlers from the old control and attaches them to the new one.
    ''' </summary>
    Protected WithEvents lblAppealType As System.Windows.Forms.Label
    Protected WithEvents cboAppealType As System.Windows.Forms.ComboBox
    Protected WithEvents btnAttach As System.Windows.Forms.Button
    Protected WithEvents pnlAppeal As System.Windows.Forms.Panel
    Protected WithEvents lblAttach As System.Windows.Forms.Label
    Protected WithEvents txtHN As System.Windows.Forms.TextBox
    Protected WithEvents cboIdType As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A MaskedTextBox limits input to its Mask, and whether its Text includes the mask literals
    ''' depends on TextMaskFormat, so code reading this value must match that setting.
    ''' </summary>
    Protected WithEvents txtID_Card As System.Windows.Forms.MaskedTextBox
    Protected WithEvents txtOtherCard As System.Windows.Forms.TextBox
    Protected WithEvents cboTitle_Name As System.Windows.Forms.ComboBox
    Protected WithEvents txtFname As System.Windows.Forms.TextBox
    Protected WithEvents txtLname As System.Windows.Forms.TextBox
    Protected WithEvents txtSex As _eClaim.Framework.Components._eClaim_TextBox
    Protected WithEvents cboStatus As System.Windows.Forms.ComboBox
    Protected WithEvents cboNation As System.Windows.Forms.ComboBox
    Protected WithEvents cboProjects As System.Windows.Forms.ComboBox
    Protected WithEvents txtHcodeName As System.Windows.Forms.TextBox
    Protected WithEvents txtHcode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each of the ucInheritedDataGridView fields follows a code and name text box pair, for
    ''' example txtHcode and txtHcodeName here, and later dvgDisplayHmain after txtHmain and
    ''' txtHmainName.
    ''' </summary>
    Protected WithEvents dvgDisplayHcode As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents cboMainInscl As ComboInscl
    Protected WithEvents txtHmain As System.Windows.Forms.TextBox
    Protected WithEvents txtHmainName As System.Windows.Forms.TextBox
    Protected WithEvents dvgDisplayHmain As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents txtHmainZone As System.Windows.Forms.TextBox
    Protected WithEvents txtProvinceHmain As System.Windows.Forms.TextBox
    Protected WithEvents lblHmainZone As System.Windows.Forms.Label
    Protected WithEvents lblProvinceHmain As System.Windows.Forms.Label
    Protected WithEvents txtHmainNameRef As System.Windows.Forms.TextBox
    Protected WithEvents txtHmainRef As System.Windows.Forms.TextBox
    Protected WithEvents txtHmainNameRece As System.Windows.Forms.TextBox
    Protected WithEvents txtHmainRece As System.Windows.Forms.TextBox
    Protected WithEvents dvgDisplayHmainRece As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents dvgDisplayHmainRef As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents txtDocno As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Also a MaskedTextBox, so the same Mask and TextMaskFormat rules apply when its Text is read.
    ''' </summary>
    Protected WithEvents txtPid2 As System.Windows.Forms.MaskedTextBox
    Protected WithEvents txtOwnName As System.Windows.Forms.TextBox
    Protected WithEvents cboInscl As System.Windows.Forms.ComboBox
    Protected WithEvents cboRelateInscl As System.Windows.Forms.ComboBox
    Protected WithEvents txtYear As System.Windows.Forms.TextBox
    Protected WithEvents txtMonth As _eClaim.Framework.Components._eClaim_TextBox
    Protected WithEvents cmdFindDrug As System.Windows.Forms.Button
    Protected WithEvents pnlDrugF7 As System.Windows.Forms.Panel
    Protected WithEvents txtCost_SEV03 As _eClaim.Framework.Components._eClaim_TextBox
    Protected WithEvents txtCost_SEV04 As _eClaim.Framework.Components._eClaim_TextBox
    Protected WithEvents txtCost_SEV03U As _eClaim.Framework.Components._eClaim_TextBox
    Protected WithEvents txtCost_SEV04U As _eClaim.Framework.Components._eClaim_TextBox
    Protected WithEvents cmdClose As System.Windows.Forms.Button
    Protected WithEvents cmdCancel As System.Windows.Forms.Button
    Protected WithEvents cmdSave As System.Windows.Forms.Button
    Protected WithEvents cmdAdd As System.Windows.Forms.Button
    Protected WithEvents cmdEdit As System.Windows.Forms.Button
    Protected WithEvents PanelQuickNav As System.Windows.Forms.Panel
    Protected WithEvents lblRowCount As System.Windows.Forms.Label
    Protected WithEvents lblCurrentRow As System.Windows.Forms.Label
    Protected WithEvents cmdPrev As System.Windows.Forms.Button
    Protected WithEvents cmdNext As System.Windows.Forms.Button
    ''' <summary>
    ''' Follows the Windows Forms designer convention for the container of non-visual components; it
    ''' is Private and not WithEvents, unlike the control fields around it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Protected WithEvents PanelICD10 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The ICD-10 group has two code, name and doctor-code sets, _1 and _2, each with its own
    ''' display grid. It has a single time box, date picker, type combo and list, so added entries
    ''' go into lsvICD101List.
    ''' </summary>
    Protected WithEvents dvgDisplayICD10_2 As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents dvgDisplayDocterICD10_1 As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents dvgDisplayICD10_1 As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents txtDoctorCode_ICD10_1 As System.Windows.Forms.TextBox
    Protected WithEvents dvgDisplayDocterICD10_2 As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents txtDoctorCode_ICD10_2 As System.Windows.Forms.TextBox

    Protected WithEvents txtNameICD10_1 As System.Windows.Forms.TextBox
    Protected WithEvents txtICD10_1 As System.Windows.Forms.TextBox
    Protected WithEvents txtTimeICD10 As System.Windows.Forms.MaskedTextBox
    Protected WithEvents cmdDel_ICD101 As System.Windows.Forms.Button
    Protected WithEvents lsvICD101List As System.Windows.Forms.ListView

    Protected WithEvents cboTypeICD As System.Windows.Forms.ComboBox
    Protected WithEvents cmdAdd_ICD101 As System.Windows.Forms.Button
    Protected WithEvents txtNameICD10_2 As System.Windows.Forms.TextBox
    Protected WithEvents txtICD10_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CalendarCombo comes from the Janus Windows controls library, not System.Windows.Forms, so
    ''' its value and events follow that library's API.
    ''' </summary>
    Protected WithEvents DateICD10 As Janus.Windows.CalendarCombo.CalendarCombo
    Protected WithEvents PanelICDCM As System.Windows.Forms.Panel
    Protected WithEvents dvgDisplayICDCM As _eClaim.Framework.Components.ucInheritedDataGridView
    Protected WithEvents dvgDisplayDocterICDCM As _eClaim.Framework.Components.ucInheritedDataGridView
    ''' <summary>
    ''' The ICD-CM group mirrors the ICD-10 group with one code set, plus this extension text box,
    ''' its own date picker and time box, and lsvICDCMList for added entries.
    ''' </summary>
    Protected WithEvents txtICDCM_Exten As System.Windows.Forms.TextBox
    Protected WithEvents DateICDCM As Janus.Windows.CalendarCombo.CalendarCombo

    Protected WithEvents txtDoctorCode_ICDCM As System.Windows.Forms.TextBox
    Protected WithEvents txtNameICDCM As System.Windows.Forms.TextBox

    Protected WithEvents txtICDCM As System.Windows.Forms.TextBox
    Protected WithEvents cmdDel_ICDCM As System.Windows.Forms.Button
    Protected WithEvents txtTimeICDCM As System.Windows.Forms.MaskedTextBox
    Protected WithEvents lsvICDCMList As System.Windows.Forms.ListView
    Protected WithEvents cmdAdd_ICDCM As System.Windows.Forms.Button
    ''' <summary>
    ''' The admit date picker and the masked time box beside it are separate controls, so any
    ''' combined admission timestamp must be assembled from both.
    ''' </summary>
    Protected WithEvents dateAdmit As Janus.Windows.CalendarCombo.CalendarCombo
    Protected WithEvents txtTimeAdmit As System.Windows.Forms.MaskedTextBox

End Class
