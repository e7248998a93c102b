Option Strict On

''' <summary>
''' Login dialog that checks the password for the chosen account. On success it records the account
''' ID in the shared ProAuthentication object, and its DialogResult tells the caller what happened.
''' </summary>
Public Class frmProPasswordAuth
#Region "変数定義"

    ''' <summary>
    ''' Receives the selected account ID when login succeeds or when the account has no password
    ''' yet.
    ''' </summary>
    Private m_Auth As ProAuthentication
    ''' <summary>
    ''' Account rows used both for the user combo box and for the password lookup, so each row needs
    ''' UserName, AccountID and Password columns.
    ''' </summary>
    Private m_tblAccount As DataTable
    Private m_Product As EnumDef.ProductName
    ''' <summary>
    ''' Account to preselect when the form loads, but only if that ID is present in the table.
    ''' </summary>
    Private m_LastLoginID As Integer

#End Region

#Region "イベント処理"

    Public Sub New(ByVal Product As EnumDef.ProductName, ByVal auth As ProAuthentication, ByVal tblAccount As DataTable, ByVal intLastLoginID As Integer)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        m_Product = Product
        m_Auth = auth
        m_tblAccount = tblAccount
        m_LastLoginID = intLastLoginID

        ' Checked after binding fields so the caller gets an exception instead of a dialog with
        ' nothing to select.
        If m_tblAccount.Rows.Count <= 0 Then
            Throw New ApplicationException("ユーザーが一人も登録されていません。")
        End If

        With Me.cmbUser
            .DataSource = m_tblAccount
            .DisplayMember = "UserName"
            .ValueMember = "AccountID"
        End With

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub frmProPasswordAuth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Preselection and the focus jump to the password box happen only if the ID filter matches
        ' a row; otherwise the combo keeps its default item.
        Dim rows() As DataRow = m_tblAccount.Select("AccountID=" & m_LastLoginID)

        If rows.Length > 0 Then
            cmbUser.SelectedValue = m_LastLoginID
            Me.ActiveControl = txtPasswd
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'パスワードのMD5ハッシュ
        Dim MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim bytValue As Byte() = System.Text.Encoding.ASCII.GetBytes(Me.txtPasswd.Text)
        Dim bytHash As Byte() = MD5.ComputeHash(bytValue)

        ' BitConverter gives uppercase hex pairs joined by hyphens, for example bytes 0x0C,0xA1
        ' become "0C-A1", so stored passwords must use this same text form to match.
        Dim strInputPasswd As String = System.BitConverter.ToString(bytHash)
        Dim intAccountID As Integer = CType(cmbUser.SelectedValue, Integer)
        Dim rows() As DataRow = m_tblAccount.Select("AccountID=" & intAccountID.ToString)

        ' A null or empty stored password means none is registered yet.
        If rows(0).Item("Password") Is DBNull.Value OrElse String.IsNullOrEmpty(rows(0).Item("Password").ToString()) Then
            'パスワード未登録の場合
            If String.IsNullOrEmpty(Me.txtPasswd.Text) Then
                '双方の入力がない場合
                Me.DialogResult = System.Windows.Forms.DialogResult.Abort 'パスワード登録を行なうために呼び出し元で適切な処理が望まれる
                ' The ID is recorded even on Abort, so the caller knows which account needs a new
                ' password.
                m_Auth.setAccountID(intAccountID)
                Me.Close()
            Else
                'パスワード未登録時において片方でも入力がある場合
                '入力されたパスワードが一致しません。新しいパスワードを両方のテキストボックスに入力してください。
                MessageBox_Rhythm.Show(m_Product, EnumDef.MessageBoxTextMode.PasswordAuthWarning)
            End If
        Else
            ' Compared with ordinal, case-sensitive string equality against the stored hash text.
            If rows(0).Item("Password").ToString.Equals(strInputPasswd) Then
                m_Auth.setAccountID(intAccountID)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MessageBox_Rhythm.Show(m_Product, EnumDef.MessageBoxTextMode.PasswordAuthWarning)
                'パスワードが一致しない場合
                Me.txtPasswd.Focus()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    End Sub

    Private Sub frmProPasswordAuth_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any other close, such as the title-bar button, is reported as Cancel, so callers only
        ' need to check for OK, Abort or Cancel.
        If DialogResult <> Windows.Forms.DialogResult.OK AndAlso DialogResult <> Windows.Forms.DialogResult.Abort Then DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
