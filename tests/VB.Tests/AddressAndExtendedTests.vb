Imports System.Data.Common
Imports System.Drawing
Imports System.IO
Imports ObdeVia.RhythmDB
Imports ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters
Imports Xunit

''' <summary>
''' Postal code and address look-ups, map, site and mail links, and the extended data tab.
''' </summary>
Public Class AddressAndExtendedTests

    ''' <summary>A few rows of the postal code table, as the zip data import would leave them.</summary>
    Private Shared Sub AddZipCodes()
        Dim cn As DbConnection = New ZipCodeTableAdapter().Connection
        cn.Open()
        For Each r As String() In {New String() {"0600042", "北海道", "札幌市中央区", "大通西（１～１９丁目）"},
                                    New String() {"1000001", "東京都", "千代田区", "千代田"}}
            Dim cm As DbCommand = cn.CreateCommand()
            cm.CommandText = "INSERT INTO ZipCode (ZipCode, PrefName, CityName, TownName) VALUES (?, ?, ?, ?)"
            For Each v As String In r
                Dim p As DbParameter = cm.CreateParameter()
                p.Value = v
                cm.Parameters.Add(p)
            Next
            cm.ExecuteNonQuery()
        Next
        cn.Close()
    End Sub

    ''' <summary>Chooses the first candidate the search dialog lists.</summary>
    Private Shared Sub ChooseFirstZip()
        OnShown(Of frmZipSearch)(Sub(f)
                                     f.btnSearch.PerformClick()
                                     f.btnOK.PerformClick()
                                 End Sub)
    End Sub

    <Fact>
    Public Sub PostalCodeAndAddressLookUpsAndLinks()
        Dim frm As frmMain = OpenMain()
        AddZipCodes()

        ' owner (tab 0)
        frm.utcRhythmSales.SelectedIndex = 0
        Application.DoEvents()
        Find(Of TextBox)(frm, "txtOwnerZipCode").Text = "1000001"
        frm.btnSearch_OwnerZipCode.PerformClick()
        Assert.Equal("千代田区千代田", frm.txtOwnerAddress2.Text)
        Assert.Equal("千代田区千代田", New ControlTableAdapter().GetDataByKeyword("OwnerAddress2").Rows(0)("value"))
        Find(Of TextBox)(frm, "txtOwnerZipCode").Text = ""
        frm.cboOwnerAddress1.Text = "北海道"
        frm.txtOwnerAddress2.Text = "大通西"
        ChooseFirstZip()
        frm.btnSearch_OwnerZipCode.PerformClick()
        Assert.Equal("060-0042", Find(Of TextBox)(frm, "txtOwnerZipCode").Text)

        ' home: code to address, then address to code
        frm.utcRhythmSales.SelectedIndex = 1
        Application.DoEvents()
        frm.btnTab1NewEntry.PerformClick()
        frm.txtZipCode.Text = "100-0001"
        frm.btnSearch_ZipCode.PerformClick()
        Assert.Equal("東京都", frm.cboAddress1.Text)
        Assert.Equal("千代田区千代田", frm.txtAddress2.Text)
        frm.txtZipCode.Text = ""
        frm.txtAddress2.Text = "札幌市中央区大通西５丁目"
        frm.cboAddress1.Text = "北海道"
        ChooseFirstZip()
        frm.btnSearch_ZipCode.PerformClick()
        Assert.Equal("060-0042", frm.txtZipCode.Text)
        Assert.Equal("札幌市中央区大通西", frm.txtAddress2.Text)

        ' office
        frm.txtOfficeZipCode.Text = "0600042"
        frm.btnSearch_OfficeZipCode.PerformClick()
        Assert.Equal("北海道", frm.cboOfficeAddress1.Text)
        frm.txtOfficeZipCode.Text = ""
        Find(Of TextBox)(frm, "txtOfficeAddress2").Text = "千代田区"
        frm.cboOfficeAddress1.Text = "東京都"
        ChooseFirstZip()
        frm.btnSearch_OfficeZipCode.PerformClick()
        Assert.Equal("100-0001", frm.txtOfficeZipCode.Text)

        ' links
        frm.btnShow_Map.PerformClick()
        Assert.Contains("q=北海道札幌市中央区大通西&", Uri.UnescapeDataString(Opened()))
        frm.btnShow_OfficeMap.PerformClick()
        Assert.Contains("q=東京都千代田区千代田&", Uri.UnescapeDataString(Opened()))
        frm.txtURL.Text = "www.example.jp"
        frm.btnShow_Site.PerformClick()
        Assert.Equal("http://www.example.jp", Opened().Trim())
        frm.txtPCMail.Text = "a@example.jp"
        frm.btnMail1.PerformClick()
        Assert.Equal("mailto:a@example.jp", Opened().Trim())
        frm.txtSubMail.Text = "b@example.jp"
        frm.btnMail2.PerformClick()
        Assert.Equal("mailto:b@example.jp", Opened().Trim())

        frm.Dispose()
    End Sub
End Class
