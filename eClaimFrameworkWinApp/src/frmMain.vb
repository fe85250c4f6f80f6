''' <summary>
''' The main window frmLogin opens after a login: a menu item for each screen that no other screen
''' opens. Each screen is shown as a dialog, the way the screens open one another.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Applies the user's rights, the T/F flags frmUserManagement saves and frmLogin puts in
    ''' WinApp_Auth: outpatient, inpatient, services, settings, help (the sixth, outpatient refer,
    ''' has no menu here). A menu whose flag is "F" is disabled; a missing flag counts as T.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appending five separators gives the array at least six elements, so auth(0) through
        ' auth(4) never go out of range. For example, WinApp_Auth "T|F" becomes "T|F|||||" and
        ' splits into seven parts. auth(2) is then "", which is not "F", so the services menus
        ' stay enabled.
        Dim auth As String() = Split(ClsVariableShare.WinApp_Auth & "|||||", "|")
        ' Only an exact "F" disables a menu. A blank, "T" or any other text, including an "F" with
        ' spaces around it, leaves the menu enabled.
        mnuRegis_OPD.Enabled = (auth(0) <> "F")
        mnuRegis_IPD.Enabled = (auth(1) <> "F")
        ' The third flag alone drives import, export, reports and checking, so these four menus
        ' are always enabled or disabled together.
        mnuImport.Enabled = (auth(2) <> "F")
        mnuExport.Enabled = (auth(2) <> "F")
        mnuReports.Enabled = (auth(2) <> "F")
        mnuCheck.Enabled = (auth(2) <> "F")
        mnuSetting.Enabled = (auth(3) <> "F")
        mnuAboutBox.Enabled = (auth(4) <> "F")
    End Sub

    ''' <summary>
    ''' frmMain_Load never sets this item's Enabled state. The same holds for the doctor, backup,
    ''' table update, ePac update and appeal text items that follow.
    ''' </summary>
    Private Sub mnuUserManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserManagement.Click
        Dim frm As New frmUserManagement
        ' ShowDialog keeps this window inactive until the opened screen closes. Because each click
        ' creates a new instance, the screen's instance fields start fresh every time it opens.
        frm.ShowDialog()
    End Sub

    Private Sub mnuDocter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocter.Click
        Dim frm As New frmDocter
        frm.ShowDialog()
    End Sub

    Private Sub mnuBackupRestoreDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBackupRestoreDatabase.Click
        Dim frm As New frmBackupRestoreDatabase
        frm.ShowDialog()
    End Sub

    Private Sub mnuUpdateTableOffline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdateTableOffline.Click
        Dim frm As New frmUpdateTableOffline
        frm.ShowDialog()
    End Sub

    Private Sub mnuUpdateePac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpdateePac.Click
        Dim frm As New frmUpdateePac
        frm.ShowDialog()
    End Sub

    Private Sub mnuTextAppeal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTextAppeal.Click
        Dim frm As New frmTextAppeal
        frm.ShowDialog()
    End Sub

    Private Sub mnuAboutBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAboutBox.Click
        Dim frm As New frmAboutBox
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' A disabled menu item raises no Click, so this handler and the inpatient one below run from
    ''' the menu only when frmMain_Load left their flag other than "F".
    ''' </summary>
    Private Sub mnuRegis_OPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegis_OPD.Click
        Dim frm As New frmRegis_OPD
        frm.ShowDialog()
    End Sub

    Private Sub mnuRegis_IPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegis_IPD.Click
        Dim frm As New frmRegis_IPD
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each handler here differs only in the form type it creates. A new screen needs its own menu
    ''' item and a handler of this shape whose Handles clause names that item.
    ''' </summary>
    Private Sub mnuImport12File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport12File.Click
        Dim frm As New frmImport12File
        frm.ShowDialog()
    End Sub

    Private Sub mnuImport18FileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport18FileNew.Click
        Dim frm As New frmImport18FileNew
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportText.Click
        Dim frm As New frmImportText
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportFormatText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportFormatText.Click
        Dim frm As New frmImportFormatText
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportXML.Click
        Dim frm As New frmImportXML
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportREP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportREP.Click
        Dim frm As New frmImportREP
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportREP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportREP2.Click
        Dim frm As New frmImportREP2
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportLornetroAppeal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportLornetroAppeal.Click
        Dim frm As New frmImportLornetroAppeal
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportDrugCatalog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportDrugCatalog.Click
        Dim frm As New frmImportDrugCatalog
        frm.ShowDialog()
    End Sub

    Private Sub mnuImportDataTMLT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportDataTMLT.Click
        Dim frm As New frmImportDataTMLT
        frm.ShowDialog()
    End Sub

    Private Sub mnuHospDrug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHospDrug.Click
        Dim frm As New frmHospDrug
        frm.ShowDialog()
    End Sub

    Private Sub mnuExportData2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportData2.Click
        Dim frm As New frmExportData2
        frm.ShowDialog()
    End Sub

    Private Sub mnuReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReport.Click
        Dim frm As New frmReport
        frm.ShowDialog()
    End Sub

    Private Sub mnuReportFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportFund.Click
        Dim frm As New frmReportFund
        frm.ShowDialog()
    End Sub

    Private Sub mnuReport2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReport2.Click
        Dim frm As New frmReport2
        frm.ShowDialog()
    End Sub

    Private Sub mnuCheckICDRule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckICDRule.Click
        Dim frm As New frmCheckICDRule
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' frmLogin, the application's main form, stays hidden behind this window, so closing this
    ''' window ends the program.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Application.Exit closes every open form, including the hidden frmLogin, and ends the
        ' message loop, so the program stops even though this window is not the main form.
        Application.Exit()
    End Sub
End Class
