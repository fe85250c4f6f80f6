Partial Class frmRegis_IPD
    Inherits _eClaim.Framework.WinApp.PatientForm

    Friend WithEvents txtCost_SEV05 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV06 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV15 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV16 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV14 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV13 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV12 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV11 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV10 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV09 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV08 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV07 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV02 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV01 As Framework.Components._eClaim_TextBox
    Friend WithEvents cmdFindOth As System.Windows.Forms.Button
    Friend WithEvents txtCost_SEV19 As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_PPCom As Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV18 As Framework.Components._eClaim_TextBox
    Friend WithEvents PanelServiceCost3 As System.Windows.Forms.Panel
    Friend WithEvents txtCost_CHARGE_RULE As Framework.Components._eClaim_TextBox
    Friend WithEvents txtClaimCode As System.Windows.Forms.TextBox
    Friend WithEvents cboSVCTYPE As System.Windows.Forms.ComboBox
    Friend WithEvents txtReferCode As System.Windows.Forms.TextBox
    Friend WithEvents chkRef_4 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_3 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_2 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_1 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_8 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_7 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_6 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRef_5 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents BindingSourceHmain As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSourceHmainRece As System.Windows.Forms.BindingSource
    Friend WithEvents BindingSourceHmainRef As System.Windows.Forms.BindingSource
    Friend WithEvents ChkAccident As System.Windows.Forms.CheckBox
    Friend WithEvents ChkEmergency As System.Windows.Forms.CheckBox
    Friend WithEvents rdTotalCost As System.Windows.Forms.RadioButton
    Friend WithEvents rdDetailsCost As System.Windows.Forms.RadioButton
End Class
