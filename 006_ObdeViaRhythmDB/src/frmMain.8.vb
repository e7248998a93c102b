' Handles part of the customer screen: it derives a horoscope from the birthday combos, fills
' address fields from a postal code or a postal code from an address for the home and office
' blocks, opens map, mail and web addresses through OpenWithShell, and clears, shows and saves the
' second customer record. The second-record methods share the form fields m_blnModify,
' m_blnNoModifyEvent and m_dtEditCustomer. Saving runs in a fixed order: RegCustomer2 first, then
' ReferCustomer reloads the record by the CustomerID in the first row of m_dtEditCustomer, and
' only then is m_blnModify cleared. Option Strict Off lets Integer and Object values be assigned
' straight to Text properties, as DisplayCustomer2 does.
Option Strict Off
Imports System.Data.SqlClient
Imports ObdeVia.Rhythm.Shared
Imports System.Web

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "フォーム専用関数"

    ''' <summary>星座を表示します。</summary>
    Private Sub DispHoroscope()
        ' All three birthday combos must hold text, because any one left empty clears the
        ' horoscope selection. Example: "1985", "12" and "25" are joined into "1985/12/25" for
        ' parsing.
        If cboBirthday_Year.Text <> "" And cboBirthday_Month.Text <> "" And cboBirthday_Day.Text <> "" Then
            Dim tmpbirthday As New DateTime
            Dim strBirthday As String = cboBirthday_Year.Text & "/" & cboBirthday_Month.Text & "/" & cboBirthday_Day.Text
            ' TryParse rejects text that is not a real date, such as a 30th of February, and the
            ' selection is cleared instead.
            If DateTime.TryParse(strBirthday, tmpbirthday) Then
                ' "MMdd" is fixed width and zero-padded, so plain string comparison orders dates
                ' within a year correctly. For example, "0405" is greater than "0321", and the
                ' year drops out of the comparison.
                Dim _day As String = tmpbirthday.ToString("MMdd")

                ' Each bound is parsed as a date in the current year and reduced to "MMdd", so
                ' only month and day are compared. Example: 1990/4/5 gives "0405", which lies
                ' between "0321" and "0420", so value 1 is selected.
                If (_day >= DateTime.Parse("3/21").ToString("MMdd") AndAlso _day <= DateTime.Parse("4/20").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(1)      ' 牡羊座
                ElseIf (_day >= DateTime.Parse("4/21").ToString("MMdd") AndAlso _day <= DateTime.Parse("5/21").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(2)       ' 牡牛座
                ElseIf (_day >= DateTime.Parse("5/22").ToString("MMdd") AndAlso _day <= DateTime.Parse("6/21").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(3)      ' 双子座
                ElseIf (_day >= DateTime.Parse("6/22").ToString("MMdd") AndAlso _day <= DateTime.Parse("7/22").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(4)       ' 蟹座
                ElseIf (_day >= DateTime.Parse("7/23").ToString("MMdd") AndAlso _day <= DateTime.Parse("8/22").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(5)       ' 獅子座
                ElseIf (_day >= DateTime.Parse("8/23").ToString("MMdd") AndAlso _day <= DateTime.Parse("9/22").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(6)       ' 乙女座
                ElseIf (_day >= DateTime.Parse("9/23").ToString("MMdd") AndAlso _day <= DateTime.Parse("10/23").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(7)       ' 天秤座
                ElseIf (_day >= DateTime.Parse("10/24").ToString("MMdd") AndAlso _day <= DateTime.Parse("11/22").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(8)      ' 蠍座
                ElseIf (_day >= DateTime.Parse("11/23").ToString("MMdd") AndAlso _day <= DateTime.Parse("12/22").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(9)      ' 射手座
                ElseIf (_day >= DateTime.Parse("11/23").ToString("MMdd") AndAlso _day <= DateTime.Parse("12/22").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(9)      ' 射手座

                ElseIf (_day >= DateTime.Parse("12/23").ToString("MMdd") AndAlso _day <= DateTime.Parse("12/31").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(10)      ' 山羊座
                ElseIf (_day >= DateTime.Parse("1/1").ToString("MMdd") AndAlso _day <= DateTime.Parse("1/20").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(10)      ' 山羊座
                ElseIf (_day >= DateTime.Parse("1/21").ToString("MMdd") AndAlso _day <= DateTime.Parse("2/19").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(11)      ' 水瓶座
                ElseIf (_day >= DateTime.Parse("2/20").ToString("MMdd") AndAlso _day <= DateTime.Parse("3/20").ToString("MMdd")) Then
                    cboHoroscope.SelectedValue = CByte(12)      ' 魚座

                Else
                    ' ヒットするものがなかったら
                    cboHoroscope.SelectedValue = CByte(13)
                End If
            Else
                ' 日付としてパースできなかったら
                cboHoroscope.SelectedIndex = -1
            End If
        Else
            ' １項目でも未入力だったら
            cboHoroscope.SelectedIndex = -1
        End If
    End Sub

#End Region

#Region "イベント"

    ''' <summary>
    ''' 郵便番号検索ボタン（自宅）
    ''' </summary>
    Private Sub btnSearch_ZipCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_ZipCode.Click
        ' The button works in two modes. When a postal code is entered and the first address line
        ' is empty, it looks up the address. Otherwise, when address text exists, it opens the
        ' search dialog.
        If Not String.IsNullOrEmpty(txtZipCode.Text) AndAlso String.IsNullOrEmpty(txtAddress2.Text) Then
            ' Hyphens are stripped before the lookup, so "123-4567" becomes "1234567". A Nothing
            ' result leaves every field unchanged.
            Dim addr As Address = ConvertZipToAddress(Replace(txtZipCode.Text, "-", ""))
            If Not (addr Is Nothing) Then
                cboAddress1.Text = addr.Todofuken
                txtAddress2.Text = addr.AddressLine
                ' Assigning Text from code leaves TextBox.Modified false, so the flag is raised by
                ' hand to mark the field as changed.
                txtAddress2.Modified = True
            End If
        ElseIf Not String.IsNullOrEmpty(txtAddress2.Text) OrElse Not String.IsNullOrEmpty(cboAddress1.Text) Then
            ' The dialog only opens when no postal code is present. When both the code and the
            ' address are filled, the click does nothing.
            If String.IsNullOrEmpty(txtZipCode.Text) Then
                'フォーム生成
                Dim frm As New frmZipSearch
                frm.Owner = Me

                '都道府県、住所１を渡す
                frm.Pref = cboAddress1.Text
                frm.Address = txtAddress2.Text

                ' Only an OK result copies the dialog's postal code, address and prefecture back.
                ' Any other result leaves the fields as they were.
                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    'ダイアログの返り値を取得
                    txtZipCode.Text = frm.ZipCode
                    txtZipCode.Modified = True
                    txtAddress2.Text = frm.Address
                    txtAddress2.Modified = True
                    cboAddress1.Text = frm.Pref
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' 郵便番号が変更された場合
    ''' </summary>
    Private Sub txtZipCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOfficeZipCode.TextChanged, txtAddress2.TextChanged, txtZipCode.TextChanged, txtOwnerAddress2.TextChanged, txtOwnerZipCode.TextChanged, txtOfficeAddress2.TextChanged
        ' One handler serves all six postal-code and address boxes, so the enable state is
        ' recalculated on every text change in any of them.
        Call txtSearchZipCodeEnableChange()
    End Sub

    ''' <summary>
    ''' マップ表示ボタンクリック時処理
    ''' </summary>
    Private Sub btnShow_Map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow_Map.Click
        ' The third address line only affects whether the map opens at all. The query itself is
        ' built from the prefecture and the second line.
        If cboAddress1.Text.Length + txtAddress2.Text.Length + txtAddress3.Text.Length > 0 Then
            Dim Url As String = "http://maps.google.co.jp/maps?hl=ja&q="
            ' HttpUtility.UrlEncode encodes as UTF-8, which matches the ie=UTF-8 parameter. The
            ' two parts are joined with no separator before encoding.
            Url &= HttpUtility.UrlEncode(cboAddress1.Text & txtAddress2.Text)
            Url &= "&lr=lang_ja&um=1&ie=UTF-8&sa=N&tab=wl&z=15"
            OpenWithShell(Url)
        End If
    End Sub


    ''' <summary>
    ''' メール起動時処理
    ''' </summary>
    Private Sub btnMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMail1.Click, btnMail2.Click
        ' Select Case True runs the first Case whose expression is True, so the shared handler
        ' tells the buttons apart by comparing sender with each one.
        Select Case True 'btnMail1 と btnMail2 のどちらが選択されたかチェックする
            Case sender.Equals(btnMail1)
                ' An empty mail address opens nothing.
                If txtPCMail.Text <> "" Then
                    OpenWithShell("mailto:" & txtPCMail.Text)
                End If

            Case sender.Equals(btnMail2)
                If txtSubMail.Text <> "" Then
                    OpenWithShell("mailto:" & txtSubMail.Text)
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Opens a web or mailto address with the program registered for it. With no such program the
    ''' failure is shown as a warning, as the memo file link does, instead of ending the application.
    ''' </summary>
    Private Sub OpenWithShell(ByVal target As String)
        Try
            ' Every exception type is caught here, so callers never see a failure from the shell
            ' launch.
            Process.Start(target)
        Catch ex As Exception
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.Warning)
        End Try
    End Sub

#Region "基本情報　郵便番号検索"
    ''' <summary>
    ''' 郵便番号検索ボタン（事務所用）
    ''' </summary>
    Private Sub btnSearch_OfficeZipCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_OfficeZipCode.Click
        ' Unlike the home block, the second branch depends only on the postal code being empty.
        ' The dialog therefore opens even when both office address fields are blank.
        If Not String.IsNullOrEmpty(txtOfficeZipCode.Text) AndAlso String.IsNullOrEmpty(txtOfficeAddress2.Text) Then
            ' Hyphens are removed as in the home lookup, and a Nothing result changes nothing.
            Dim addr As Address = ConvertZipToAddress(Replace(txtOfficeZipCode.Text, "-", ""))
            If Not (addr Is Nothing) Then
                cboOfficeAddress1.Text = addr.Todofuken
                txtOfficeAddress2.Text = addr.AddressLine
                txtOfficeAddress2.Modified = True
            End If
        ElseIf String.IsNullOrEmpty(txtOfficeZipCode.Text) Then
            'フォーム生成
            Dim frm As New frmZipSearch
            frm.Owner = Me

            '都道府県、住所１を渡す
            frm.Pref = cboOfficeAddress1.Text
            frm.Address = txtOfficeAddress2.Text

            ' Results are copied back only on OK.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                'ダイアログの返り値を取得
                txtOfficeZipCode.Text = frm.ZipCode
                ' Modified is raised because code assignments to Text do not set it.
                txtOfficeZipCode.Modified = True
                txtOfficeAddress2.Text = frm.Address
                txtOfficeAddress2.Modified = True
                cboOfficeAddress1.Text = frm.Pref
            End If
        End If

    End Sub
