''' <summary>
''' パスワード認証フォーム。OK: パスワード一致、Cancel: 中止、Abort: 秘密の質問に答えてパスワードを削除
''' </summary>
Public Class frmPasswordAuth

    Private m_Auth As Authentication
    Private m_blnCanPasswordDelete As Boolean

    Public Sub New(ByVal Auth As Authentication)
        Me.InitializeComponent()
        m_Auth = Auth
    End Sub

    ''' <summary>
    ''' パスワードを忘れた場合の削除を許可するか
    ''' </summary>
    Public Property CanPasswordDelete() As Boolean
        Get
            Return m_blnCanPasswordDelete
        End Get
        Set(ByVal value As Boolean)
            m_blnCanPasswordDelete = value
        End Set
    End Property

    Private Sub frmPasswordAuth_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.lblQuestionText.Text = m_Auth.Question
        Me.lblAnswer.Enabled = m_blnCanPasswordDelete
        Me.txtAnswer.Enabled = m_blnCanPasswordDelete
        Me.btnDelete.Enabled = m_blnCanPasswordDelete
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Authentication.ComputeHash(txtPasswd.Text) = m_Auth.PasswdHash Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            MessageBox.Show("パスワードが正しくありません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtPasswd.Focus()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Authentication.ComputeHash(txtAnswer.Text) = m_Auth.AnswerHash Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
        Else
            MessageBox.Show("質問の答えが正しくありません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            txtAnswer.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
