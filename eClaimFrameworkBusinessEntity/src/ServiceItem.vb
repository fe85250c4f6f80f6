' Holds one set of service amounts as text and totals them as a Decimal. The constructor either
' keeps the "0.00" defaults or copies selected columns from a DataRow. getSumall then converts the
' amount fields through clsFunction.CastDec and adds them. The identifying fields and some charges
' are left for callers to assign directly.
Imports _eClaim.Framework.Common


''' <summary>
''' Class for Construct STM ECLAIM ITEM Object
''' </summary>
''' <remarks></remarks>
Public Class ServiceItem
    ''' <summary>
    ''' ECLAIM_NO, HCODE and SERVICETYPE are never read from the row by the constructor, so they
    ''' stay empty unless a caller sets them.
    ''' </summary>
    Public ECLAIM_NO As String = ""
    Public HCODE As String = ""
    Public SERVICETYPE As String = ""
    ''' <summary>
    ''' Amounts are kept as strings defaulting to "0.00", so an item built without a row still sums
    ''' to zero.
    ''' </summary>
    Public SEV01 As String = "0.00"
    Public SEV02 As String = "0.00"
    Public SEV03 As String = "0.00"
    Public SEV04 As String = "0.00"
    Public SEV05 As String = "0.00"
    Public SEV06 As String = "0.00"
    Public SEV07 As String = "0.00"
    Public SEV08 As String = "0.00"
    Public SEV09 As String = "0.00"
    Public SEV10 As String = "0.00"
    Public SEV11 As String = "0.00"
    Public SEV12 As String = "0.00"
    Public SEV13 As String = "0.00"
    Public SEV14 As String = "0.00"
    Public SEV15 As String = "0.00"
    Public SEV16 As String = "0.00"
    Public SEV17 As String = "0.00"
    Public SEV18 As String = "0.00"
    Public SEV19 As String = "0.00"
    Public SEVPPCOM As String = "0.00"
    Public CHARGE_RF As String = "0.00"
    Public CHARGE_OHTER As String = "0.00"
    Public SUMSALL_1 As String = "0.00"
    ''' <summary>
    ''' The constructor does not read CHARGE_SELF or CHARGE_RULE, and getSumall does not add them,
    ''' so they only carry values assigned by callers.
    ''' </summary>
    Public CHARGE_SELF As String = "0.00"
    Public CHARGE_RULE As String = "0.00"
    Public SUMSALL_2 As String = "0.00"

    ''' <summary>
    ''' With Nothing, all defaults stay. With a row, each named column must exist or the DataRow
    ''' indexer throws, and the values are copied as their ToString text without reformatting.
    ''' </summary>
    Public Sub New(Optional ByVal dr As DataRow = Nothing)
        If (dr IsNot Nothing) Then
            SEV01 = dr.Item("SEV01").ToString
            SEV02 = dr.Item("SEV02").ToString
            SEV03 = dr.Item("SEV03").ToString
            SEV04 = dr.Item("SEV04").ToString
            SEV05 = dr.Item("SEV05").ToString
            SEV06 = dr.Item("SEV06").ToString
            SEV07 = dr.Item("SEV07").ToString
            SEV08 = dr.Item("SEV08").ToString
            SEV09 = dr.Item("SEV09").ToString
            SEV10 = dr.Item("SEV10").ToString
            SEV11 = dr.Item("SEV11").ToString
            SEV12 = dr.Item("SEV12").ToString
            SEV13 = dr.Item("SEV13").ToString
            SEV14 = dr.Item("SEV14").ToString
            SEV15 = dr.Item("SEV15").ToString
            SEV16 = dr.Item("SEV16").ToString
            SEV17 = dr.Item("SEV17").ToString
            SEV18 = dr.Item("SEV18").ToString
            SEV19 = dr.Item("SEV19").ToString
            SEVPPCOM = dr.Item("SEVPPCOM").ToString
            SUMSALL_1 = dr.Item("SUMSALL_1").ToString
            SUMSALL_2 = dr.Item("SUMSALL_2").ToString
            CHARGE_RF = dr.Item("CHARGE_RF").ToString
            CHARGE_OHTER = dr.Item("CHARGE_OHTER").ToString
        End If
    End Sub

    ''' <summary>
    ''' Adds SEV01 to SEV19, SEVPPCOM, CHARGE_RF and CHARGE_OHTER after each passes through CastDec.
    ''' SUMSALL_1 and SUMSALL_2 are read from the row but are not part of this total.
    ''' </summary>
    Public Function getSumall() As Decimal
        Return (clsFunction.CastDec(SEV01) + clsFunction.CastDec(SEV02) + clsFunction.CastDec(SEV03) + clsFunction.CastDec(SEV04) + clsFunction.CastDec(SEV05) +
                clsFunction.CastDec(SEV06) + clsFunction.CastDec(SEV07) + clsFunction.CastDec(SEV08) + clsFunction.CastDec(SEV09) + clsFunction.CastDec(SEV10) +
                clsFunction.CastDec(SEV11) + clsFunction.CastDec(SEV12) + clsFunction.CastDec(SEV13) + clsFunction.CastDec(SEV14) + clsFunction.CastDec(SEV15) +
                clsFunction.CastDec(SEV16) + clsFunction.CastDec(SEV17) + clsFunction.CastDec(SEV18) + clsFunction.CastDec(SEV19) + clsFunction.CastDec(SEVPPCOM) +
                clsFunction.CastDec(CHARGE_RF) + clsFunction.CastDec(CHARGE_OHTER))
    End Function
End Class
