' Handles three parts of the main form: customer entry, the owner profile and the name master.
' RegCustomer2 copies edited customer fields into the one row kept in m_dtEditCustomer, saves or
' deletes the two photo files on disk, and writes the row through m_adpCustomer. DispSettings
' loads owner fields from the Control table into the controls, and the focus, selection and
' zip-search handlers write them back one key at a time with ControlTableAdapter.UpdateQuery. The
' name-master buttons first save pending grid edits through MasterSave, then rebind dgvNameList or
' cboItemSelect to a NameSetting list; btnMasterSave.Enabled marks that unsaved master edits
' exist.
Imports System.Data.OleDb
Imports System.IO
Imports Infragistics.Win
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTabControl
Imports ObdeVia.Rhythm.Shared
Imports ObdeVia.RhythmDB.RhythmDBDataSet
Imports System.Data.SqlClient


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " 共通 "

#Region " Private Method "

#Region "登録・確認・キャンセル"

#Region "顧客登録"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 顧客情報を登録する(choose)
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub RegCustomer2()

        ' The edit table holds at most one customer row. If it is empty, a new row is created and
        ' added so the assignments below and the final Update have a row to insert; otherwise the
        ' existing row is changed in place.
        Try
            Dim drwEditCustomer As CustomerRow
            If m_dtEditCustomer.Rows.Count = 0 Then
                drwEditCustomer = CType(m_dtEditCustomer.NewRow, CustomerRow)
                m_dtEditCustomer.Rows.Add(drwEditCustomer)
            Else
                drwEditCustomer = CType(m_dtEditCustomer.Rows(0), CustomerRow)
            End If

            ' CheckCustomerName2 throws when the name is blank, which stops the whole save before
            ' anything is written. When it does not throw, it returns True only if the text box
            ' was edited, so an unchanged name is left as it already is in the row.
            If CheckCustomerName2() Then
                drwEditCustomer("CustomerName") = txtMemberName2.Text
            End If

            If CheckCustomerKana2() Then
                ''会員カナを登録する()
                drwEditCustomer("CustomerKana") = txtMemberKana2.Text
            End If

            ' The member number has no required check; it is copied only when the user edited it.
            If txtMemberNo2.Modified Then
                ''会員Noを登録する()
                drwEditCustomer("CustomerNo") = txtMemberNo2.Text
            End If

            Dim strColName As String
            ' Indexes 0 to 4 map to columns MemorialDay1 to MemorialDay5. For example, index 2
            ' builds "MemorialDay3" from the third year, month and day controls.
            Const ANNIVERSARY As Integer = 0
            Const MAX_ANNIVERSARY As Integer = 4

            For intIndex As Integer = ANNIVERSARY To MAX_ANNIVERSARY
                strColName = "MemorialDay" & CStr(intIndex + 1)
                ' CheckAnniversary returns False when all three parts are blank, and the column is
                ' then set to DBNull. It throws for an incomplete date, so one bad anniversary
                ' aborts the save. Otherwise PartToStr8 turns the three texts into the stored
                ' value.
                If CheckAnniversary(intIndex) Then
                    drwEditCustomer(strColName) = Utility.PartToStr8(m_ctlAnniversary_Year(intIndex).Text, _
                                                             m_ctlAnniversary_Month(intIndex).Text, _
                                                             m_ctlAnniversary_Day(intIndex).Text)
                Else
                    drwEditCustomer(strColName) = DBNull.Value
                End If
            Next

            '-- 記念日名
            If txtlblAnniversary1.Modified Then
                drwEditCustomer("MemorialDayName1") = txtlblAnniversary1.Text
            End If
            If txtlblAnniversary2.Modified Then
                drwEditCustomer("MemorialDayName2") = txtlblAnniversary2.Text
            End If
            If txtlblAnniversary3.Modified Then
                drwEditCustomer("MemorialDayName3") = txtlblAnniversary3.Text
            End If
            If txtlblAnniversary4.Modified Then
                drwEditCustomer("MemorialDayName4") = txtlblAnniversary4.Text
            End If
            If txtlblAnniversary5.Modified Then
                drwEditCustomer("MemorialDayName5") = txtlblAnniversary5.Text
            End If

            '-- 写真コメント
            If txtPhotoComment1.Modified Then
                drwEditCustomer("PictureComment1") = txtPhotoComment1.Text
            End If
            If txtPhotoComment2.Modified Then
                drwEditCustomer("PictureComment2") = txtPhotoComment2.Text
            End If

            '-- 写真
            Dim strPhotoFile1 As String = drwEditCustomer("CustomerID").ToString & "-1.jpg"
            ' A picture in the box is saved as JPEG and its name is recorded in the row.
            ' CreateDirectory does nothing if the directory already exists, so it can run on every
            ' save.
            If picPhoto1.Image IsNot Nothing Then
                drwEditCustomer("PictureFileName1") = strPhotoFile1

                '画像コントロールにセットした画像をJPG形式にて保存
                System.IO.Directory.CreateDirectory(DataPath.GetDataPicDirPath)
                Me.picPhoto1.Image.Save(DataPath.GetDataPicDirPath & strPhotoFile1, System.Drawing.Imaging.ImageFormat.Jpeg)
            Else
                ' An empty picture box clears the file name and deletes any earlier file. This is
                ' where the delete buttons' action actually reaches the disk.
                drwEditCustomer("PictureFileName1") = Nothing
                If System.IO.File.Exists(DataPath.GetDataPicDirPath & strPhotoFile1) Then
                    System.IO.File.Delete(DataPath.GetDataPicDirPath & strPhotoFile1)
                End If
            End If

            Dim strPhotoFile2 As String = drwEditCustomer("CustomerID").ToString & "-2.jpg"
            If picPhoto2.Image IsNot Nothing Then
                drwEditCustomer("PictureFileName2") = strPhotoFile2

                '画像コントロールにセットした画像をJPG形式にて保存
                System.IO.Directory.CreateDirectory(DataPath.GetDataPicDirPath)
                Me.picPhoto2.Image.Save(DataPath.GetDataPicDirPath & strPhotoFile2, System.Drawing.Imaging.ImageFormat.Jpeg)
            Else
                drwEditCustomer("PictureFileName2") = Nothing
                If System.IO.File.Exists(DataPath.GetDataPicDirPath & strPhotoFile2) Then
                    System.IO.File.Delete(DataPath.GetDataPicDirPath & strPhotoFile2)
                End If
            End If

            'アンケート・興味のあるエリア
            If cboUnquete1.SelectedValue IsNot Nothing Then drwEditCustomer("Enquete1") = cboUnquete1.SelectedValue
            If cboUnquete2.SelectedValue IsNot Nothing Then drwEditCustomer("Enquete2") = cboUnquete2.SelectedValue
            If cboUnquete3.SelectedValue IsNot Nothing Then drwEditCustomer("Enquete3") = cboUnquete3.SelectedValue
            If cboUnquete4.SelectedValue IsNot Nothing Then drwEditCustomer("Enquete4") = cboUnquete4.SelectedValue
            If cboUnquete5.SelectedValue IsNot Nothing Then drwEditCustomer("Enquete5") = cboUnquete5.SelectedValue

            'メディア
            If cboMedia.SelectedValue IsNot Nothing Then drwEditCustomer("Media") = cboMedia.SelectedValue

            If Me.txtMediaDetails.Modified Then
                drwEditCustomer("MediaDetail") = Me.txtMediaDetails.Text
            End If

            ''-- 宛名シール
            If cboAddressLabel.SelectedValue IsNot Nothing Then
                drwEditCustomer("DMSendDiv") = cboAddressLabel.SelectedValue
            End If

            '-- 顧客情報に対する更新
            m_adpCustomer.Update(m_dtEditCustomer)

        Catch ex As Exception
            ' Rethrows unchanged with the original stack, so the caller reports validation
            ' messages and database errors.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Checks the anniversary at intIndex, 0 to 4. It returns False if the year, month and day are
    ''' all blank, and True if the date may be stored. It throws ApplicationException when the month
    ''' or day is missing, or when a given year makes an impossible date.
    ''' </summary>
    Private Function CheckAnniversary(ByVal intIndex As Integer) As Boolean

        If m_ctlAnniversary_Year(intIndex).Text = "" And _
            m_ctlAnniversary_Month(intIndex).Text = "" And _
            m_ctlAnniversary_Day(intIndex).Text = "" Then
            '年月日がまったくない場合は何もしない
            Return False
        Else
            ' Month and day are both required once any part is filled. A year alone, or a month
            ' without a day, reaches the throw in the Else branch.
            If m_ctlAnniversary_Month(intIndex).Text <> "" And _
                m_ctlAnniversary_Day(intIndex).Text <> "" Then
                ' The year is optional. With a blank year, for example month 2 and day 30, the
                ' method returns True without checking the date. With a year present, the text
                ' "year/2/30" fails TryParse under the current culture and throws.
                If m_ctlAnniversary_Year(intIndex).Text <> "" Then
                    Dim dtmDate As New DateTime
                    Dim strDate As String
                    strDate = m_ctlAnniversary_Year(intIndex).Text & "/" & _
                              m_ctlAnniversary_Month(intIndex).Text & "/" & _
                              m_ctlAnniversary_Day(intIndex).Text

                    '入力された日付をチェック
                    If Not DateTime.TryParse(strDate, dtmDate) Then
                        Throw New ApplicationException("記念日の入力が正しくありません。")
                    End If
                End If
            Else
                Throw New ApplicationException("記念日の入力が正しくありません。")
            End If
        End If
        Return True
    End Function

#Region "登録時のチェック"

    ''' <summary>
    ''' Throws when the customer name is blank and otherwise reports whether the text box was
    ''' edited. RegCustomer2 uses the result to decide whether to copy the name.
    ''' </summary>
    Private Function CheckCustomerName2() As Boolean
        ''-- 会員氏名
        If txtMemberName2.Text = "" Then
            Throw New ApplicationException("顧客氏名は必須です。")
        End If
        Return txtMemberName2.Modified
    End Function

    ''' <summary>
    ''' Same rule as CheckCustomerName2, applied to the kana text box.
    ''' </summary>
    Private Function CheckCustomerKana2() As Boolean
        ''-- 会員カナ
        If txtMemberKana2.Text = "" Then
            Throw New ApplicationException("顧客カナは必須です。")
        End If
        Return txtMemberKana2.Modified
    End Function

