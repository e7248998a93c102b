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
        Dim pairs As String()() = {({"abcdefg", "abcdefg"}), ({"abcdefghijklmnopqrstu", "abcdefghijklmnopqrstu"}), ({"abcdefgh", "abcdefgX"}), ({"abcdefghijklmnopqrst", "abcdefghijklmnopqrst"})}
        ' Each input is given to the dialog still open after the one before was refused.
        Dim enter As Action(Of Integer) = Nothing
        enter = Sub(i) OnShown(Of frmProPasswordSetting)(Sub(f)
                                                            Find(Of TextBox)(f, "txtPasswd").Text = pairs(i)(0)
                                                            Find(Of TextBox)(f, "txtPasswdConfirm").Text = pairs(i)(1)
                                                            If i = pairs.Length - 1 Then
                                                                ' No to the cancel question leaves the dialog open.
                                                                Answer(DialogResult.No)
                                                                Find(Of Button)(f, "btnCancel").PerformClick()
                                                                OnShown(Of frmProPasswordSetting)(Sub(g) Find(Of Button)(g, "btnOK").PerformClick())
                                                            Else
                                                                refusals.Add(ClickExpectingMessage(f, "btnOK"))
                                                                enter(i + 1)
                                                            End If
                                                        End Sub)
        enter(0)
        Dim frm As New frmProPasswordSetting(EnumDef.ProductName.RhythmDB, auth)
        Assert.Equal(DialogResult.OK, frm.ShowDialog())
        Assert.Equal({True, True, True}, refusals.ToArray())
        Assert.Equal(Md5("abcdefghijklmnopqrst"), auth.PasswdHash)
    End Sub
End Class
