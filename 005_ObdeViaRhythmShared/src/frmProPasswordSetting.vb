Public Class frmProPasswordSetting
#Region "変数定義"

    Private m_Auth As ProAuthentication
    Private m_Product As EnumDef.ProductName

#End Region

#Region "Function"

    'コンストラクタ
    Public Sub New(ByVal Product As EnumDef.ProductName, ByVal Auth As ProAuthentication)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' Cancel is given by btnCancel_Click once the user confirms, not by the button (nor by Mono's
        ' CancelButton setter): Mono closes a dialog as soon as a button sets its DialogResult.
        btnCancel.DialogResult = Windows.Forms.DialogResult.None

        m_Product = Product
        m_Auth = Auth

    End Sub

    '入力値チェック
    Private Function InputCheck() As Boolean

        If txtPasswd.Text.Length < 8 Then
            MessageBox_Rhythm.Show(m_Product, "パスワードの桁数が短すぎます。パスワードの桁数は8～20桁です。", EnumDef.MessageBoxIconMode.Warn)
            Return False
        End If
        If txtPasswd.Text.Length > 20 Then
            MessageBox_Rhythm.Show(m_Product, "パスワードの桁数が長すぎます。パスワードの桁数は8～20桁です。", EnumDef.MessageBoxIconMode.Warn)
            Return False
        End If

        If Not txtPasswd.Text.Equals(txtPasswdConfirm.Text) Then
            MessageBox_Rhythm.Show(m_Product, "入力されたパスワードが一致しません。新しいパスワードを両方のボックスに入力してください。", EnumDef.MessageBoxIconMode.Warn)
            Return False
        End If

        Return True

    End Function

    'OKボタンクリックイベント
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not InputCheck() Then
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If

        If Not m_Auth.setPasswdData(txtPasswd.Text) Then
            MessageBox_Rhythm.Show(m_Product, "パスワードのデータセット", EnumDef.MessageBoxTextMode.NgOperationInfomation)
            Me.DialogResult = Windows.Forms.DialogResult.None
        Else
            ' OK is given here, once the password is set, rather than by the button: Mono closes a
            ' dialog as soon as its DialogResult is set, before this handler could refuse the input.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    'キャンセルボタンクリックイベント
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If MessageBox_Rhythm.Show(m_Product, "パスワードの設定は必須です。パスワードを設定しないままログインすこるとはできません。" & vbCrLf & _
                                     "パスワードの設定をキャンセルしてよろしいですか?", MessageBoxButtons.YesNo, EnumDef.MessageBoxIconMode.Question) = Windows.Forms.DialogResult.No Then
            Me.DialogResult = Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

#End Region

End Class
