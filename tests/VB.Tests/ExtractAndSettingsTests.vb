Imports ObdeVia.RhythmDB
Imports Xunit

Public Class ExtractAndSettingsTests

    <Fact>
    Public Sub OwnerDetailsAreSavedAndShownOnReopenWithNoProductID()
        Dim frm As frmMain = OpenMain()
        frm.utcRhythmSales.SelectedIndex = 0
        Application.DoEvents()
        frm.txtOwnerName.Focus()
        frm.txtOwnerName.Text = "山田花子"
        frm.txtOwnerName.Modified = True
        frm.txtOwnerTel.Focus()
        frm.txtOwnerTel.Text = "03-1234-5678"
        frm.txtOwnerTel.Modified = True
        frm.txtOwnerMail.Focus()
        Application.DoEvents()
        frm.Close()

        Dim again As New frmMain()
        again.Show()
        Application.DoEvents()
        Assert.Equal("山田花子", again.txtOwnerName.Text)
        Assert.Equal("03-1234-5678", again.txtOwnerTel.Text)
        Assert.Equal("", again.txtProductID.Text)
        Dim control As New RhythmDBDataSetTableAdapters.ControlTableAdapter
        Assert.Equal(0, control.GetDataByKeyword("ProductID_DB").Select("value IS NOT NULL").Length)
        again.Close()
    End Sub

    <Fact>
    Public Sub TheHelpFileGoesToTheDesktopOpener()
        Dim frm As frmMain = OpenMain()
        frm.utcRhythmSales.SelectedIndex = 6
        Application.DoEvents()
        frm.cmdHelp.PerformClick()
        Assert.EndsWith("/RhythmDBHelp.chm", Opened().Trim())
        frm.Close()
    End Sub
End Class
