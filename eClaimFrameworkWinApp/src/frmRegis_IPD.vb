' Declares, for a partial form class built on PatientForm, the controls it holds as WithEvents
' fields along with a few private state fields, so code elsewhere in the class can bind their
' events with Handles clauses.
Option Explicit On
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports DRG.Components
Imports _eClaim.Framework.Business
Imports _eClaim.Framework.BusinessEntity
Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.Common

Imports eClaim.Framework.Interop.Janus.Windows.GridEX
Imports ICSharpCode.SharpZipLib
Imports java.math
Imports System.Text.Encoding
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRegis_IPD
    Inherits _eClaim.Framework.WinApp.PatientForm

    ''' <summary>
    ''' Container for non-visual components; by the WinForms designer pattern it is released when
    ''' the form is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents txtCost_HC03 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtCost_HC As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_HCU As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cboAeStatus As System.Windows.Forms.ComboBox
    Friend WithEvents dateAeNoticeDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtAeNoticeTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblHosConfig As System.Windows.Forms.Label
    Friend WithEvents lblHmain As System.Windows.Forms.Label
    Friend WithEvents panelAeSS As System.Windows.Forms.Panel
    Friend WithEvents cmdSev12 As System.Windows.Forms.Button
    Friend WithEvents cmdSev13 As System.Windows.Forms.Button
    Friend WithEvents cmdSev15 As System.Windows.Forms.Button
    Friend WithEvents cmdSev6 As System.Windows.Forms.Button
    Friend WithEvents cmdSev7 As System.Windows.Forms.Button
    Friend WithEvents cmdSev8 As System.Windows.Forms.Button

    Private checkClear As Boolean
    Private frmValidateResult As frmValidateResult
    ''' <summary>
    ''' Both arrays stay Nothing until assigned, so any reader must check for that first.
    ''' </summary>
    Private arrDischs() As String
    Private arrDischt() As String
    ''' <summary>
    ''' Boolean fields start False, as does checkClear.
    ''' </summary>
    Private ServiceTypeChangeRefuse As Boolean
    ''' <summary>
    ''' Dim at class level is Private; as a structure, Color starts as Color.Empty.
    ''' </summary>
    Dim color1 As Color

End Class
