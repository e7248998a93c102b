''' <summary>
'''		Pro版のログイン認証で使うアカウントとパスワードを保持する
''' </summary>
''' <remarks></remarks>
Public Class ProAuthentication
    'ログインしたアカウントID
    Private m_intAccountID As Integer
    'MD5でハッシュ化された新しいパスワード
    Private m_strPasswdHash As String

    Public ReadOnly Property AccountID() As Integer
        Get
            Return m_intAccountID
        End Get
    End Property

    Public ReadOnly Property PasswdHash() As String
        Get
            Return m_strPasswdHash
        End Get
    End Property

    ''' <summary>
    '''     認証されたアカウントIDを保持します
    ''' </summary>
    ''' <param name="intAccountID"></param>
    ''' <remarks></remarks>
    Friend Sub setAccountID(ByVal intAccountID As Integer)
        m_intAccountID = intAccountID
    End Sub

    ''' <summary>
    '''     新しいパスワードをAuthenticationと同じ形式(XX-XX-...)のMD5ハッシュで保持します
    ''' </summary>
    ''' <param name="strPasswd"></param>
    ''' <returns>パスワードが空の場合はFalse</returns>
    ''' <remarks></remarks>
    Friend Function setPasswdData(ByVal strPasswd As String) As Boolean
        If String.IsNullOrEmpty(strPasswd) Then Return False

        m_strPasswdHash = Authentication.ComputeHash(strPasswd)
        Return True
    End Function

End Class
