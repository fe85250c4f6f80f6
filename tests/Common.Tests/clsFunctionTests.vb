Imports Xunit
Imports _eClaim.Framework.Common

Public Class clsFunctionTests

    ' The exchange files (.ecd) are written through Encrypt and read back through Decrypt.
    <Fact>
    Public Sub EncryptThenDecryptGivesBackTheBytesForOddAndEvenLengths()
        For Each length As Integer In {1, 2, 7, 8}
            Dim data(length - 1) As Byte
            For i As Integer = 0 To length - 1
                data(i) = CByte(i + 1)
            Next
            Dim scrambled As Byte() = clsFunction.Encrypt(data)
            If length > 2 Then Assert.NotEqual(data, scrambled)
            Assert.Equal(data, clsFunction.Decrypt(scrambled))
        Next
    End Sub

End Class