#End Region

#Region "画像処理"

    ''' <summary>
    ''' Shared by both photo boxes. sender is typed Object and its Image property is used
    ''' late-bound, so it must be one of the two PictureBoxes. The retouch dialog gets the current
    ''' image, which may be Nothing, and returns its result in ImageFile.
    ''' </summary>
    Private Sub picPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles picPhoto1.Click, picPhoto2.Click

        Dim ifrRetouch As New frmImageRetouch
        ifrRetouch.ImageFile = CType(sender.Image, Bitmap)
        ifrRetouch.ShowDialog(Me)

        ' A Nothing result leaves the picture, buttons and flags as they were. A result replaces
        ' the image, shows the enabled delete icon for the matching box, marks the form modified
        ' and enables that tab's save button.
        If ifrRetouch.ImageFile IsNot Nothing Then
            sender.Image = ifrRetouch.ImageFile
            If sender.Equals(picPhoto1) Then
                btnPhoto1Del.Image = My.Resources.削除_Enable
            ElseIf sender.Equals(picPhoto2) Then
                btnPhoto2Del.Image = My.Resources.削除_Enable
            End If

            m_blnModify = True

            Dim intIndex As Integer = GetTabIndex(sender)
            ' GetTabIndex returns -1 when no tab applies, and then no save button is enabled.
            If intIndex > -1 Then
                AllowSaveButton(intIndex)
            End If

        End If
        ' The dialog is disposed whether or not an image came back.
        ifrRetouch.Dispose()
        ifrRetouch = Nothing


    End Sub

    ''' <summary>
    ''' Clearing the picture only changes the form. The JPEG on disk is deleted later, when
    ''' RegCustomer2 finds the box empty.
    ''' </summary>
    Private Sub btnPhoto1Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto1Del.Click
        picPhoto1.Image = Nothing
        btnPhoto1Del.Image = My.Resources.削除_Disable
        m_blnModify = True

        Dim intIndex As Integer = GetTabIndex(sender)
        If intIndex > -1 Then
            AllowSaveButton(intIndex)
        End If

    End Sub

    Private Sub btnPhoto2Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto2Del.Click
        picPhoto2.Image = Nothing
        btnPhoto2Del.Image = My.Resources.削除_Disable
        m_blnModify = True

        Dim intIndex As Integer = GetTabIndex(sender)
        If intIndex > -1 Then
            AllowSaveButton(intIndex)
        End If

    End Sub

    ''' <summary>
    ''' The hand cursor shows the picture can be clicked to open the retouch dialog; MouseLeave
    ''' restores the default cursor.
    ''' </summary>
    Private Sub picPhoto_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPhoto1.MouseEnter, picPhoto2.MouseEnter

        If TypeOf sender Is PictureBox Then
            CType(sender, PictureBox).Cursor = Cursors.Hand
        End If

    End Sub

    Private Sub picPhoto_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles picPhoto1.MouseLeave, picPhoto2.MouseLeave
        If TypeOf sender Is PictureBox Then

            CType(sender, PictureBox).Cursor = Cursors.Default
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Used before leaving the name master. With no pending edits it returns OK at once. Otherwise
    ''' it saves; on success it clears the grid columns and disables the save button. An
    ''' ApplicationException from MasterSave is shown to the user and turned into Cancel so the
    ''' caller can stay, while other exceptions propagate.
    ''' </summary>
    Private Function ConfirmReg8() As DialogResult
        If btnMasterSave.Enabled Then
            Try
                MasterSave()
                dgvNameList.Columns.Clear()
                btnMasterSave.Enabled = False
                Return DialogResult.OK
            Catch ex As ApplicationException
                MessageBox_Rhythm.Show(ex.Message, _
                        Rhythm.Shared.EnumDef.MessageBoxIconMode.OK_DefaultInformation)
                Return DialogResult.Cancel
            End Try
        Else
            Return DialogResult.OK
        End If
    End Function

    ''' <summary>
    ''' Asks before exiting when master edits are pending and saves on Yes or OK. The caller gets
    ''' the user's answer back to tell No from Cancel. Unlike ConfirmReg8, exceptions from
    ''' MasterSave are not caught here.
    ''' </summary>
    Private Function ConfirmFinalReg8() As DialogResult
        If Not btnMasterSave.Enabled Then
            Return DialogResult.OK
        End If
        '-- 登録の確認
        Dim dlgResult As DialogResult = _
            MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.ExitSave)

        If dlgResult = DialogResult.Yes OrElse dlgResult = DialogResult.OK Then
            Me.MasterSave()
        End If
        Return dlgResult
    End Function

