Partial Class frmRegis_IPD
    Inherits _eClaim.Framework.WinApp.PatientForm

    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents ExplorerBar1 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents PanelIPD As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PanelType As System.Windows.Forms.Panel
    Friend WithEvents cboDISCHT As System.Windows.Forms.ComboBox
    Friend WithEvents cboDISCHS As System.Windows.Forms.ComboBox
    Friend WithEvents PanelHmain As System.Windows.Forms.Panel
    Friend WithEvents cmdCalLos As System.Windows.Forms.Button
    Friend WithEvents rdUUC2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdUUC1 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents PanelAE As System.Windows.Forms.Panel
    Friend WithEvents PanelAE_3 As System.Windows.Forms.Panel
    Friend WithEvents PanelAE_2 As System.Windows.Forms.Panel
    Friend WithEvents rdDEMAND_CLAIM_IPD_3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdDEMAND_CLAIM_IPD_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdDEMAND_CLAIM_IPD_1 As System.Windows.Forms.RadioButton
    Friend WithEvents PanelAE_1 As System.Windows.Forms.Panel
    Friend WithEvents chkAEtype_O As System.Windows.Forms.CheckBox
    Friend WithEvents chkAEtype_V As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PanelServiceItem As System.Windows.Forms.Panel
    Friend WithEvents PanelServiceCost4 As System.Windows.Forms.Panel
    Friend WithEvents lblHcodeName As System.Windows.Forms.Label
    Friend WithEvents dateBirth As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtTimeDsc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dateDsc As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtKgm As System.Windows.Forms.TextBox
    Friend WithEvents cboOccupa As System.Windows.Forms.ComboBox
    Friend WithEvents DateAEdate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtAEtime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtCost_CHARGE_RF As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_CHARGE_OTHER As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtAN As System.Windows.Forms.TextBox
    Friend WithEvents PanelServiceCost1 As System.Windows.Forms.Panel
    Friend WithEvents cmdFindInstrument As System.Windows.Forms.Button
End Class
