''' <summary>
''' A dialog that lets the user either turn password protection off or set a password with a
''' security question and answer, writing the choice into the Authentication object passed to the
''' constructor. On load it reflects whether that object already holds a password hash and fills the
''' question list. The radio buttons enable or disable the password inputs. OK validates the inputs
''' and saves them, or clears the stored data. The form closes with DialogResult.OK only after a
''' successful save or a clear.
''' </summary>
Public Class frmPasswordSetting

    ''' ---------------------------------------------------------------------------------------------
    ''' <summary>
    '''     データ操作オブジェクト</summary>
    ''' ---------------------------------------------------------------------------------------------
    Private m_Auth As Authentication

    Private m_strPasswdHash As String
    Private m_strQuestion As String
    Private m_strAnswerHash As String

    ''' <summary>
    ''' The five fixed questions are added in this order on load, and the first one is preselected.
    ''' </summary>
    Private Const c_strQuestion_1 As String = "旅行に行きたい場所は?"
    Private Const c_strQuestion_2 As String = "好きな食べ物は?"
    Private Const c_strQuestion_3 As String = "応援しているチームは?"
    Private Const c_strQuestion_4 As String = "母親の旧姓は?"
    Private Const c_strQuestion_5 As String = "卒業した小学校の名前は?"

    ''' <summary>
    ''' Load reads m_Auth.PasswdHash, so passing Nothing here would raise a NullReferenceException
    ''' when the form is shown.
    ''' </summary>
    Public Sub New(ByVal Auth As Authentication)
        Me.InitializeComponent()
        m_Auth = Auth
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure with a warning, so the user sees one
    ''' problem at a time; True means every rule passed.
    ''' </summary>
    Private Function InputCheck() As Boolean
        ' The length bounds are inclusive. A 7-character password fails here, a 21-character one
        ' fails the next check, and 8 to 20 characters pass.
        If txtPasswd.Text.Length < 8 Then
            MessageBox.Show("パスワードの桁数が短すぎます。パスワードの桁数は8～20桁です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If txtPasswd.Text.Length > 20 Then
            MessageBox.Show("パスワードの桁数が長すぎます。パスワードの桁数は8～20桁です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' String.Equals is case-sensitive, so "Abc12345" and "abc12345" do not match.
        If txtPasswd.Text.Equals(txtPasswdConfirm.Text) = False Then
            MessageBox.Show("入力されたパスワードが一致しません。新しいパスワードを両方のボックスに入力してください。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' This tests the combo's text, not its selected index.
        If String.IsNullOrEmpty(cmbQuestion.Text) Then
            MessageBox.Show("質問が選択されていません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If String.IsNullOrEmpty(txtAnswer.Text) Then
            MessageBox.Show("質問の答えが入力されていません。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        If txtAnswer.Text.Length > 50 Then
            MessageBox.Show("質問の答えが長すぎます。50文字まで入力可能です。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Both radio buttons share this handler, and a switch raises it for the button losing its
    ''' check and for the one gaining it. Only the button becoming checked acts, so the controls get
    ''' one consistent state.
    ''' </summary>
    Private Sub rdoNonPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNonPassword.CheckedChanged, rdoUsePassword.CheckedChanged
        Dim rad As RadioButton = CType(sender, RadioButton)
        If rad.Equals(Me.rdoUsePassword) Then
            If rad.Checked Then
                Me.lblAnswer.Enabled = True
                Me.txtAnswer.Enabled = True
                Me.lblPasswd.Enabled = True
                Me.txtPasswd.Enabled = True
                Me.lblPasswdConfirm.Enabled = True
                Me.txtPasswdConfirm.Enabled = True
                Me.lblQuestion.Enabled = True
                Me.cmbQuestion.Enabled = True
                Me.lblHelp.Enabled = True
            End If
        ElseIf rad.Equals(Me.rdoNonPassword) Then
            If rad.Checked Then
                Me.lblAnswer.Enabled = False
                Me.txtAnswer.Enabled = False
                Me.lblPasswd.Enabled = False
                Me.txtPasswd.Enabled = False
                Me.lblPasswdConfirm.Enabled = False
                Me.txtPasswdConfirm.Enabled = False
                Me.lblQuestion.Enabled = False
                Me.cmbQuestion.Enabled = False
                Me.lblHelp.Enabled = False
            End If
        End If
    End Sub

    Private Sub frmPasswordSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Setting Checked raises CheckedChanged, which enables or disables the inputs to match the
        ' stored state.
        If String.IsNullOrEmpty(m_Auth.PasswdHash) = True Then
            rdoNonPassword.Checked = True
        Else
            rdoUsePassword.Checked = True
        End If

        Me.cmbQuestion.Items.Add(c_strQuestion_1)
        Me.cmbQuestion.Items.Add(c_strQuestion_2)
        Me.cmbQuestion.Items.Add(c_strQuestion_3)
        Me.cmbQuestion.Items.Add(c_strQuestion_4)
        Me.cmbQuestion.Items.Add(c_strQuestion_5)
        Me.cmbQuestion.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rdoUsePassword.Checked Then
            ' 入力チェック
            If InputCheck() = False Then
                Exit Sub
            End If

            ' setData receives the plain-text values. On failure the form stays open so the user
            ' can retry.
            If m_Auth.setData(txtPasswd.Text, cmbQuestion.Text, txtAnswer.Text) = False Then
                MessageBox.Show("データセットに失敗しました。", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            ' The no-password path skips InputCheck, because the inputs are disabled and ignored.
            m_Auth.setDataNull()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes the form without calling m_Auth, so the stored data is unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
