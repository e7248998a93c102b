Imports System.Security.Cryptography
Imports System.Text

''' <summary>
'''		パスワード認証のロジックを定義する
''' </summary>
''' <remarks></remarks>
Public Class Authentication
    'MD5でハッシュ化されたパスワードを格納
    Private m_strPasswdHash As String
    '秘密の質問を格納
    Private m_strQuestion As String
    'MD5でハッシュ化された秘密の質問への答えを格納
    Private m_strAnswerHash As String

    ''' <summary>
    ''' Holds the MD5 digest in BitConverter's hyphenated uppercase hex form, for example 16 bytes
    ''' becoming 47 characters like "0A-1B-...".
    ''' </summary>
    Public ReadOnly Property PasswdHash() As String
        Get
            Return m_strPasswdHash
        End Get
    End Property

    Public ReadOnly Property Question() As String
        Get
            Return m_strQuestion
        End Get
    End Property

    Public ReadOnly Property AnswerHash() As String
        Get
            Return m_strAnswerHash
        End Get
    End Property

    ''' <summary>
    '''     呼び出し元からパスワード設定に必要なデータを渡します
    ''' </summary>
    ''' <param name="strPasswd"></param>
    ''' <param name="strQuestion"></param>
    ''' <param name="strAnswer"></param>
    ''' <returns>データが適正でない場合はFalse</returns>
    ''' <remarks></remarks>
    Friend Function setData(ByVal strPasswd As String, ByVal strQuestion As String, ByVal strAnswer As String) As Boolean
        '全てのデータが有効でない場合は失敗
        If String.IsNullOrEmpty(strPasswd) OrElse String.IsNullOrEmpty(strQuestion) OrElse String.IsNullOrEmpty(strAnswer) Then Return False

        'MD5オブジェクトを生成
        Dim md5 As New MD5CryptoServiceProvider()

        '文字列からASCIIコードのバイト列を生成
        Dim byPasswd As Byte() = Encoding.ASCII.GetBytes(strPasswd)
        ' Encoding.ASCII replaces every character outside ASCII with '?', so such characters all
        ' feed the same byte into the hash.
        Dim byAnswer As Byte() = Encoding.ASCII.GetBytes(strAnswer)

        '生成されたバイト列からMD5ハッシュを計算
        Dim byPasswdHash As Byte() = md5.ComputeHash(byPasswd)
        ' One MD5 instance is reused; each ComputeHash call over a whole array starts fresh, so
        ' the first call does not affect the second.
        Dim byAnswerHash As Byte() = md5.ComputeHash(byAnswer)

        'バイト型配列からから16進数の文字列に変換
        m_strPasswdHash = BitConverter.ToString(byPasswdHash)
        m_strAnswerHash = BitConverter.ToString(byAnswerHash)
        ' The question is stored as given and is not hashed, unlike the password and the answer.
        m_strQuestion = strQuestion

        ' True is returned only after all three fields are overwritten; on False the earlier
        ' values are left untouched.
        Return True
    End Function

    ''' <summary>
    '''     認証情報を初期化します
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub setDataNull()
        ' VB's = operator treats Nothing as equal to "", so after this PasswordAuth sees no
        ' password and returns Ok without showing a form.
        m_strPasswdHash = Nothing
        m_strAnswerHash = Nothing
        m_strQuestion = Nothing
    End Sub

    ''' <summary>
    '''     DB用にコンストラクタを定義
    ''' </summary>
    ''' <param name="PasswdHash"></param>
    ''' <param name="Question"></param>
    ''' <param name="AnswerHash"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal PasswdHash As String, ByVal Question As String, ByVal AnswerHash As String)
        ' Values are stored as passed without hashing, so they must already be in the format
        ' setData produces.
        m_strPasswdHash = PasswdHash
        m_strQuestion = Question
        m_strAnswerHash = AnswerHash
    End Sub

    ''' <summary>
    '''     パスワード設定フォームを表示します
    ''' </summary>
    ''' <param name="appearance"></param>
    ''' <param name="frmOwner"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PasswordSetting_Sales(ByVal appearance As Infragistics.Win.Appearance, _
     ByVal frmOwner As System.Windows.Forms.Form) As Boolean

        ' The form receives this instance, so it works against the same stored credentials.
        Dim frm As New frmPasswordSetting(Me)
        'UI調整
        frm.UltraGroupBox1.Appearance = appearance
        frm.UltraGroupBox1.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        frm.btnOK.Image = My.Resources.save_Sales
        frm.btnCancel.Image = My.Resources.back_Sales

        Return PasswordSetting_Core(frm, frmOwner)
    End Function

    ''' <summary>
    '''     パスワード設定フォームを表示します
    ''' </summary>
    ''' <param name="frmOwner"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PasswordSetting_DB(ByVal frmOwner As System.Windows.Forms.Form) As Boolean

        Dim frm As New frmPasswordSetting(Me)
        'UI調整
        frm.UltraGroupBox1.Appearance.BackColor = Color.White
        frm.UltraGroupBox1.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        frm.btnOK.Image = My.Resources.save_DB
        frm.btnCancel.Image = My.Resources.back_DB

        Return PasswordSetting_Core(frm, frmOwner)
    End Function

    ''' <summary>
    '''     パスワード設定フォームを表示します
    ''' </summary>
    ''' <param name="frmOwner"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PasswordSetting_Custmer(ByVal frmOwner As System.Windows.Forms.Form) As Boolean

        Dim frm As New frmPasswordSetting(Me)
        'UI調整
        frm.UltraGroupBox1.Appearance.BackColor = Color.Snow
        frm.UltraGroupBox1.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.None
        frm.btnOK.Image = My.Resources.save_Customer
        frm.btnCancel.Image = My.Resources.back_Customer

        Return PasswordSetting_Core(frm, frmOwner)
    End Function

    ''' <summary>
    '''     パスワード設定フォームを表示します
    ''' </summary>
    ''' <param name="frm"></param>
    ''' <param name="frmOwner"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PasswordSetting_Core(ByVal frm As frmPasswordSetting, _
     ByVal frmOwner As System.Windows.Forms.Form) As Boolean

        ' The dialog takes the owner's title and icon and is centred over the owner with integer
        ' division: owner Left 100, Width 800 and dialog Width 400 give Left = 100 + 400 \ 2 =
        ' 300.
        frm.Text = frmOwner.Text & " [パスワード設定]"
        frm.Icon = frmOwner.Icon
        frm.Left = frmOwner.Left + (frmOwner.Width - frm.Width) \ 2
        frm.Top = frmOwner.Top + (frmOwner.Height - frm.Height) \ 2

        ' The current password must be confirmed before a new one can be set. Deletion is not
        ' offered here. When no password is set, Ok comes back at once and the setting dialog
        ' opens directly.
        Dim result As Authentication.ResultAuth = PasswordAuth(False)
        If result = Authentication.ResultAuth.Cancel Then
            ' The form is disposed here because it is never shown on this path.
            frm.Dispose()
            Return False
        End If

        ' Only Cancel counts as failure; OK or any other dialog result makes this return True.
        Dim rtn As DialogResult = frm.ShowDialog()
        ' A form shown with ShowDialog is not disposed on close, so it is released explicitly.
        frm.Dispose()

        If rtn = System.Windows.Forms.DialogResult.Cancel Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    '''     パスワード認証フォームを表示します
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PasswordAuth(ByVal blnCanPasswordDelete As Boolean) As Authentication.ResultAuth

        'パスワードが設定されていないなら認証はOK
        If m_strPasswdHash = "" And m_strQuestion = "" And m_strAnswerHash = "" Then Return ResultAuth.Ok

        ' The check above returns Ok for all-empty and all-Nothing fields alike, because = equates
        ' Nothing with "".
        Dim frm As New frmPasswordAuth(Me)
        'パスワードが設定されているなら認証イベントを発生
        frm.CanPasswordDelete = blnCanPasswordDelete
        Dim rtn As DialogResult = frm.ShowDialog()
        frm.Dispose()

        If rtn = System.Windows.Forms.DialogResult.OK Then
            Return ResultAuth.Ok
        ElseIf rtn = System.Windows.Forms.DialogResult.Cancel Then
            Return ResultAuth.Cancel
        ElseIf rtn = System.Windows.Forms.DialogResult.Abort Then
            ' If the result is not OK, Cancel or Abort, no branch returns, and the function yields
            ' the enum default 0, which is Cancel.
            Return ResultAuth.PasswordDelete
        End If
    End Function

    ''' <summary>
    '''     文字列のMD5ハッシュをsetDataと同じ形式(XX-XX-...)で返します
    ''' </summary>
    Friend Shared Function ComputeHash(ByVal str As String) As String
        Dim md5 As New MD5CryptoServiceProvider()
        ' Passing Nothing makes Encoding.GetBytes throw ArgumentNullException instead of returning
        ' a hash.
        Return BitConverter.ToString(md5.ComputeHash(Encoding.ASCII.GetBytes(str)))
    End Function

    ''' <summary>
    ''' Cancel is the first member with value 0, so it is also the default that PasswordAuth falls
    ''' back to.
    ''' </summary>
    Public Enum ResultAuth
        Cancel     '認証失敗
        Ok         '認証成功
        PasswordDelete
    End Enum

End Class