#End Region

#Region "基本情報　評判アドバイザー"
    ''' <summary>
    ''' ホームページ表示ボタンがクリックされた場合 
    ''' </summary>
    Private Sub btnShow_Site_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow_Site.Click
        If Not String.IsNullOrEmpty(txtURL.Text) Then
            If txtURL.Text.Trim.IndexOf("http://") <> 0 AndAlso txtURL.Text.Trim.IndexOf("https://") <> 0 Then
                ' The prefixed address is written back into the text box, so the field keeps the
                ' changed value after the click.
                txtURL.Text = "http://" & txtURL.Text
            End If

            OpenWithShell(txtURL.Text)
        End If

    End Sub

    ''' <summary>
    ''' テキストボックス Got focus イベント
    ''' </summary>
    Private Sub txtURL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtURL.GotFocus
        ' 初期表示の場合は後に入力できるようにする
        If txtURL.Text = "http://" Then
            txtURL.SelectionStart = Len(txtURL.Text)

        Else
            ' テキストが入っている場合は全選択状態にする
            txtURL.SelectAll()
        End If
    End Sub



#End Region

#Region "法人基本情報　地図"
    ''' <summary>
    ''' マップ表示ボタンクリック時処理
    ''' </summary>
    Private Sub btnShow_OfficeMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShow_OfficeMap.Click
        If cboOfficeAddress1.Text.Length + txtOfficeAddress2.Text.Length + txtOfficeAddress3.Text.Length > 0 Then
            Dim Url As String = "http://maps.google.co.jp/maps?hl=ja&q="
            ' As in the home map, only the prefecture and second line go into the query, while the
            ' third line only counts toward the non-empty check.
            Url &= HttpUtility.UrlEncode(cboOfficeAddress1.Text & txtOfficeAddress2.Text)
            Url &= "&lr=lang_ja&um=1&ie=UTF-8&sa=N&tab=wl&z=15"
            OpenWithShell(Url)
        End If
    End Sub
#End Region

#End Region

#Region "フォーム専用関数"
    ''' <summary>
    ''' 2件目の内容を消去します。
    ''' </summary>
    Private Sub ClearCustomer2()
        ' The previous flag value is saved and restored rather than reset to False, so a caller
        ' that had already raised m_blnNoModifyEvent keeps it raised after the clear.
        Dim oldEvent As Boolean = Me.m_blnNoModifyEvent
        Me.m_blnNoModifyEvent = True
        txtMemberName2.Text = ""
        txtMemberKana2.Text = ""
        txtMemberNo2.Text = ""


        ' 記念日をクリア
        cboAnniversary_Year1.Text = ""
        cboAnniversary_Month1.Text = ""
        cboAnniversary_Day1.Text = ""
        txtlblAnniversary1.Text = ""

        cboAnniversary_Year2.Text = ""
        cboAnniversary_Month2.Text = ""
        cboAnniversary_Day2.Text = ""
        txtlblAnniversary2.Text = ""

        cboAnniversary_Year3.Text = ""
        cboAnniversary_Month3.Text = ""
        cboAnniversary_Day3.Text = ""
        txtlblAnniversary3.Text = ""

        cboAnniversary_Year4.Text = ""
        cboAnniversary_Month4.Text = ""
        cboAnniversary_Day4.Text = ""
        txtlblAnniversary4.Text = ""

        cboAnniversary_Year5.Text = ""
        cboAnniversary_Month5.Text = ""
        cboAnniversary_Day5.Text = ""
        txtlblAnniversary5.Text = ""

        ' 写真とコメントをクリア
        txtPhotoComment1.Text = ""
        txtPhotoComment2.Text = ""

        picPhoto1.Image = Nothing
        picPhoto2.Image = Nothing

        ' With both pictures removed, the delete buttons switch to their disabled image.
        btnPhoto1Del.Image = My.Resources.削除_Disable
        btnPhoto2Del.Image = My.Resources.削除_Disable

        ' アンケートをクリア
        cboUnquete1.SelectedIndex = -1
        cboUnquete2.SelectedIndex = -1
        cboUnquete3.SelectedIndex = -1
        cboUnquete4.SelectedIndex = -1
        cboUnquete5.SelectedIndex = -1

        ' 媒体をクリア
        cboMedia.SelectedIndex = -1
        txtMediaDetails.Text = ""

        ' DM送信区分をクリア
        cboAddressLabel.SelectedIndex = -1

        ' 登録ボタンを無効に
        btnTab2Save.Enabled = False

        ' Restoring the flag here ends the window in which the field changes above were made with
        ' m_blnNoModifyEvent raised.
        Me.m_blnNoModifyEvent = oldEvent
    End Sub

    ''' <summary>
    ''' 2件目の情報を表示します。
    ''' </summary>
    ''' <param name="dtCustomer">
    ''' 表示するデータを持つデータテーブル
    ''' CustomerID = m_lngCustomerID の顧客情報をDBから
    ''' </param>
    Private Sub DisplayCustomer2(ByVal dtCustomer As RhythmDBDataSet.CustomerDataTable)

        ' 表示
        txtMemberName2.Text = dtCustomer.Rows(0)("CustomerName")
        ' Only the first row of the table is read, so an empty table throws here. Name and kana
        ' are assigned without the DBNull check used for the later columns.
        txtMemberKana2.Text = dtCustomer.Rows(0)("CustomerKana")
        ' 顧客No
        If dtCustomer.Rows(0)("CustomerNo") IsNot DBNull.Value Then
            txtMemberNo2.Text = dtCustomer.Rows(0)("CustomerNo")
        End If


        ' 記念日
        If dtCustomer.Rows(0)("MemorialDay1") IsNot DBNull.Value Then
            ' The anniversary is stored as a "YYYYMMDD" string, cut into 1-based pieces with Left
            ' and Mid. Integer.Parse drops leading zeros, so "20230405" fills the combos with
            ' "2023", "4" and "5".
            cboAnniversary_Year1.Text = Integer.Parse(Strings.Left(dtCustomer.Rows(0)("MemorialDay1"), 4))
            cboAnniversary_Month1.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay1"), 5, 2))
            cboAnniversary_Day1.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay1"), 7, 2))
        End If
        If dtCustomer.Rows(0)("MemorialDayName1") IsNot DBNull.Value Then
            txtlblAnniversary1.Text = dtCustomer.Rows(0)("MemorialDayName1")
        End If

        If dtCustomer.Rows(0)("MemorialDay2") IsNot DBNull.Value Then
            cboAnniversary_Year2.Text = Integer.Parse(Strings.Left(dtCustomer.Rows(0)("MemorialDay2"), 4))
            cboAnniversary_Month2.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay2"), 5, 2))
            cboAnniversary_Day2.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay2"), 7, 2))
        End If
        If dtCustomer.Rows(0)("MemorialDayName2") IsNot DBNull.Value Then
            txtlblAnniversary2.Text = dtCustomer.Rows(0)("MemorialDayName2")
        End If

        If dtCustomer.Rows(0)("MemorialDay3") IsNot DBNull.Value Then
            cboAnniversary_Year3.Text = Integer.Parse(Strings.Left(dtCustomer.Rows(0)("MemorialDay3"), 4))
            cboAnniversary_Month3.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay3"), 5, 2))
            cboAnniversary_Day3.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay3"), 7, 2))
        End If
        If dtCustomer.Rows(0)("MemorialDayName3") IsNot DBNull.Value Then
            txtlblAnniversary3.Text = dtCustomer.Rows(0)("MemorialDayName3")
        End If

        If dtCustomer.Rows(0)("MemorialDay4") IsNot DBNull.Value Then
            cboAnniversary_Year4.Text = Integer.Parse(Strings.Left(dtCustomer.Rows(0)("MemorialDay4"), 4))
            cboAnniversary_Month4.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay4"), 5, 2))
            cboAnniversary_Day4.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay4"), 7, 2))
        End If
        If dtCustomer.Rows(0)("MemorialDayName4") IsNot DBNull.Value Then
            txtlblAnniversary4.Text = dtCustomer.Rows(0)("MemorialDayName4")
        End If

        If dtCustomer.Rows(0)("MemorialDay5") IsNot DBNull.Value Then
            cboAnniversary_Year5.Text = Integer.Parse(Strings.Left(dtCustomer.Rows(0)("MemorialDay5"), 4))
            cboAnniversary_Month5.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay5"), 5, 2))
            cboAnniversary_Day5.Text = Integer.Parse(Mid(dtCustomer.Rows(0)("MemorialDay5"), 7, 2))
        End If
        If dtCustomer.Rows(0)("MemorialDayName5") IsNot DBNull.Value Then
            txtlblAnniversary5.Text = dtCustomer.Rows(0)("MemorialDayName5")
        End If

        ' 写真とコメント
        If dtCustomer.Rows(0)("PictureComment1") IsNot DBNull.Value Then
            txtPhotoComment1.Text = dtCustomer.Rows(0)("PictureComment1")
        End If
        If dtCustomer.Rows(0)("PictureComment2") IsNot DBNull.Value Then
            txtPhotoComment2.Text = dtCustomer.Rows(0)("PictureComment2")
        End If
        ' If loading the picture fails, no message is shown. Instead the file name in the caller's
        ' table row is cleared, and the picture box and delete button are left as they were.
        If dtCustomer.Rows(0)("PictureFileName1") IsNot DBNull.Value Then
            Try
                Dim t_Image As Bitmap
                Dim f_Image As Bitmap
                ' A Bitmap built from a file keeps that file open, so the image is copied into a
                ' second Bitmap and the first is disposed, releasing the file while the copy stays
                ' on screen.
                t_Image = New Bitmap(DataPath.GetDataPicDirPath() & dtCustomer.Rows(0)("PictureFileName1").ToString())
                f_Image = New Bitmap(t_Image)
                t_Image.Dispose()
                picPhoto1.Image = f_Image
                btnPhoto1Del.Image = My.Resources.削除_Enable
            Catch ex As Exception
                'エラーの場合には、元データを消す
                dtCustomer.Rows(0)("PictureFileName1") = Nothing
            End Try

        End If
        If dtCustomer.Rows(0)("PictureFileName2") IsNot DBNull.Value Then

            Try
                Dim t_Image As Bitmap
                Dim f_Image As Bitmap
                ' The second picture uses the same copy-then-dispose step and the same silent
                ' clearing of the file name on failure.
                t_Image = New Bitmap(DataPath.GetDataPicDirPath() & dtCustomer.Rows(0)("PictureFileName2").ToString())
                f_Image = New Bitmap(t_Image)
                t_Image.Dispose()
                picPhoto2.Image = f_Image
                btnPhoto2Del.Image = My.Resources.削除_Enable
            Catch ex As Exception
                'エラーの場合には、元データを消す
                dtCustomer.Rows(0)("PictureFileName2") = Nothing
            End Try


        End If

        ' アンケート
        If dtCustomer.Rows(0)("Enquete1") IsNot DBNull.Value Then
            ' Values are converted to Byte because SelectedValue finds its item by Equals, which
            ' does not match an Integer against a Byte of the same number. The same Byte form is
            ' used for the horoscope, media and DM combos.
            cboUnquete1.SelectedValue = CByte(dtCustomer.Rows(0)("Enquete1"))
        End If
        If dtCustomer.Rows(0)("Enquete2") IsNot DBNull.Value Then
            cboUnquete2.SelectedValue = CByte(dtCustomer.Rows(0)("Enquete2"))
        End If
        If dtCustomer.Rows(0)("Enquete3") IsNot DBNull.Value Then
            cboUnquete3.SelectedValue = CByte(dtCustomer.Rows(0)("Enquete3"))
        End If
        If dtCustomer.Rows(0)("Enquete4") IsNot DBNull.Value Then
            cboUnquete4.SelectedValue = CByte(dtCustomer.Rows(0)("Enquete4"))
        End If
        If dtCustomer.Rows(0)("Enquete5") IsNot DBNull.Value Then
            cboUnquete5.SelectedValue = CByte(dtCustomer.Rows(0)("Enquete5"))
        End If

        ' 媒体
        If dtCustomer.Rows(0)("Media") IsNot DBNull.Value Then
            cboMedia.SelectedValue = CByte(dtCustomer.Rows(0)("Media"))
        End If
        If dtCustomer.Rows(0)("MediaDetail") IsNot DBNull.Value Then
            txtMediaDetails.Text = dtCustomer.Rows(0)("MediaDetail")
        End If

        ' DM送信区分
        If dtCustomer.Rows(0)("DMSendDiv") IsNot DBNull.Value Then
            ' A value that matches no item in the combo leaves its earlier selection in place.
            cboAddressLabel.SelectedValue = CByte(dtCustomer.Rows(0)("DMSendDiv"))
        End If

    End Sub

#End Region

#Region "イベント"
    ''' <summary>
    ''' 2件目を登録します。
    ''' </summary>
    Private Sub btnTab2Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTab2Save.Click
        ' 確認
        Dim result As System.Windows.Forms.DialogResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.Save)
        ' Both Yes and OK count as consent, so the save goes ahead whichever button set the
        ' message box shows.
        If result = Windows.Forms.DialogResult.Yes OrElse result = Windows.Forms.DialogResult.OK Then
            ' 2件目を更新
            RegCustomer2()

            ' 再検索
            ReferCustomer(CInt(m_dtEditCustomer.Rows(0)("CustomerID")))

            ' The flag is cleared after the reload, so it ends False whatever the reload did to
            ' it.
            m_blnModify = False  ' データの変更はコミット済
        End If
    End Sub

    ''' <summary>
    ''' 2件目のデータに変更があれば登録の確認を行います。
    ''' </summary>
    ''' <returns>
    ''' メソッドによる処理の続行
    ''' </returns>
    Private Function ConfirmReg2() As System.Windows.Forms.DialogResult
        ' The returned result tells the caller whether to carry on. OK or Yes means saved, No
        ' means edits dropped, and Cancel means stop.
        If Me.m_blnModify Then
            If Me.m_dtEditCustomer.Rows.Count > 0 Then
                Try
                    ' Only runs when changes exist and a customer is loaded, in which case the
                    ' user chooses between saving, discarding or cancelling.
                    Dim result As System.Windows.Forms.DialogResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.Ques_Modified)
                    Select Case result
                        ' Saving follows the same order as the save button: register, reload by
                        ' CustomerID, then clear the flag.
                        Case DialogResult.OK, DialogResult.Yes
                            Me.RegCustomer2()
                            ' 再検索
                            Me.ReferCustomer(CInt(Me.m_dtEditCustomer.Rows(0)("CustomerID")))
                            Me.m_blnModify = False
                        ' On No, the screen is redrawn from m_dtEditCustomer, the copy loaded
                        ' before editing, which discards the unsaved changes.
                        Case DialogResult.No
                            ' 編集している顧客情報がある
                            If Me.m_dtEditCustomer.Rows.Count > 0 Then
                                ' 編集している顧客情報を描画
                                Me.DisplayCustomer(Me.m_dtEditCustomer)
                            Else
                                ' 顧客情報をクリア
                                Me.ClearCustomer()
                            End If
                            Me.m_blnModify = False  ' 変更を放棄
                    End Select
                    ' A Cancel result matches no Case, so m_blnModify stays True and the caller
                    ' receives Cancel.
                    Return result
                Catch ex As ApplicationException
                    MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.Critical)
                    ' Only ApplicationException is turned into a critical message and a Cancel
                    ' result. Other exception types pass up to the caller.
                    Return Windows.Forms.DialogResult.Cancel
                End Try
            Else
                ' 顧客をクリア
                Call ClearCustomer2()
                ' 変更を放棄
                Me.m_blnModify = False
                ' With no customer loaded, the pending changes are dropped by clearing the second
                ' record, and the caller is told to carry on.
                Return Windows.Forms.DialogResult.OK
            End If
        Else
            Return Windows.Forms.DialogResult.OK
        End If
    End Function


    ''' <summary>
    ''' 2件目のデータに変更があれば本当に登録する確認を行う
    ''' </summary>
    ''' <returns>
    ''' メソッドによる処理の続行
    ''' </returns>
    Private Function ConfirmFinalReg2() As System.Windows.Forms.DialogResult
        ' Unlike ConfirmReg2, this does not reload the record, does not clear m_blnModify, and
        ' catches no exceptions.
        If Me.m_blnModify Then
            Dim result As System.Windows.Forms.DialogResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.Ques_Modified)
            Select Case result
                Case Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.OK
                    RegCustomer2()
            End Select
            ' The dialog result is passed back unchanged, so a Cancel lets the caller stop its own
            ' operation.
            Return result
        Else
            Return Windows.Forms.DialogResult.OK
        End If
    End Function

#End Region

End Class
