Imports System.ComponentModel
Imports System.Resources
Imports System.Math
Imports System.Configuration.ConfigurationManager
Imports System.ComponentModel.DataAnnotations
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.BusinessEntity
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports _eClaim.Framework.WinApp.APIRule
Imports _eClaim.Framework.WinApp.ExportUtility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRegis_OPD
    Inherits PatientForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Protected Friend, unlike the Friend controls around it, so a form that derives from this one
    ''' can reach the dataset even from another assembly.
    ''' </summary>
    Protected Friend WithEvents EclaimDS As Framework.BusinessEntity.EclaimDS
    ''' <summary>
    ''' These grid columns are WithEvents fields, so a handler bound through a Handles clause
    ''' follows the field: assigning another column object to the field detaches the handler from
    ''' the old column and attaches it to the new one.
    ''' </summary>
    Friend WithEvents GRITEMNAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ITEMNAMEDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHILD_DOB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UNITDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents COSTDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' DateGnant is a Janus CalendarCombo picker, while numgnant and agegnant declared around it
    ''' are DataGridView text columns.
    ''' </summary>
    Friend WithEvents DateGnant As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents numgnant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents agegnant As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CHECKSTATUS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTPAY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label133 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ANC and check-status inputs use the framework's _eClaim_TextBox type, whereas the
    ''' strength and total-dose inputs further down are plain Windows Forms TextBox controls.
    ''' </summary>
    Friend WithEvents txt_numANC As Framework.Components._eClaim_TextBox
    Friend WithEvents txt_ageANC As Framework.Components._eClaim_TextBox
    Friend WithEvents txtcheckstatus As Framework.Components._eClaim_TextBox
    ''' <summary>
    ''' Windows Forms radio buttons that share a parent container are mutually exclusive, so if
    ''' rdStatus1 and rdStatus2 sit on the same parent, checking one unchecks the other.
    ''' </summary>
    Friend WithEvents rdStatus2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdStatus1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label207 As System.Windows.Forms.Label
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents CATOTPAY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STRENGTH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents STRENGTH_UNIT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTDOSE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TOTDOSE_UNIT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtSTRENGTH As System.Windows.Forms.TextBox
    Friend WithEvents txtSTRENGTH_UNIT As System.Windows.Forms.TextBox
    Friend WithEvents txtTOTDOSE As System.Windows.Forms.TextBox

    ''' <summary>
    ''' strDetail is private and starts as Nothing, so any code that reads it before it is first
    ''' assigned gets a null string.
    ''' </summary>
    Private strDetail As String

    ''' <summary>
    ''' The three CA codes and the two names below are independent fields that each start as
    ''' Nothing. Setting or clearing one does not change the others.
    ''' </summary>
    Private cafCode As String
    Private capCode As String
    Private cagCode As String

    Private capName As String
    Private cagName As String
    ''' <summary>
    ''' ca_type is not part of the group described above, but it also starts as Nothing and does not
    ''' change when the CA code or name fields are set or cleared.
    ''' </summary>
    Private ca_type As String
End Class
