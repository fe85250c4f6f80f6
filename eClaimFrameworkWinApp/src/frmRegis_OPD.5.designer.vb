Partial Class frmRegis_OPD
    Inherits PatientForm

    Friend WithEvents cmdFindSpdF8_2 As System.Windows.Forms.Button
    Friend WithEvents cmdFindDrug01 As System.Windows.Forms.Button
    Friend WithEvents pnlSpdF8_1 As System.Windows.Forms.Panel
    Friend WithEvents cmdFindSpdF8_1 As System.Windows.Forms.Button
    Friend WithEvents cmdFindorfSe7 As System.Windows.Forms.Button
    Friend WithEvents txtCost_SEV10Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV10orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV19Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV18Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV17Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV16Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV15Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV14Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV13Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV12Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV11Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV09Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV08Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV07Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV06Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV05Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV04Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV03Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV02Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV01Uorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdOrfSeroth As System.Windows.Forms.Button
    Friend WithEvents txtCost_SEV19orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV17orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents cmdOrfInstrument As System.Windows.Forms.Button
    Friend WithEvents cmdOrfFindIcu As System.Windows.Forms.Button
    Friend WithEvents txtCost_PPComorf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV18orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV03orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV04orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV05orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV06orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV15orf As _eClaim.Framework.Components._eClaim_TextBox
    Friend WithEvents txtCost_SEV16orf As _eClaim.Framework.Components._eClaim_TextBox
End Class
