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
        Dim frm As frmMain = OpenMain(6)
        frm.btnForum.PerformClick()
        Assert.StartsWith("http", Opened())
        frm.Close()
    End Sub

    ''' <summary>
    ''' Right-clicks the box (its window gets the context-menu message, as from the mouse) and
    ''' returns the menu it opened (a box still holding its own menu would wait in it).
    ''' </summary>
    Private Shared Function RightClick(ByVal box As TextBoxBase) As ContextMenuStrip
        Assert.Null(box.ContextMenu)
        Dim args As Object() = {Message.Create(box.Handle, &H7B, box.Handle, New IntPtr(-1))}
        GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, args)
        Application.DoEvents()
        Return box.ContextMenuStrip
    End Function

    <Fact>
    Public Sub TheTextMenuCopiesFromReadOnlyBoxesAndCutsAndPastesInOthers()
        Dim frm As frmMain = OpenMain(0)
        frm.txtProductID.Text = "X"
        frm.txtProductID.SelectAll()
        Dim menu As ContextMenuStrip = RightClick(frm.txtProductID)
        Assert.True(menu.Visible)
        Assert.False(frm.tsmCut.Enabled)
        Assert.False(frm.tsmPaste.Enabled)
        Assert.True(frm.tsmCopy.Enabled)
        menu.Close()

        frm.txtOwnerName.Text = "山田花子"
        frm.txtOwnerName.Select(0, 2)
        RightClick(frm.txtOwnerName)
        frm.tsmCut.PerformClick()
        menu.Close()
        Assert.Equal("花子", frm.txtOwnerName.Text)
        Assert.Equal("山田", Clipboard.GetText())

        frm.txtOwnerKana.Text = ""
        RightClick(frm.txtOwnerKana)
        Assert.False(frm.tsmCopy.Enabled)
        Assert.True(frm.tsmPaste.Enabled)
        frm.tsmPaste.PerformClick()
        menu.Close()
        Assert.Equal("山田", frm.txtOwnerKana.Text)
        frm.Close()
    End Sub
End Class