#End Region

#Region "Domain" ''コントロールでイベントを行ったり
    ''' <summary>
    ''' 生年月日の処理
    ''' </summary>
    Private Sub cboOwnerBirthday_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboOwnerBirthday_Year.Leave, _
            cboOwnerBirthday_Month.Leave, _
            cboOwnerBirthday_Day.Leave

        '-- 別の項目をクリックしているか
        If Me.ActiveControl.Equals(cboOwnerBirthday_Year) OrElse _
           Me.ActiveControl.Equals(cboOwnerBirthday_Month) OrElse _
           Me.ActiveControl.Equals(cboOwnerBirthday_Day) Then
            ' When focus only moved among the three birthday combos, the date is not checked yet,
            ' so a partly entered date is not rejected.
            Exit Sub
        End If

        '-- 日付チェック
        Try
            ' On a failed check, focus returns to the day combo before the exception is rethrown
            ' to the caller.
            CheckBirthday(cboOwnerBirthday_Year.Text, cboOwnerBirthday_Month.Text, cboOwnerBirthday_Day.Text)
        Catch ex As Exception
            cboOwnerBirthday_Day.Focus()
            Throw
        End Try
    End Sub

    Private Sub cboOwnerBirthday_Year_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboOwnerBirthday_Year.SelectedIndexChanged, _
            cboOwnerBirthday_Month.SelectedIndexChanged, _
            cboOwnerBirthday_Day.SelectedIndexChanged

        ' A new adapter is created for each change, and the Control table row "OwnerBirthday" is
        ' updated directly instead of a DataTable.
        Try
            Dim objControlTableAdapter As New RhythmDBDataSetTableAdapters.ControlTableAdapter
            '-- 日付チェック
            If CheckBirthday(cboOwnerBirthday_Year.Text, cboOwnerBirthday_Month.Text, cboOwnerBirthday_Day.Text) Then
                '-- 日付型へ
                Dim dtmDate As New Date(CInt(cboOwnerBirthday_Year.Text), _
                                        CInt(cboOwnerBirthday_Month.Text), _
                                        CInt(cboOwnerBirthday_Day.Text))
                '-- yyyyMMdd型で保存
                objControlTableAdapter.UpdateQuery(dtmDate.ToString("yyyyMMdd"), "OwnerBirthday")
            Else
                ' A date that does not pass CheckBirthday is stored as Nothing for
                ' "OwnerBirthday". An ApplicationException raised in the block is dropped, so no
                ' write happens for that change.
                objControlTableAdapter.UpdateQuery(Nothing, "OwnerBirthday")
            End If

        Catch ex As ApplicationException
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Private Sub txtOwnerName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtOwnerName.LostFocus, txtOwnerKana.LostFocus, txtOwnerZipCode.LostFocus, _
    cboOwnerAddress1.LostFocus, txtOwnerAddress2.LostFocus, txtOwnerAddress3.LostFocus, _
    txtOwnerTel.LostFocus, txtOwnerCellularPhone.LostFocus, txtOwnerMail.LostFocus, _
    txtOwnerURL.LostFocus

        ' Each owner control writes to its own key in the Control table as soon as it loses focus;
        ' there is no separate save step for owner data.
        Dim objControlTableAdapter As New RhythmDBDataSetTableAdapters.ControlTableAdapter

        Select Case True
            Case sender.Equals(txtOwnerName)
                '-- オーナー名
                If txtOwnerName.Modified Then
                    objControlTableAdapter.UpdateQuery(txtOwnerName.Text, "OwnerName")
                End If
            Case sender.Equals(txtOwnerKana)
                '-- オーナーカナ
                If txtOwnerKana.Modified Then
                    objControlTableAdapter.UpdateQuery(txtOwnerKana.Text, "OwnerKana")
                End If
            ' The zip code and the prefecture combo are written on every focus loss. The other
            ' fields are written only when their Modified flag is set.
            Case sender.Equals(txtOwnerZipCode)
                '-- 郵便番号
                objControlTableAdapter.UpdateQuery(txtOwnerZipCode.Text, "OwnerZipCode")
            Case sender.Equals(cboOwnerAddress1)
                '-- 都道府県
                objControlTableAdapter.UpdateQuery(cboOwnerAddress1.Text, "OwnerAddress1")
            Case sender.Equals(txtOwnerAddress2)
                '-- 住所
                If txtOwnerAddress2.Modified Then
                    Call objControlTableAdapter.UpdateQuery(txtOwnerAddress2.Text, "OwnerAddress2")
                End If
            Case sender.Equals(txtOwnerAddress3)
                '-- 住所２
                If txtOwnerAddress3.Modified Then
                    Call objControlTableAdapter.UpdateQuery(txtOwnerAddress3.Text, "OwnerAddress3")
                End If
            Case sender.Equals(txtOwnerTel)
                '-- オーナーTEL
                If txtOwnerTel.Modified Then
                    Call objControlTableAdapter.UpdateQuery(txtOwnerTel.Text, "OwnerTelNo")
                End If
            Case sender.Equals(txtOwnerCellularPhone)
                '-- 携帯No
                If txtOwnerCellularPhone.Modified Then
                    Call objControlTableAdapter.UpdateQuery(txtOwnerCellularPhone.Text, "OwnerKeitaiNo")
                End If
            Case sender.Equals(txtOwnerMail)
                '-- オーナーMAIL
                If txtOwnerMail.Modified Then
                    Call objControlTableAdapter.UpdateQuery(txtOwnerMail.Text, "OwnerMailAddress1")
                End If
            Case sender.Equals(txtOwnerURL)
                '-- オーナーURL
                If txtOwnerURL.Modified Then
                    Call objControlTableAdapter.UpdateQuery(txtOwnerURL.Text, "OwnerURL")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' If a zip code is present and the address is empty, the address is looked up from the zip. If
    ''' the zip is empty but an address or prefecture is present, the search dialog is opened
    ''' instead. With both zip and address filled, or with all fields empty, nothing happens.
    ''' </summary>
    Private Sub btnSearch_OwnerZipCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSearch_OwnerZipCode.Click
        '-- すでに郵便番号が入っている場合
        '    都道府県・住所１（入ってない場合）を入力する。
        If Not String.IsNullOrEmpty(txtOwnerZipCode.Text) AndAlso _
            String.IsNullOrEmpty(txtOwnerAddress2.Text) Then
            '''' <summary>郵便番号検索</summary>
            Dim objAddresses As Address
            ' Hyphens are removed before the lookup, so "123-4567" is passed as "1234567". A
            ' Nothing result leaves the fields unchanged.
            objAddresses = ConvertZipToAddress(Replace(Me.txtOwnerZipCode.Text, "-", ""))
            If Not objAddresses Is Nothing Then
                Me.cboOwnerAddress1.Text = objAddresses.Todofuken
                Me.txtOwnerAddress2.Text = objAddresses.AddressLine
                ' Setting Modified makes a later LostFocus on the address box write it again, just
                ' like a typed edit.
                Me.txtOwnerAddress2.Modified = True
                '-- Controlテーブルに書込み
                Dim objControlTableAdapter As New RhythmDBDataSetTableAdapters.ControlTableAdapter
                Call objControlTableAdapter.UpdateQuery(Me.cboOwnerAddress1.Text, "OwnerAddress1")
                Call objControlTableAdapter.UpdateQuery(Me.txtOwnerAddress2.Text, "OwnerAddress2")
            End If

        ElseIf Not String.IsNullOrEmpty(txtOwnerAddress2.Text) OrElse _
               Not String.IsNullOrEmpty(cboOwnerAddress1.Text) Then
            '-- 住所２にデータがあるが、郵便番号がない場合
            If String.IsNullOrEmpty(txtOwnerZipCode.Text) Then
                '''' <summary>郵便番号検索ダイアログ表示</summary>
                Dim dlgZipSearch As New frmZipSearch
                ' The dialog is prefilled with the current prefecture and address. Only an OK
                ' result copies its three values back and writes them to the Control table.
                dlgZipSearch.Owner = Me
                dlgZipSearch.Pref = Me.cboOwnerAddress1.Text
                dlgZipSearch.Address = Me.txtOwnerAddress2.Text

                If dlgZipSearch.ShowDialog = DialogResult.OK Then
                    Me.txtOwnerZipCode.Text = dlgZipSearch.ZipCode
                    Me.txtOwnerAddress2.Text = dlgZipSearch.Address
                    Me.cboOwnerAddress1.Text = dlgZipSearch.Pref
                    Dim objControlTableAdapter As New RhythmDBDataSetTableAdapters.ControlTableAdapter
                    Call objControlTableAdapter.UpdateQuery(Me.txtOwnerZipCode.Text, "OwnerZipCode")
                    Call objControlTableAdapter.UpdateQuery(Me.cboOwnerAddress1.Text, "OwnerAddress1")
                    Call objControlTableAdapter.UpdateQuery(Me.txtOwnerAddress2.Text, "OwnerAddress2")
                End If
            End If
        End If
    End Sub

