<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.mnuSetting = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUserManagement = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDocter = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBackupRestoreDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpdateTableOffline = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpdateePac = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTextAppeal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAboutBox = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegis = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegis_OPD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRegis_IPD = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImport12File = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImport18FileNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportText = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportFormatText = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportXML = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportREP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportREP2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportLornetroAppeal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportDrugCatalog = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuImportDataTMLT = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHospDrug = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExportData2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReportFund = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuReport2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheck = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckICDRule = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetting, Me.mnuRegis, Me.mnuImport, Me.mnuExport, Me.mnuReports, Me.mnuCheck})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuSetting
        '
        Me.mnuSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUserManagement, Me.mnuDocter, Me.mnuBackupRestoreDatabase, Me.mnuUpdateTableOffline, Me.mnuUpdateePac, Me.mnuTextAppeal, Me.mnuAboutBox})
        Me.mnuSetting.Name = "mnuSetting"
        Me.mnuSetting.Text = "ตั้งค่า"
        '
        'mnuUserManagement
        '
        Me.mnuUserManagement.Name = "mnuUserManagement"
        Me.mnuUserManagement.Text = "ระบบจัดการ UserName"
        '
        'mnuDocter
        '
        Me.mnuDocter.Name = "mnuDocter"
        Me.mnuDocter.Text = "จัดการข้อมูลแพทย์"
        '
        'mnuBackupRestoreDatabase
        '
        Me.mnuBackupRestoreDatabase.Name = "mnuBackupRestoreDatabase"
        Me.mnuBackupRestoreDatabase.Text = "สำรอง/กู้คืนฐานข้อมูล"
        '
        'mnuUpdateTableOffline
        '
        Me.mnuUpdateTableOffline.Name = "mnuUpdateTableOffline"
        Me.mnuUpdateTableOffline.Text = "ปรับปรุงตารางอ้างอิง"
        '
        'mnuUpdateePac
        '
        Me.mnuUpdateePac.Name = "mnuUpdateePac"
        Me.mnuUpdateePac.Text = "ปรับปรุงข้อมูล ePac"
        '
        'mnuTextAppeal
        '
        Me.mnuTextAppeal.Name = "mnuTextAppeal"
        Me.mnuTextAppeal.Text = "สร้างข้อมูลอุทธรณ์"
        '
        'mnuAboutBox
        '
        Me.mnuAboutBox.Name = "mnuAboutBox"
        Me.mnuAboutBox.Text = "เกี่ยวกับโปรแกรม"
        '
        'mnuRegis
        '
        Me.mnuRegis.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRegis_OPD, Me.mnuRegis_IPD})
        Me.mnuRegis.Name = "mnuRegis"
        Me.mnuRegis.Text = "บันทึกข้อมูล"
        '
        'mnuRegis_OPD
        '
        Me.mnuRegis_OPD.Name = "mnuRegis_OPD"
        Me.mnuRegis_OPD.Text = "ผู้ป่วยนอก"
        '
        'mnuRegis_IPD
        '
        Me.mnuRegis_IPD.Name = "mnuRegis_IPD"
        Me.mnuRegis_IPD.Text = "ผู้ป่วยใน"
        '
        'mnuImport
        '
        Me.mnuImport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImport12File, Me.mnuImport18FileNew, Me.mnuImportText, Me.mnuImportFormatText, Me.mnuImportXML, Me.mnuImportREP, Me.mnuImportREP2, Me.mnuImportLornetroAppeal, Me.mnuImportDrugCatalog, Me.mnuImportDataTMLT, Me.mnuHospDrug})
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Text = "นำเข้าข้อมูล"
        '
        'mnuImport12File
        '
        Me.mnuImport12File.Name = "mnuImport12File"
        Me.mnuImport12File.Text = "นำเข้าข้อมูล 16 แฟ้ม"
        '
        'mnuImport18FileNew
        '
        Me.mnuImport18FileNew.Name = "mnuImport18FileNew"
        Me.mnuImport18FileNew.Text = "นำเข้าข้อมูล 18 แฟ้ม"
        '
        'mnuImportText
        '
        Me.mnuImportText.Name = "mnuImportText"
        Me.mnuImportText.Text = "นำเข้าข้อมูลจาก Text"
        '
        'mnuImportFormatText
        '
        Me.mnuImportFormatText.Name = "mnuImportFormatText"
        Me.mnuImportFormatText.Text = "นำเข้าข้อมูลจาก Formatted Text"
        '
        'mnuImportXML
        '
        Me.mnuImportXML.Name = "mnuImportXML"
        Me.mnuImportXML.Text = "นำเข้าข้อมูล XML"
        '
        'mnuImportREP
        '
        Me.mnuImportREP.Name = "mnuImportREP"
        Me.mnuImportREP.Text = "นำเข้า REP"
        '
        'mnuImportREP2
        '
        Me.mnuImportREP2.Name = "mnuImportREP2"
        Me.mnuImportREP2.Text = "นำเข้า REP (ใหม่)"
        '
        'mnuImportLornetroAppeal
        '
        Me.mnuImportLornetroAppeal.Name = "mnuImportLornetroAppeal"
        Me.mnuImportLornetroAppeal.Text = "นำเข้าข้อมูลอุทธรณ์"
        '
        'mnuImportDrugCatalog
        '
        Me.mnuImportDrugCatalog.Name = "mnuImportDrugCatalog"
        Me.mnuImportDrugCatalog.Text = "นำเข้า Drug Catalog"
        '
        'mnuImportDataTMLT
        '
        Me.mnuImportDataTMLT.Name = "mnuImportDataTMLT"
        Me.mnuImportDataTMLT.Text = "นำเข้ารหัส TMLT"
        '
        'mnuHospDrug
        '
        Me.mnuHospDrug.Name = "mnuHospDrug"
        Me.mnuHospDrug.Text = "รายการยาของหน่วยบริการ"
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExportData2})
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Text = "ส่งออกข้อมูล"
        '
        'mnuExportData2
        '
        Me.mnuExportData2.Name = "mnuExportData2"
        Me.mnuExportData2.Text = "ส่งออกข้อมูล"
        '
        'mnuReports
        '
        Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReport, Me.mnuReportFund, Me.mnuReport2})
        Me.mnuReports.Name = "mnuReports"
        Me.mnuReports.Text = "รายงาน"
        '
        'mnuReport
        '
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.Text = "รายงานสรุปจำนวน"
        '
        'mnuReportFund
        '
        Me.mnuReportFund.Name = "mnuReportFund"
        Me.mnuReportFund.Text = "รายงานการจ่ายชดเชย"
        '
        'mnuReport2
        '
        Me.mnuReport2.Name = "mnuReport2"
        Me.mnuReport2.Text = "รายการ Statement"
        '
        'mnuCheck
        '
        Me.mnuCheck.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckICDRule})
        Me.mnuCheck.Name = "mnuCheck"
        Me.mnuCheck.Text = "ตรวจสอบ"
        '
        'mnuCheckICDRule
        '
        Me.mnuCheckICDRule.Name = "mnuCheckICDRule"
        Me.mnuCheckICDRule.Text = "ตรวจสอบ Coding Rules"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "เมนูหลัก"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserManagement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupRestoreDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdateTableOffline As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdateePac As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextAppeal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAboutBox As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegis_OPD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRegis_IPD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport12File As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport18FileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportFormatText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportREP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportREP2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportLornetroAppeal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportDrugCatalog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImportDataTMLT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHospDrug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExportData2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportFund As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReport2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheckICDRule As System.Windows.Forms.ToolStripMenuItem
End Class
