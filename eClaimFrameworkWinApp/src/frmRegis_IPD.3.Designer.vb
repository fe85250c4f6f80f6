Imports _eClaim.Framework.DataAccess
Imports _eClaim.Framework.DataAccess.database
Imports _eClaim.Framework.BusinessLogic
Imports _eClaim.Framework.Common
Imports _eClaim.Framework.Components
Imports _eClaim.Framework.BusinessEntity
Imports Janus.Windows.Common
Partial Class frmRegis_IPD
    Inherits _eClaim.Framework.WinApp.PatientForm

    Friend WithEvents txtCost_SEV17 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SUMSALL As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_CHARGE_SELF As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SUMSALL_1 As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtLos As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV02U As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV01U As _eClaim.Framework.Components._eClaim_TextBox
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
    Friend WithEvents txtLeaveDay As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdDisplayValidationResult As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCountNewData As System.Windows.Forms.Label
    Friend WithEvents lblCountCData As System.Windows.Forms.Label
    Friend WithEvents lblHN As System.Windows.Forms.Label
    Friend WithEvents lblAN As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents panelLL As System.Windows.Forms.Panel
    Friend WithEvents cboLeukemiaType As System.Windows.Forms.ComboBox
    Friend WithEvents cboLeukemiaProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents btnReCalculate As System.Windows.Forms.Button
    Friend WithEvents PanelF1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents cmdFindMedsup As System.Windows.Forms.Button
    Friend WithEvents GovBox1 As GovBox
    Friend WithEvents lblSelectedMaininscl As System.Windows.Forms.Label
    Friend WithEvents cmdFindIcu As System.Windows.Forms.Button
    Friend WithEvents pnlNewRightInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlSSS As System.Windows.Forms.Panel
    Friend WithEvents cboHtype As System.Windows.Forms.ComboBox
    Friend WithEvents panelCA1 As System.Windows.Forms.Panel
    Friend WithEvents panelCA2 As System.Windows.Forms.Panel
    Friend WithEvents txtCost_HC02 As _eClaim.Framework.Components._eClaim_TextBox
End Class
