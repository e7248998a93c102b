Imports ObdeVia.RhythmDB
Imports Xunit

Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowOpensOnANewDatabaseAndCloses()
        Dim frm As frmMain = OpenMain()
        Assert.True(frm.Visible)
        frm.Close()
    End Sub
End Class
