Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' プロダクトID認証クラス
''' </summary>
''' <remarks></remarks>
Public Class ProductIdAndActivation

    ''' <summary>
    ''' プロダクトID認証
    ''' </summary>
    ''' <param name="product">製品</param>
    ''' <param name="bytKey">デコード済プロダクトID</param>
    ''' <param name="intLoopNum">前後に付加する整数値の上限</param>
    ''' <returns>True：認証OK False：認証異常</returns>
    ''' <remarks>
    ''' 製品ごとの基準文字列の前後に整数値0～intLoopNumを付加した文字列の
    ''' MD5ハッシュ値とプロダクトIDを比較する
    ''' </remarks>
    Public Shared Function ProductIdAuth(ByVal product As EnumDef.ProductName,
                                           ByVal bytKey() As Byte _
                                           , ByVal intLoopNum As Integer) As Boolean

        ' The base text comes from GetProductIdBaseString. Each candidate wraps it in the loop
        ' number at both ends, the same shape MD5HashAndBase32Encode builds from its strNum.
        Dim strMessageBase As String = GetProductIdBaseString(product)
        Dim strKey As String = ""

        ' A single MD5 instance serves every iteration, and each ComputeHash call hashes only its
        ' own input.
        Dim objKey As MD5CryptoServiceProvider = New MD5CryptoServiceProvider
        Dim bCorrectID As Boolean = False

        Dim bytData() As Byte   'パスワードバイト配列
        Dim bytMd5() As Byte    'MD5ハッシュバイト配列

        ' The range is inclusive, so intLoopNum 2 tries 0, 1 and 2. A negative value runs no
        ' iteration, and the result stays False.
        For i As Integer = 0 To intLoopNum
            ' i = 1 gives "1" & base & "1". This is the text MD5HashAndBase32Encode hashes for
            ' strNum "1", so an ID made that way and decoded by Base32Decode matches here.
            strKey = i.ToString & strMessageBase & i.ToString
            bytData = Encoding.ASCII.GetBytes(strKey)
            bytMd5 = objKey.ComputeHash(bytData)

            '末尾バイトの下位5bit以外を切り捨てる
            bytMd5(15) = bytMd5(15) And _
                                     CByte(2 ^ 5 - 1)

            'プロダクトIDとMD5ハッシュ(末尾バイトは下位5bit)が一致していれば認証OK
            bCorrectID = True
            ' The mask above mirrors the encoding, which carries only the low 5 bits of byte 15.
            ' The comparison runs over bytKey's own length, so a 16-byte key from Base32Decode
            ' checks every digest byte. A longer array would index past the end of the 16-byte
            ' digest.
            For j As Integer = 0 To UBound(bytKey)
                '一致していない場合OUT
                If bytKey(j) <> bytMd5(j) Then
                    ' A mismatch rejects only this candidate, and the outer loop goes on to the
                    ' next number.
                    bCorrectID = False
                    Exit For
                End If

            Next j

            ' The first matching number ends the search with True. If no number matches, the last
            ' candidate leaves the result False.
            If bCorrectID Then
                Exit For
            End If

        Next

        Return bCorrectID

    End Function


    ''' <summary>
    ''' ローカルPCのホスト名 Getプロパティー
    ''' </summary>
    ''' <value></value>
    ''' <returns>ローカルPCのホスト名</returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property LocalHostName() As String
        Get
            ' Dns.GetHostName returns the host name of the local machine.
            Return System.Net.Dns.GetHostName()
        End Get
    End Property

    ''' <summary>
    ''' ローカルPCのIPアドレス Getプロパティー
    ''' </summary>
    ''' <value></value>
    ''' <returns>ローカルPCのIPアドレス</returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property LocalIPAddress() As String
        Get
            Return GetIpAdress()
        End Get
    End Property

    ''' <summary>
    ''' ローカルPCのハードウェア情報 Getプロパティ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property HardwareInfo_PCModel() As String
        Get
            Return GetHardwareInfo_PcModel()
        End Get
    End Property

    ''' <summary>
    ''' ローカルPCのハードウェア情報 Getプロパティー
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property HardwareInfo_PCIdentifyingNumber() As String
        Get
            ' Unlike the neighbouring properties this one is an instance member, so it needs a
            ' ProductIdAndActivation object.
            Return GetHardwareInfo_PcIdentifyingNumber()
        End Get
    End Property

    ''' <summary>
    ''' ローカルPCのOS情報 Getプロパティー
    ''' </summary>
    ''' <value></value>
    ''' <returns>ローカルPCのOS情報</returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property HardwareInfo_OSSerialNumber() As String
        Get
            Return GetHardwareInfo_OsSerialNumber()
        End Get
    End Property

    ''' <summary>
    ''' ローカルPCのIPアドレス取得
    ''' </summary>
    ''' <returns>接続中のローカルPCのIPアドレス</returns>
    ''' <remarks>[接続中のIPアドレス]</remarks>
    Private Shared Function GetIpAdress() As String

        Dim strIpaddress As String = String.Empty
        Dim strIp6Address As String = String.Empty

        'ローカルPCに接続されているネットワークアダプタのIPアドレスを取得する
        Dim mjur As System.Management.ManagementObjectSearcher = New System.Management.ManagementObjectSearcher( _
                                                            "Select * From Win32_NetworkAdapterConfiguration  Where IPEnabled = True")
        ' The WMI query lists only adapters with IP enabled. Each adapter's IPAddress is a string
        ' array that may be Nothing.
        Dim moc As System.Management.ManagementObjectCollection = mjur.Get()
        For Each mo As System.Management.ManagementObject In moc
            Dim str() As String = CType(mo("IPAddress"), String())
            If str IsNot Nothing Then
                For Each strIP As String In str
                    ' The first address with a dot after position 0, an IPv4 form, is returned at
                    ' once. Otherwise the first address that contains a colon, an IPv6 form, is
                    ' kept as a fallback.
                    If strIP.IndexOf("."c) > 0 Then
                        strIpaddress = strIP
                        Return strIpaddress
                    End If
                    If strIP.IndexOf(":"c) >= 0 AndAlso String.IsNullOrEmpty(strIpaddress) AndAlso String.IsNullOrEmpty(strIp6Address) Then
                        strIp6Address = strIP
                    End If

                Next
            End If

        Next
        ' When no adapter has an IPv4 address, the saved IPv6 address is returned, or String.Empty
        ' if there was none.
        Return strIp6Address
    End Function

    ''' <summary>
    ''' ローカルPCのハードウェア情報 PCモデル取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetHardwareInfo_PcModel() As String
        Dim strName As String = String.Empty

        'コンピュータ情報を取得する
        Dim mojr As System.Management.ManagementObjectSearcher _
= New System.Management.ManagementObjectSearcher( _
    "SELECT * FROM Win32_ComputerSystem ")
        Dim mocj As System.Management.ManagementObjectCollection = mojr.Get()
        Dim mojd As System.Management.ManagementObject

        ' Each instance overwrites strName, so with several results the last one wins. With no
        ' results the value stays String.Empty.
        For Each mojd In mocj
            strName = CStr(mojd("Model"))
        Next

        Return strName

    End Function

    ''' <summary>
    ''' ローカルPCのハードウェア情報 GetPCIdentifyingNumber
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetHardwareInfo_PcIdentifyingNumber() As String

        Dim strName As String = String.Empty

        '製品情報を取得する
        Dim mojc As System.Management.ManagementObjectSearcher _
            = New System.Management.ManagementObjectSearcher( _
                "SELECT * FROM Win32_ComputerSystemProduct ")
        Dim mocc As System.Management.ManagementObjectCollection
        Dim mojd As System.Management.ManagementObject
        mocc = mojc.Get()
        ' The same last-one-wins rule as the model lookup applies here.
        For Each mojd In mocc
            strName = CStr(mojd("IdentifyingNumber"))
        Next
        Return strName

    End Function

    ''' <summary>
    ''' ローカルPCのOSデータ取得
    ''' </summary>
    ''' <returns>ローカルPCのOSデータ</returns>
    ''' <remarks></remarks>
    Private Shared Function GetHardwareInfo_OsSerialNumber() As String
        Dim strOsSerial As String = String.Empty

        Dim mjos As System.Management.ManagementObjectSearcher _