#End Region

#Region "DispSettings"
    ''' <summary>
    ''' Fills the owner controls from the Control table. Column 0 of each row is the key and the
    ''' "value" column holds the setting; keys not listed below are ignored.
    ''' </summary>
    Private Sub DispSettings()

        Dim objControlTableAdapter As New RhythmDBDataSetTableAdapters.ControlTableAdapter

        '-- Controlテーブルに存在するデータを取得
        Call objControlTableAdapter.Fill(m_dtControl)

        For intCnt As Integer = 0 To m_dtControl.Rows.Count - 1
            ' Rows with a null value are skipped. A null "ProductID_DB" also sets m_blnTestUse.
            If m_dtControl.Rows(intCnt).Item("value") Is DBNull.Value Then
                If m_dtControl.Rows(intCnt).Item(0) = "ProductID_DB" Then
                    m_blnTestUse = True
                End If
                Continue For
            End If
            Select Case m_dtControl.Rows(intCnt).Item(0)
                Case "OwnerName"
                    '-- オーナー
                    txtOwnerName.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerKana"
                    '-- オーナーカナ
                    txtOwnerKana.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerBirthday"
                    '-- 生年月日
                    RemoveHandler cboOwnerBirthday_Year.SelectedIndexChanged, AddressOf cboOwnerBirthday_Year_SelectedIndexChanged
                    RemoveHandler cboOwnerBirthday_Month.SelectedIndexChanged, AddressOf cboOwnerBirthday_Year_SelectedIndexChanged
                    RemoveHandler cboOwnerBirthday_Day.SelectedIndexChanged, AddressOf cboOwnerBirthday_Year_SelectedIndexChanged

                    ' The stored value is read as yyyyMMdd, and Integer.Parse removes leading
                    ' zeros. For example, "19850704" gives year "1985", month "7" and day "4".
                    cboOwnerBirthday_Year.Text = CStr(Integer.Parse(Strings.Left(CType(m_dtControl.Rows(intCnt).Item("value"), String), 4)))
                    cboOwnerBirthday_Month.Text = CStr(Integer.Parse(Mid(CType(m_dtControl.Rows(intCnt).Item("value"), String), 5, 2)))
                    cboOwnerBirthday_Day.Text = CStr(Integer.Parse(Mid(CType(m_dtControl.Rows(intCnt).Item("value"), String), 7, 2)))

                    AddHandler cboOwnerBirthday_Year.SelectedIndexChanged, AddressOf cboOwnerBirthday_Year_SelectedIndexChanged
                    AddHandler cboOwnerBirthday_Month.SelectedIndexChanged, AddressOf cboOwnerBirthday_Year_SelectedIndexChanged
                    AddHandler cboOwnerBirthday_Day.SelectedIndexChanged, AddressOf cboOwnerBirthday_Year_SelectedIndexChanged
                Case "OwnerZipCode"
                    '-- 郵便番号
                    txtOwnerZipCode.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerAddress1"
                    '-- 都道府県
                    cboOwnerAddress1.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerAddress2"
                    '-- 住所１
                    txtOwnerAddress2.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerAddress3"
                    '-- 住所２
                    txtOwnerAddress3.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerTelNo"
                    '-- TEL
                    txtOwnerTel.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerKeitaiNo"
                    '-- 携帯
                    txtOwnerCellularPhone.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerMailAddress1"
                    '-- MAIL
                    txtOwnerMail.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "OwnerURL"
                    'URL
                    txtOwnerURL.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
                Case "ProductID_DB"
                    '-- IDm
                    txtProductID.Text = CType(m_dtControl.Rows(intCnt).Item("value"), String)
            End Select
        Next

    End Sub

