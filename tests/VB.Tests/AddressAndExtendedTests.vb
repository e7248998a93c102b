Imports System.Data.Common
Imports System.Drawing
Imports System.IO
Imports System.Linq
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
        Dim stored = Function(keys As String()) keys.Select(Function(k) CStr(New ControlTableAdapter().GetDataByKeyword(k).Rows(0)("value")))

        ' owner registration: address to code; the code and prefecture chosen are saved with it
        Dim wiz As New frmRegOwnerInfo()
        wiz.Show()
        TypeIn(wiz.txtOwnerName, "山田太郎")
        wiz.txtOwnerAddress2.Text = "大通西"
        ChooseFirstZip()
        wiz.btnSearch_OwnerZipCode.PerformClick()
        wiz.cmdNext.PerformClick()
        Assert.Equal({"060-0042", "北海道", "札幌市中央区大通西"}, stored({"OwnerZipCode", "OwnerAddress1", "OwnerAddress2"}))
        wiz.Close()

        ' owner (tab 0)
        frm.utcRhythmSales.SelectedIndex = 0
        Application.DoEvents()
        Find(Of TextBox)(frm, "txtOwnerZipCode").Text = "1000001"
        frm.btnSearch_OwnerZipCode.PerformClick()
        Assert.Equal("千代田区千代田", frm.txtOwnerAddress2.Text)
        Assert.Equal("千代田区千代田", New ControlTableAdapter().GetDataByKeyword("OwnerAddress2").Rows(0)("value"))
        Find(Of TextBox)(frm, "txtOwnerZipCode").Text = ""
        frm.cboOwnerAddress1.Text = ""
        frm.txtOwnerAddress2.Text = "大通西"
        ChooseFirstZip()
        frm.btnSearch_OwnerZipCode.PerformClick()
        Assert.Equal("060-0042", Find(Of TextBox)(frm, "txtOwnerZipCode").Text)
        Assert.Equal({"060-0042", "北海道"}, stored({"OwnerZipCode", "OwnerAddress1"}))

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
        frm.cboAddress1.Text = ""
        ChooseFirstZip()
        frm.btnSearch_ZipCode.PerformClick()
        Assert.Equal("060-0042", frm.txtZipCode.Text)
        Assert.Equal("北海道", frm.cboAddress1.Text)
        Assert.Equal("札幌市中央区大通西", frm.txtAddress2.Text)

        ' office
        frm.txtOfficeZipCode.Text = "0600042"
        frm.btnSearch_OfficeZipCode.PerformClick()
        Assert.Equal("北海道", frm.cboOfficeAddress1.Text)
        frm.txtOfficeZipCode.Text = ""
        Find(Of TextBox)(frm, "txtOfficeAddress2").Text = "千代田区"
        frm.cboOfficeAddress1.Text = ""
        ChooseFirstZip()
        frm.btnSearch_OfficeZipCode.PerformClick()
        Assert.Equal("100-0001", frm.txtOfficeZipCode.Text)
        Assert.Equal("東京都", frm.cboOfficeAddress1.Text)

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

    ''' <summary>Answers the next message box over frm with its first button (Yes or OK).</summary>
    ''' <summary>
    ''' In the retouch dialog: opens the file; with trim, turns it right and trims it to the upper half
    ''' by a drag on the picture; takes the result.
    ''' </summary>
    Private Shared Sub RetouchWith(ByVal file As String, ByVal trim As Boolean)
        Dim timer As New Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim dlg As Form = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.Text = "画像ファイルを開く")
                                   If dlg Is Nothing Then Return
                                   timer.Dispose()
                                   OnShown(Of frmImageRetouch)(Sub(f)
                                                                   If trim Then
                                                                       Dim r As ImageRetouch = f.imgRetouch
                                                                       r.btnRightTurn.PerformClick()
                                                                       r.btnSelectRange.PerformClick()
                                                                       Dim pic As PictureBox = r.picWorkingImage
                                                                       For Each m As String In {"OnMouseDown", "OnMouseMove", "OnMouseUp"}
                                                                           Dim at As Point = If(m = "OnMouseDown", Point.Empty, New Point(pic.Width, pic.Height \ 2))
                                                                           GetType(Control).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pic, {New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0)})
                                                                       Next
                                                                       r.btnTrimming.PerformClick()
                                                                   End If
                                                                   f.btnOk.PerformClick()
                                                               End Sub)
                                   dlg.Controls.OfType(Of ComboBox)().Where(Function(c) c.Text = "").First().Text = file
                                   dlg.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                               End Sub
        timer.Start()
    End Sub

    <Fact>
    Public Sub ExtendedDataAndPhotosAreSavedAndShownAgain()
        NewDatabase()
        Dim names As New RhythmDBDataSet.NameSettingDataTable
        names.Rows.Add(20, 1, "きっかけ")
        names.Rows.Add(21, 1, "紹介")
        names.Rows.Add(21, 2, "広告")
        names.Rows.Add(2, 1, "新聞")
        names.Rows.Add(2, 2, "雑誌")
        Dim adpNames As New NameSettingTableAdapter
        adpNames.Update(names)
        Dim png As String = Path.Combine(Path.GetTempPath(), "RhythmTests", Guid.NewGuid().ToString("N") & ".png")
        Using bmp As New Bitmap(40, 20)
            Graphics.FromImage(bmp).Clear(Color.Red)
            bmp.Save(png, Imaging.ImageFormat.Png)
        End Using

        Dim frm As frmMain = ShowMain(1)
        frm.btnTab1NewEntry.PerformClick()
        frm.txtMemberName1.Text = "山田 花子"
        frm.txtMemberName1.Modified = True
        frm.txtMemberKana1.Text = "ﾔﾏﾀﾞ ﾊﾅｺ"
        frm.txtMemberKana1.Modified = True
        frm.txtMemberNo1.Text = "1"
        frm.txtMemberNo1.Modified = True
        Answer(DialogResult.Yes)
        frm.btnTab1Save.PerformClick()

        frm.utcRhythmSales.SelectedIndex = 2
        Application.DoEvents()
        frm.cboAnniversary_Year1.Text = "2020"
        frm.cboAnniversary_Month1.Text = "4"
        frm.cboAnniversary_Day1.Text = "1"
        frm.txtlblAnniversary1.Text = "結婚記念日"
        frm.txtlblAnniversary1.Modified = True
        frm.cboUnquete1.SelectedValue = CByte(2)
        frm.cboMedia.SelectedValue = CByte(1)
        frm.cboAddressLabel.SelectedIndex = 2
        Dim label As String = frm.cboAddressLabel.Text
        For Each pic As PictureBox In {frm.picPhoto1, frm.picPhoto2}
            RetouchWith(png, pic Is frm.picPhoto1)
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pic, {EventArgs.Empty})
        Next
        Answer(DialogResult.Yes)
        frm.btnTab2Save.PerformClick()
        Dim photo As String = Path.Combine(DataPath.GetDataPicDirPath(), "1-1.jpg")
        Assert.True(File.Exists(photo))
        Assert.True(File.Exists(Path.Combine(DataPath.GetDataPicDirPath(), "1-2.jpg")))
        frm.Dispose()

        frm = New frmMain()
        frm.Show()
        Application.DoEvents()
        frm.utcRhythmSales.SelectedIndex = 2
        Application.DoEvents()
        frm.dgvMemberSearch.GetType().GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.dgvMemberSearch, {New DataGridViewCellEventArgs(0, 0)})
        Assert.Equal("2020", frm.cboAnniversary_Year1.Text)
        Assert.Equal("結婚記念日", frm.txtlblAnniversary1.Text)
        Assert.Equal("広告", frm.cboUnquete1.Text)
        Assert.Equal("新聞", frm.cboMedia.Text)
        Assert.Equal(label, frm.cboAddressLabel.Text)
        Assert.Equal(New Size(10, 10), frm.picPhoto1.Image.Size)
        Assert.Equal(New Size(40, 20), frm.picPhoto2.Image.Size)

        frm.btnPhoto1Del.PerformClick()
        Answer(DialogResult.Yes)
        frm.btnTab2Save.PerformClick()
        Assert.Null(frm.picPhoto1.Image)
        Assert.False(File.Exists(photo))
        frm.Dispose()
    End Sub
End Class