= New System.Management.ManagementObjectSearcher( _
    "SELECT * FROM Win32_OperatingSystem ")
        Dim mocos As System.Management.ManagementObjectCollection
        Dim moos As System.Management.ManagementObject
        mocos = mjos.Get()

        ' The same last-one-wins rule applies to the OS serial number.
        For Each moos In mocos
            strOsSerial = CStr(moos("SerialNumber"))
        Next

        Return strOsSerial
    End Function

    ''' <summary>
    ''' ハードウェア情報取得
    ''' </summary>
    ''' <returns>ハードウェア情報ハッシュデータ</returns>
    ''' <remarks></remarks>
    Public Shared Function GetHardwareInfoHash() As String

        '各ハードウェア情報の結合
        Dim strHardwareBase As String = GetHardwareInfo_PcModel() & GetHardwareInfo_PcIdentifyingNumber() & GetHardwareInfo_OsSerialNumber()

        ' The three values are joined with no separator, so the same characters split differently
        ' between the fields give the same hash.
        Dim Data() As Byte = Encoding.ASCII.GetBytes(strHardwareBase)

        Dim bytKey() As Byte
        Dim objKey As MD5CryptoServiceProvider = New MD5CryptoServiceProvider

        'ハッシュ情報を計算
        bytKey = objKey.ComputeHash(Data)

        ' BitConverter gives uppercase hex pairs joined by hyphens, such as "0A-FF". Removing the
        ' hyphens leaves 32 hex characters for the 16-byte digest.
        Dim strResult As String = System.BitConverter.ToString(bytKey)
        strResult = strResult.Replace("-", "")

        Return strResult

    End Function

    ''' <summary>
    ''' 認証用プロダクトID文字列取得
    ''' </summary>
    ''' <returns>プロダクトID</returns>
    ''' <remarks></remarks>
    Private Shared Function GetProductIdBaseString(ByVal product As EnumDef.ProductName) As String

        Dim strProductIdBase As String = String.Empty
        ' Each product gets its own base text, and a value with no assigned text leaves
        ' String.Empty.
        Select Case product
            Case EnumDef.ProductName.RhythmSales
                strProductIdBase = "ObdeVia"
            Case EnumDef.ProductName.RhythmCustomer
                strProductIdBase = "RhythmCustomer"
            Case EnumDef.ProductName.RhythmDB
                strProductIdBase = "RhythmDB"
            Case EnumDef.ProductName.RhythmSalesPro
                strProductIdBase = "SalesPro"
            Case EnumDef.ProductName.RhythmDBPro
        End Select

        Return strProductIdBase

    End Function

End Class
