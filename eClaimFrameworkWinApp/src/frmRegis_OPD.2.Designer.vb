Partial Class frmRegis_OPD
    Inherits PatientForm


    Friend WithEvents cmdAdd_OpenHeart As System.Windows.Forms.Button
    Friend WithEvents lsvOPHeart As System.Windows.Forms.ListView
    Friend WithEvents txtSUMS_HC As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents PanelPPCOM As System.Windows.Forms.Panel
    Friend WithEvents txtCost_PP As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtNums_PP As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdDel_PPP As System.Windows.Forms.Button
    Friend WithEvents cmdAdd_PPP As System.Windows.Forms.Button
    Friend WithEvents cboPPPDetail As System.Windows.Forms.ComboBox
    Friend WithEvents cboPPP As System.Windows.Forms.ComboBox
    Friend WithEvents PanelServiceCost3 As System.Windows.Forms.Panel
    Friend WithEvents txtCost_CHARGE_RULE As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtTotal_PPCom As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cboAE As System.Windows.Forms.ComboBox
    Friend WithEvents txtCost_CHARGE_SELF As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_HC02 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_HC03 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_HC06 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents PanelServiceCost1 As System.Windows.Forms.Panel
    Friend WithEvents txtCost_SUMSALLU As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV19U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV18U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV17U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV16U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV15U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV14U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV13U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV12U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV11U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV10U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV09U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV08U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV07U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV06U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV05U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV02U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SUMSALL As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV01U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdFindOth As System.Windows.Forms.Button
    Friend WithEvents txtCost_SEV19 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV17 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdFindInstrument As System.Windows.Forms.Button
End Class