#End Region

#Region "名称マスタ"

#Region "EventHandler"
    '-------------- EventHandler ----------------

    ''' <summary>
    ''' 項目ボタンの処理
    ''' </summary>
    Private Sub btnSelectOccupation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSelectOccupation.Click, _
                btnSelectCondition.Click, _
                btnSelectMedia.Click

        ''名称マスタ登録中ならば登録
        If btnMasterSave.Enabled Then
            ' Any pending master edits are saved before the grid is switched to another list.
            MasterSave()
        End If

        ' Every button in the group goes back to transparent; the chosen one is turned red below
        ' to mark the active list.
        For Each ctlControl As Control In ugbNameSettings.Controls
            If TypeOf ctlControl Is Button Then
                ctlControl.BackColor = Color.Transparent
            End If
        Next

        Dim nameSettingTableAdapter As New RhythmDBDataSetTableAdapters.NameSettingTableAdapter
        Dim dtName As New NameSettingDataTable

        ' RowValidating is detached while the columns are cleared, so dropping the old columns
        ' does not validate rows that no longer apply.
        RemoveHandler dgvNameList.RowValidating, AddressOf dgvNameList_RowValidating

        dgvNameList.Columns.Clear()

        AddHandler dgvNameList.RowValidating, AddressOf dgvNameList_RowValidating

        dgvNameList.AllowUserToAddRows = True
        dgvNameList.AutoGenerateColumns = False

        cboItemSelect.Visible = False

        Select Case True
            Case sender.Equals(btnSelectOccupation)
                ' NameDiv 1, 2 and 3 choose the occupation, media and condition lists. The grid's
                ' Tag records which list is shown for later handlers.
                nameSettingTableAdapter.FillByNameDiv(dtName, CByte(1))
                dgvNameList.Tag = Rhythm.Shared.EnumDef.DispStatus.Occupation
                btnSelectOccupation.BackColor = Color.Red
            Case sender.Equals(btnSelectMedia)
                nameSettingTableAdapter.FillByNameDiv(dtName, CByte(2))
                dgvNameList.Tag = Rhythm.Shared.EnumDef.DispStatus.Media
                btnSelectMedia.BackColor = Color.Red
            Case sender.Equals(btnSelectCondition)
                nameSettingTableAdapter.FillByNameDiv(dtName, CByte(3))
                dgvNameList.Tag = Rhythm.Shared.EnumDef.DispStatus.Condition
                btnSelectCondition.BackColor = Color.Red
        End Select

        dgvNameList.DataSource = dtName

        dgvNameList_Init(EnumDef.DispStatus.Occupation)
        ' A list shown full offers no new row: the size rule, which RowValidating applies on leaving
        ' a row where the grid raises it (Mono's does not), runs as the list is shown.
        dgvNameList_RowValidating(dgvNameList, New DataGridViewCellCancelEventArgs(0, 0))

        ' A freshly loaded list has no unsaved changes, so the save button starts disabled until
        ' an edit enables it.
        dgvNameList.EditMode = DataGridViewEditMode.EditOnEnter

        btnMasterSave.Enabled = False

    End Sub

    ''' <summary>
    ''' アンケート項目
    ''' </summary>
    Private Sub btnSelectEnqueteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSelectEnqueteItem.Click

        ''名称マスタ登録中ならば登録
        If btnMasterSave.Enabled Then
            MasterSave()
        End If

        For Each ctlControl As Control In ugbNameSettings.Controls
            If TypeOf ctlControl Is Button Then
                ctlControl.BackColor = Color.Transparent
            End If
        Next

        Dim nameSettingTableAdapter As New RhythmDBDataSetTableAdapters.NameSettingTableAdapter
        Dim dtName As New NameSettingDataTable

        RemoveHandler dgvNameList.RowValidating, AddressOf dgvNameList_RowValidating

        dgvNameList.Columns.Clear()

        AddHandler dgvNameList.RowValidating, AddressOf dgvNameList_RowValidating

        ' The enquete item list, NameDiv 20, is fixed in size: rows can be edited but not added.
        dgvNameList.AllowUserToAddRows = False
        dgvNameList.AutoGenerateColumns = False

        cboItemSelect.Visible = False


        nameSettingTableAdapter.FillByNameDiv(dtName, CByte(20))
        dgvNameList.Tag = Rhythm.Shared.EnumDef.DispStatus.EnqueteItem
        btnSelectEnqueteItem.BackColor = Color.Red

        dgvNameList.DataSource = dtName

        dgvNameList_Init(EnumDef.DispStatus.EnqueteItem)

        dgvNameList.EditMode = DataGridViewEditMode.EditOnEnter

        btnMasterSave.Enabled = False

    End Sub

    ''' <summary>
    ''' アンケート質問項目（詳細）
    ''' </summary>
    Private Sub btnSelectEnqueteDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnSelectEnqueteDetail.Click

        ''名称マスタ登録中ならば登録
        If btnMasterSave.Enabled Then
            MasterSave()
        End If

        btnMasterSave.Enabled = False

        For Each ctlControl As Control In ugbNameSettings.Controls
            If TypeOf ctlControl Is Button Then
                ctlControl.BackColor = Color.Transparent
            End If
        Next


        btnSelectEnqueteDetail.BackColor = Color.Red

        Dim nameSettingTableAdapter As New RhythmDBDataSetTableAdapters.NameSettingTableAdapter
        Dim dtName As New NameSettingDataTable

        ' The NameDiv 20 enquete items become the choices in cboItemSelect. The grid is not
        ' reloaded here; picking an item in cboItemSelect drives what comes next.
        nameSettingTableAdapter.FillByNameDiv(dtName, CByte(20))

        dgvNameList.Tag = EnumDef.NameDiv.EnqueteDetail
        cboItemSelect.DataSource = Nothing
        ' SelectedIndexChanged is detached while the combo is rebound, so the binding changes do
        ' not run the item handler.
        RemoveHandler cboItemSelect.SelectedIndexChanged, AddressOf cboItemSelect_SelectedIndexChanged
        cboItemSelect.Items.Clear()
        cboItemSelect.DataSource = dtName
        cboItemSelect.DisplayMember = "NameStr"
        cboItemSelect.ValueMember = "NameID"
        AddHandler cboItemSelect.SelectedIndexChanged, AddressOf cboItemSelect_SelectedIndexChanged
        ' The handler is attached again before the index is set to -1, which leaves no item chosen
        ' and puts focus on the combo for the user to pick one.
        cboItemSelect.SelectedIndex = -1
        cboItemSelect.Visible = True
        cboItemSelect.Focus()

    End Sub

#End Region
#End Region

#End Region


#End Region

#End Region

End Class
