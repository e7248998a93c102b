Imports System.Security.Cryptography
Imports System.Text
Imports ObdeVia.Rhythm.Shared
Imports Xunit

Public Class EncodingTests

    <Fact>
    Public Sub Md5Base32EncodingDecodesBackToTheHash()
        Dim encoded As String = Encoding_Rhythm.MD5HashAndBase32Encode("customer", "3")
        Assert.Equal(25, encoded.Length)

        Dim hash As Byte() = New MD5CryptoServiceProvider().ComputeHash(Encoding.ASCII.GetBytes("3customer3"))
        ' 25 characters of 5 bits carry the hash's first 125 bits.
        hash(15) = CByte(hash(15) And 31)
        Dim decoded As Byte() = CType(Encoding_Rhythm.Base32Decode(encoded.Substring(0, 5) & "-" & encoded.Substring(5)), Byte())
        Assert.Equal(hash, decoded)
    End Sub

    <Fact>
    Public Sub ProductIdAuthRejectsAWrongId()
        Dim wrongId As Byte() = CType(Encoding_Rhythm.Base32Decode(Encoding_Rhythm.MD5HashAndBase32Encode("customer")), Byte())
        Assert.False(ProductIdAndActivation.ProductIdAuth(EnumDef.ProductName.RhythmDB, wrongId, 99999))
    End Sub
End Class
