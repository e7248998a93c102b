Imports ObdeVia.RhythmDB
Imports Xunit

Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowOpensOnANewDatabaseAndCloses()
        Dim frm As frmMain = OpenMain()
        Assert.True(frm.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub TheForumLinkGoesToTheDesktopOpener()
        Dim frm As frmMain = OpenMain()
        frm.utcRhythmSales.SelectedIndex = 6
        frm.btnForum.PerformClick()
        Assert.StartsWith("http", Opened())
        frm.Close()
    End Sub
End Class
