Partial Class frmRegis_OPD
    Inherits PatientForm

    Friend WithEvents _eClaim_Panel1 As _eClaim.Framework.Components._eClaim_Panel
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Friend WithEvents ExplorerBar1 As Janus.Windows.ExplorerBar.ExplorerBar
    Friend WithEvents PanelOPD As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PanelHmain As System.Windows.Forms.Panel
    Friend WithEvents txtReferCode As System.Windows.Forms.TextBox
    Friend WithEvents chkRefer As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_8 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_7 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_6 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_5 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_4 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_3 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_2 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_1 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents dateBirth As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents cboOccupa As System.Windows.Forms.ComboBox
    Friend WithEvents PanelType As System.Windows.Forms.Panel
    Friend WithEvents txtClaimCode As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageService As System.Windows.Forms.TabPage
    Friend WithEvents lblHcodeName As System.Windows.Forms.Label
    Friend WithEvents txtKgm As System.Windows.Forms.TextBox
    Friend WithEvents PanelHC As System.Windows.Forms.Panel
    Friend WithEvents cboOpenHeart As System.Windows.Forms.ComboBox
    Friend WithEvents cboCMV As System.Windows.Forms.ComboBox
    Friend WithEvents line1 As System.Windows.Forms.Label
    Friend WithEvents txtCost_HC01 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtHC01_4 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtHC01_3 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtHC01_2 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtHC01_1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_OpenHeart As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_HC05 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdCal_OpenHeart As System.Windows.Forms.Button
    Friend WithEvents cmdDel_OpenHeart As System.Windows.Forms.Button
End Class
