Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

'エンコード・デコード系クラス
Public Class Encoding_Rhythm

    ''' <summary>
    ''' MD5ハッシュ整数文字列（変則Base32エンコード 
    ''' </summary>
    ''' <param name="hashBase">ハッシュ対象</param>
    ''' <param name="strNum">先頭末尾に付加する文字列</param>
    ''' <returns>変則Base32エンコード</returns>
    ''' <remarks>MD5ハッシュを変則Base32でエンコードする(文字列長：25)</remarks>
    Public Shared Function MD5HashAndBase32Encode(ByVal hashBase As String, Optional ByVal strNum As String = "") As String

        ' The prefix is put on both ends, so strNum "3" with base "X" hashes "3X3". ProductIdAuth
        ' builds the same shape from its loop counter, which is why an ID made here can pass that
        ' check.
        hashBase = strNum & hashBase & strNum

        'バイト配列取得
        Dim Data() As Byte = Encoding.ASCII.GetBytes(hashBase)

        Dim bytKey() As Byte
        Dim objKey As MD5CryptoServiceProvider = New MD5CryptoServiceProvider

        'ハッシュ情報を計算
        bytKey = objKey.ComputeHash(Data)

        Dim i As UInteger
        Dim j As UInteger
        Dim k As UInteger
        Dim l As UInteger
        Dim m As UInteger
        Dim s As Integer
        Dim Exponent As UInteger

        Dim strEncode As String
        ' Only indexes 0 to 24 are filled and read, and each one holds a single 5-bit value from 0
        ' to 31.
        Dim mod_data(0 To 26 - 1) As UInteger

        ' s indexes the digest byte being read and Exponent counts how many of its low bits are
        ' already used. Together they walk the 16-byte digest from the low bit up.
        s = 0
        Exponent = 0
        ' 25 groups of 5 bits use 125 of the digest's 128 bits. Every 8 groups use up exactly 5
        ' bytes, so groups 0 to 23 take bytes 0 to 14, group 24 takes the low 5 bits of byte 15,
        ' and the top 3 bits of byte 15 are dropped.
        For intcnt As Integer = 0 To 24
            'メッセージダイジェストを5bitずつ変則Base32の値に変換する
            If CLng(Exponent) > 0 Then
                ' Shifting right drops the bits already emitted. With Exponent 5, the byte's 3
                ' remaining high bits become the low bits of the group.
                l = CUInt(bytKey(s)) >> Exponent
                i = CUInt(l And (2 ^ 5) - 1)
                'Base32エンコード
                If 8 - CLng(Exponent) < 5 Then
                    ' Fewer than 5 bits are left here, so the group borrows from the next byte.
                    ' With Exponent 5, 3 bits come from byte s, and byte s+1 is shifted left 3 so
                    ' that its low 2 bits land in group bits 3 and 4.
                    s += 1
                    m = CUInt(bytKey(s)) << (8 - CLng(Exponent))
                    ' The mask keeps only the borrowed bits, which sit above the bits of i. Adding
                    ' i and l therefore never carries: it acts as a bitwise OR and stays within 0
                    ' to 31.
                    l = CUInt(m And (2 ^ 5) - 1)
                    j = i + l
                    mod_data(intcnt) = j

                    ' The new Exponent counts the bits of the next byte already used. 5 minus the
                    ' 3 bits taken from the old byte leaves 2.
                    Exponent = CUInt(5 - (8 - CLng(Exponent)))
                Else
                    ' A full group fits in this byte. With Exponent 2, for example, bits 2 to 6 of
                    ' the byte form the group.
                    mod_data(intcnt) = i
                    ' Exponent only reaches exactly 8 from 3, because larger values take the
                    ' borrowing branch above.
                    If CLng(Exponent) + 5 < 8 Then
                        Exponent = CUInt(CLng(Exponent) + 5)
                    Else
                        ' At 3 + 5 = 8 the byte is used up, so reading moves to the next byte,
                        ' which starts at bit 0.
                        Exponent = 0
                        s += 1
                    End If
                End If
            Else
                'Base32エンコード
                k = CUInt(CLng(bytKey(s)) And (2 ^ 5) - 1)
                ' With Exponent 0 the group is the byte's low 5 bits. This is the case for byte 0
                ' and, on the last pass, for byte 15.
                mod_data(intcnt) = k
                Exponent = 5
            End If
        Next

        strEncode = ""

        'Base32文字列作成
        For intcnt As Integer = 0 To 24
            ' The joined result is always exactly 25 characters long and has no separators.
            strEncode += CharBase32Encode(mod_data(intcnt))
        Next

        Return strEncode

    End Function


#Region " Product ID Base32エンコード・デコード処理 "

    ''' <summary>
    ''' 変則Base32デコード
    ''' </summary>
    ''' <param name="productID">Base32エンコード文字</param>
    ''' <returns>Base32デコード済バイト配列データ</returns>
    ''' <remarks></remarks>
    Public Shared Function Base32Decode(ByVal productID As String)

        ' Hyphens only group the characters for the eye, so they are removed before decoding.
        productID = productID.Replace("-", "")

        Dim chrDeta() As Char = productID.ToCharArray()
        ' tmp has 26 slots, so at most 26 characters may remain once the hyphens are gone. A
        ' shorter string leaves the missing groups at 0, and only the first 25 slots are read
        ' below.
        Dim tmp(0 To 26 - 1) As Byte
        For i As Integer = LBound(chrDeta) To UBound(chrDeta)
            ' A character outside the table decodes to 0, the same value as '2'.
            tmp(i) = CharBase32Decode(chrDeta(i))
        Next

        ' The 16 bytes are rebuilt in the same low-bit-first order that MD5HashAndBase32Encode
        ' used. Byte 15 receives only the 5 bits of the last group, so its top 3 bits stay 0.
        Dim bytKey(0 To 15) As Byte
        Dim intData As Integer
        Dim intExp As Integer
        Dim intLeftByte As Integer

        '変則Base32デコード
        '25文字を16byteにデコード
        Dim s As Integer = 0

        ' s is the bit position in bytKey(intData) where the next group goes, and 0 means a fresh
        ' byte. intLeftByte counts the bits of that byte already filled, intData is the output
        ' byte and intExp is the input group.
        intLeftByte = 0
        intExp = 0
        intData = 0


        While intExp <= 24
            ' A fresh byte simply takes the whole group in its low 5 bits.
            If s = 0 Then
                bytKey(intData) = tmp(intExp)
                s = 5
                intLeftByte = 5
            Else
                ' A shift on a Byte keeps only 8 bits, so at position 5 only the group's low 3
                ' bits land in this byte and the rest go to the next byte below. The bits never
                ' overlap, so the sum still fits in a byte.
                bytKey(intData) = CByte(bytKey(intData) + (tmp(intExp) << s))

                ' The count is capped at 8. For example, 5 bits filled plus 3 bits of room gives
                ' 8, which means the byte is full and the group spilled over.
                If (8 - intLeftByte) >= 5 Then
                    intLeftByte = intLeftByte + 5
                Else
                    intLeftByte = intLeftByte + (8 - intLeftByte)
                End If

                ' Trace for group 1: s goes from 5 to 3, the number of bits just placed. The next
                ' byte gets the group shifted right by 3, its top 2 bits, and s becomes 2 for the
                ' following group. After group 7, s and intLeftByte both return to 0, so every 8
                ' groups fill exactly 5 bytes.
                If intLeftByte >= 8 Then
                    s = 8 - s
                    intLeftByte = 5 - s
                    intData += 1
                    ' When s is 5 here, as at group 7, the shift gives 0. The next group then
                    ' fills this byte as a fresh byte.
                    bytKey(intData) = CByte(bytKey(intData) + (tmp(intExp) >> s))
                    s = 5 - s
                Else
                    s = intLeftByte
                End If
            End If
            intExp += 1
        End While

        ' The result is the 16-byte array that ProductIdAuth compares against its masked MD5
        ' digest.
        Return bytKey
    End Function

    ''' <summary>
    ''' Hash値を変則Base32変換
    ''' </summary>
    ''' <param name="value">Value</param>
    ''' <returns>Base32変換値</returns>
    ''' <remarks></remarks>
    Private Shared Function CharBase32Encode(ByVal value As UInteger) As Char
        Dim CharData As Char

        Select Case value
            Case 0
                CharData = CChar("2")
            Case 1
                CharData = CChar("3")
            Case 2
                CharData = CChar("4")
            Case 3
                CharData = CChar("5")
            Case 4
                CharData = CChar("6")
            Case 5
                CharData = CChar("7")
            Case 6
                CharData = CChar("8")
            Case 7
                CharData = CChar("9")
            Case 8
                CharData = CChar("A")
            Case 9
                CharData = CChar("B")
            Case 10
                CharData = CChar("C")
            Case 11
                CharData = CChar("D")
            Case 12
                CharData = CChar("E")
            Case 13
                CharData = CChar("F")
            Case 14
                CharData = CChar("G")
            Case 15
                CharData = CChar("H")
            Case 16
                CharData = CChar("J")
            Case 17
                CharData = CChar("K")
            Case 18
                CharData = CChar("L")
            Case 19
                CharData = CChar("M")
            Case 20
                CharData = CChar("N")
            Case 21
                CharData = CChar("P")
            Case 22
                CharData = CChar("Q")
            Case 23
                CharData = CChar("R")
            Case 24
                CharData = CChar("S")
            Case 25
                CharData = CChar("T")
            Case 26
                CharData = CChar("U")
            Case 27
                CharData = CChar("V")
            Case 28
                CharData = CChar("W")
            Case 29
                CharData = CChar("X")
            Case 30
                CharData = CChar("Y")
            Case 31
                CharData = CChar("Z")
            Case Else
                CharData = CChar("@")
        End Select

        Return CharData

    End Function

    ''' <summary>
    ''' 変則Base32文字を値に変換
    ''' </summary>
    ''' <param name="value">変則Base32文字 </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function CharBase32Decode(ByVal value As Char) As Byte
        Dim CharData As Byte

        ' This is the exact inverse of CharBase32Encode for the 32 symbols. Anything else,
        ' including '@', gives 0.
        Select Case value
            Case CChar("2")
                CharData = CByte(0)
            Case CChar("3")
                CharData = CByte(1)
            Case CChar("4")
                CharData = CByte(2)
            Case CChar("5")
                CharData = CByte(3)
            Case CChar("6")
                CharData = CByte(4)
            Case CChar("7")
                CharData = CByte(5)
            Case CChar("8")
                CharData = CByte(6)
            Case CChar("9")
                CharData = CByte(7)
            Case CChar("A")
                CharData = CByte(8)
            Case CChar("B")
                CharData = CByte(9)
            Case CChar("C")
                CharData = CByte(10)
            Case CChar("D")
                CharData = CByte(11)
            Case CChar("E")
                CharData = CByte(12)
            Case CChar("F")
                CharData = CByte(13)
            Case CChar("G")
                CharData = CByte(14)
            Case CChar("H")
                CharData = CByte(15)
            Case CChar("J")
                CharData = CByte(16)
            Case CChar("K")
                CharData = CByte(17)
            Case CChar("L")
                CharData = CByte(18)
            Case CChar("M")
                CharData = CByte(19)
            Case CChar("N")
                CharData = CByte(20)
            Case CChar("P")
                CharData = CByte(21)
            Case CChar("Q")
                CharData = CByte(22)
            Case CChar("R")
                CharData = CByte(23)
            Case CChar("S")
                CharData = CByte(24)
            Case CChar("T")
                CharData = CByte(25)
            Case CChar("U")
                CharData = CByte(26)
            Case CChar("V")
                CharData = CByte(27)
            Case CChar("W")
                CharData = CByte(28)
            Case CChar("X")
                CharData = CByte(29)
            Case CChar("Y")
                CharData = CByte(30)
            Case CChar("Z")
                CharData = CByte(31)
            Case Else
                CharData = CByte(0)
        End Select

        Return CharData
    End Function

#End Region

    ''' <summary>
    ''' 暗号化メソッド
    ''' </summary>
    ''' <param name="str">暗号元情報文字列</param>
    ''' <param name="key">暗号鍵</param>
    ''' <returns>暗号化バイト配列</returns>
    ''' <remarks>暗号化の一般的な処理を行う暗号化メソッド</remarks>
    Public Shared Function Encrypt(ByVal str As String, ByVal key As String) As Byte()

        ' Encrypts with DES using the provider's default mode and padding, and reuses the key text
        ' as the IV.
        Dim objDES As New DESCryptoServiceProvider()
        Dim swrite As StreamWriter
        Dim Crypt As CryptoStream

        ' DES takes 8-byte keys and IVs, so key must give exactly 8 ASCII bytes. Any other length
        ' makes the Key or IV setter throw.
        Dim bKey() As Byte = Encoding.ASCII.GetBytes(key)
        Dim bIV() As Byte = Encoding.ASCII.GetBytes(key)

        objDES.Key = bKey
        objDES.IV = bIV

        Dim mStream As New MemoryStream
        '暗号化するためのストリームを作成
        Crypt = New CryptoStream(mStream, objDES.CreateEncryptor(), CryptoStreamMode.Write)
        ' StreamWriter encodes the text as UTF-8, and WriteLine adds a line terminator, so the
        ' plaintext is str followed by a newline.
        swrite = New StreamWriter(Crypt)
        '暗号化してメモリストリームに書き込む
        swrite.WriteLine(str)
        'すべてのデータが書き込まれるようにストリームを閉じる
        swrite.Close()
        ' Closing the writer also closes the CryptoStream, which writes the final padded block.
        ' This has to happen before ToArray, or the last block would be missing. The second Close
        ' has no further effect.
        Crypt.Close()

        ' mStream is already closed by the chained Close calls, but ToArray still returns its
        ' contents.
        Dim bytEncText() As Byte
        '暗号化データ取得
        bytEncText = mStream.ToArray()
        mStream.Close()

        '暗号化バイト配列を返す
        Return bytEncText

    End Function

End Class
