' Holds the designer-side part of an import form: the Dispose override, the WithEvents control
' fields, and the private state shared by the rest of the class. Dispose frees the designer's
' component container and then hands off to the base Form disposal. The state fields include OLE
' DB objects and DataTables for DBF data, string arrays of file names, three counters, and one
' event shared by every instance of the form.
Imports System.Data
Imports System.Collections.Generic
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports eClaim.Framework.Common
Imports eClaim.Framework.BusinessEntity
Imports eClaim.Framework.Business
Imports eClaim.Framework.DataAccess
Imports eClaim.Framework.Components
Imports Microsoft.Office.Interop
Imports EClaimWS
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImport12File
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, not during finalization,
            ' and only if the designer created it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkOP As System.Windows.Forms.CheckBox
    Friend WithEvents chkORF As System.Windows.Forms.CheckBox
    Friend WithEvents cboInscl As ComboInscl
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbFileTypeDbf As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbFileTypeText As System.Windows.Forms.RadioButton
    Friend WithEvents btnPrevalidate As System.Windows.Forms.Button
    Friend WithEvents chkImportDuplicate As System.Windows.Forms.CheckBox
    Friend WithEvents tipImportDuplicate As System.Windows.Forms.ToolTip
    Friend WithEvents btnDeleteAll As System.Windows.Forms.Button

#Region "Declaritations"

    Private LastSelectedCSI As CShItem
    Private CNdbf As OleDbConnection
    Private DAdbf As OleDbDataAdapter
    Private DTdbf As DataTable
    Private DRdbf() As DataRow
    Private DT As DataTable
    Private cmb As OleDbCommandBuilder
    Private chkFileList() As String
    Private missingFile() As String
    Private ipdCount As Integer
    Private opdcount As Integer
    Private orfcount As Integer
    Private person_type As String
    ''' <summary>
    ''' This is a composite format string, and {0} takes the file being reported.
    ''' </summary>
    Private Const fieldNotMatchError As String = "จำนวนฟิลด์ข้อมูลในแฟ้ม {0} น้อยกว่าที่กำหนดในมาตราฐาน"
    Private SelectedRight As String
    Private importkey As String
    Private importIPDT As DataTable
    Private importOPDT As DataTable
    Private preValidateFlag As Boolean
    ''' <summary>
    ''' Because the event is Shared, all form instances use the same one. It starts signaled, so
    ''' WaitOne returns at once until something calls Reset.
    ''' </summary>
    Private Shared Event1 As New ManualResetEvent(True)
    Private imDup As Boolean
#End Region

End Class
