Imports ObdeVia.Rhythm.Shared
Imports Xunit

Public Class PasswordTests

    <Fact>
    Public Sub PasswordSetThenRightWrongCancelAndDeletedAfterSecretAnswer()
        Dim auth As New Authentication(Nothing, Nothing, Nothing)

        SetPasswordWhenAsked("secret123", "tama")
        Assert.True(auth.PasswordSetting_DB(New Form()))
        Assert.Equal(Md5("secret123"), auth.PasswdHash)
        Assert.Equal(Md5("tama"), auth.AnswerHash)

        OnShown(Of frmPasswordAuth)(Sub(f)
                                       Find(Of TextBox)(f, "txtPasswd").Text = "secret123"
                                       Find(Of Button)(f, "btnOK").PerformClick()
                                   End Sub)
        Assert.Equal(Authentication.ResultAuth.Ok, auth.PasswordAuth(False))

        Dim refused As Boolean, deleteEnabled As Boolean = True
        OnShown(Of frmPasswordAuth)(Sub(f)
                                       Find(Of TextBox)(f, "txtPasswd").Text = "secret124"
                                       refused = ClickExpectingMessage(f, "btnOK") AndAlso f.Visible
                                       deleteEnabled = Find(Of Button)(f, "btnDelete").Enabled
                                       Find(Of Button)(f, "btnCancel").PerformClick()
                                   End Sub)
        Assert.Equal(Authentication.ResultAuth.Cancel, auth.PasswordAuth(False))
        Assert.True(refused)
        Assert.False(deleteEnabled)

        Dim wrongAnswerRefused As Boolean
        OnShown(Of frmPasswordAuth)(Sub(f)
                                       Find(Of TextBox)(f, "txtAnswer").Text = "pochi"
                                       wrongAnswerRefused = ClickExpectingMessage(f, "btnDelete") AndAlso f.Visible
                                       Find(Of TextBox)(f, "txtAnswer").Text = "tama"
                                       Find(Of Button)(f, "btnDelete").PerformClick()
                                   End Sub)
        Assert.Equal(Authentication.ResultAuth.PasswordDelete, auth.PasswordAuth(True))
        Assert.True(wrongAnswerRefused)
    End Sub

    <Fact>
    Public Sub ProPasswordMustBe8To20CharactersAndConfirmed()
        Dim auth As New ProAuthentication()
        Dim refusals As New List(Of Boolean)
        OnShown(Of frmProPasswordSetting)(Sub(f)
                                             For Each pair In {({"abcdefg", "abcdefg"}), ({"abcdefghijklmnopqrstu", "abcdefghijklmnopqrstu"}), ({"abcdefgh", "abcdefgX"})}
                                                 Find(Of TextBox)(f, "txtPasswd").Text = pair(0)
                                                 Find(Of TextBox)(f, "txtPasswdConfirm").Text = pair(1)
                                                 refusals.Add(ClickExpectingMessage(f, "btnOK") AndAlso f.Visible)
                                             Next
                                             Find(Of TextBox)(f, "txtPasswd").Text = "abcdefghijklmnopqrst"
                                             Find(Of TextBox)(f, "txtPasswdConfirm").Text = "abcdefghijklmnopqrst"
                                             Find(Of Button)(f, "btnOK").PerformClick()
                                         End Sub)
        Dim frm As New frmProPasswordSetting(EnumDef.ProductName.RhythmDB, auth)
        Assert.Equal(DialogResult.OK, frm.ShowDialog())
        Assert.Equal({True, True, True}, refusals.ToArray())
        Assert.Equal(Md5("abcdefghijklmnopqrst"), auth.PasswdHash)
    End Sub
End Class
