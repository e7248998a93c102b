' Runs the customer tab of the main form and compacts the database file. DisplayCustomer1 and
' ClearCustomer1 move data between one typed Customer row and the controls. RegCustomer checks the
' controls and writes them back into the single row kept in m_dtEditCustomer, then saves it
' through m_adpCustomer. Its Check helpers throw ApplicationException with the message for the
' user, and the callers catch it and show it with MessageBox_Rhythm. m_blnModify marks unsaved
' edits, and ConfirmReg1 and ConfirmFinalReg1 ask whether to save them before they are lost. The
' customer number box offers the next number and rejects duplicates by querying the database
' directly.
Imports ObdeVia.RhythmDB.DataPath
Imports ObdeVia.RhythmDB.Common
Imports System.Data.OleDb
Imports System.Web
Imports System.Net.Mail

Imports ObdeVia.Rhythm.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "メンバー変数"

    ' SRvNo.12 追加 20091901 To

    ' SRvNo.12 追加 20091901 Be

#End Region '"メンバー変数"

#Region "データベースメインテナンス"
    ''' <summary>
    ''' Compacts the file from DataPath.GetDataBaseFilePath in two steps: Jet writes a compacted
    ''' copy next to it, then that copy is copied over the original. For example, "X.mdb" is
    ''' compacted into "X.mdb.tmp", which then replaces "X.mdb". Any exception removes the partial
    ''' copy and is rethrown to the caller.
    ''' </summary>
    Private Sub DoCompactDB()
        Dim jetEngine As New JRO.JetEngineClass
        ' パスワード
        Dim STRPRE As String
        Dim STRPOSPASS As String
        Dim STRPOSPASS2 As String
        Dim DATAFILEPATH As String = DataPath.GetDataBaseFilePath
        Dim tmpFilePath As String = DATAFILEPATH & ".tmp"
        STRPRE = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source="
        ' The source and destination connection strings share this prefix and suffix and differ
        ' only in Data Source.
        STRPOSPASS = ";" & "Jet OLEDB:Database Password=<DB_PASSWORD>;"

        ' 一時ファイル影があれば削除
        System.IO.File.Delete(tmpFilePath)

        '接続文字列の設定 
        STRPOSPASS2 = STRPRE & DATAFILEPATH & STRPOSPASS
        ' The destination points at the temporary file. CompactDatabase will not write over an
        ' existing destination, which is why any leftover temp file is deleted first.
        Dim STRPOSPASS4 As String = STRPRE & tmpFilePath & STRPOSPASS
        Try
            jetEngine.CompactDatabase(STRPOSPASS2, STRPOSPASS4)

            ' Overwrite is True, so the compacted copy replaces the live file in place. The temp
            ' file is removed only after the copy succeeds.
            System.IO.File.Copy(tmpFilePath, DATAFILEPATH, True)
            System.IO.File.Delete(tmpFilePath)
        Catch ex As Exception
            ' A failure can happen before or after the temp file is created, so its existence is
            ' checked before cleanup. The bare Throw keeps the original exception and its stack.
            If System.IO.File.Exists(tmpFilePath) Then
                System.IO.File.Delete(tmpFilePath)
            End If
            Throw
        Finally
            ' Releases the JRO COM object at once on both success and failure, instead of waiting
            ' for garbage collection.
            System.Runtime.InteropServices.Marshal.ReleaseComObject(jetEngine)
        End Try
    End Sub
#End Region '"データベースメインテナンス"

    ' SRvNo.12 追加 20091901 To

    Private Sub ClearCustomer1()
        ' Saves the current suppression flag and sets it True while the controls are reset. It is
        ' restored to the saved value rather than to False, so a caller that had already set it
        ' keeps its setting.
        Dim m_blnModifyOld As Boolean = m_blnNoModifyEvent
        m_blnNoModifyEvent = True

        txtMemberNo1.Text = ""
        txtMemberName1.Text = ""
        txtMemberKana1.Text = ""
        cboBirthday_Year.Text = ""
        cboBirthday_Month.Text = ""
        cboBirthday_Day.Text = ""
        txtAge.Text = ""
        ' SelectedIndex -1 leaves the combo with no selection. RegCustomer then sees SelectedValue
        ' as Nothing and does not write that column.
        cboSex.SelectedIndex = -1
        cboBloodType.SelectedIndex = -1
        cboHoroscope.SelectedIndex = -1
        txtZipCode.Text = ""
        cboAddress1.SelectedIndex = -1
        txtAddress2.Text = ""
        txtAddress3.Text = ""
        txtTel.Text = ""
        txtFax.Text = ""
        txtCellularPhone.Text = ""
        txtPCMail.Text = ""
        txtSubMail.Text = ""
        cboStatus1.SelectedIndex = -1
        btnSearch_ZipCode.Enabled = False
        cboOccupation.SelectedIndex = -1
        txtOfficeName.Text = ""
        txtOfficeZipCode.Text = ""
        cboOfficeAddress1.SelectedIndex = -1
        txtOfficeAddress2.Text = ""
        txtOfficeAddress3.Text = ""
        txtPost.Text = ""
        txtPosition.Text = ""
        txtOfficeTel.Text = ""
        txtOfficeFax.Text = ""
        ' The URL box is reset to the scheme prefix, not to empty. RegCustomer stores it only if
        ' the user edits the box afterwards.
        txtURL.Text = "http://"
        txtRemarks.Text = ""
        btnSearch_OfficeZipCode.Enabled = False

        ' Save stays disabled after a clear, until something marks the form as changed.
        btnTab1Save.Enabled = False

        m_blnNoModifyEvent = m_blnModifyOld
    End Sub

    ''' <summary>
    ''' Copies row 0 of the given table into the controls, so the table must hold at least one row.
    ''' A column that is DBNull is skipped, so that control keeps whatever it showed before; it must
    ''' be cleared first to appear empty. Setting Text in code resets a TextBox's Modified flag, so
    ''' the values loaded here are not treated as edits by RegCustomer.
    ''' </summary>
    Private Sub DisplayCustomer1(ByVal dtCustomer As RhythmDBDataSet.CustomerDataTable)

        If dtCustomer.Rows(0)("CustomerName") IsNot DBNull.Value Then
            txtMemberName1.Text = dtCustomer.Rows(0)("CustomerName")
        End If

        If dtCustomer.Rows(0)("CustomerKana") IsNot DBNull.Value Then
            txtMemberKana1.Text = dtCustomer.Rows(0)("CustomerKana")
        End If

        If dtCustomer.Rows(0)("CustomerNo") IsNot DBNull.Value Then
            txtMemberNo1.Text = dtCustomer.Rows(0)("CustomerNo")
        End If

        ' Birthday is read as an eight-character yyyymmdd string. "19850307" gives year "1985",
        ' and Integer.Parse drops the leading zeros to give month "3" and day "7". DispAge then
        ' recomputes the age box from the three combos.
        If dtCustomer.Rows(0)("Birthday") IsNot DBNull.Value Then
            cboBirthday_Year.Text = Integer.Parse(Microsoft.VisualBasic.Left(dtCustomer.Rows(0)("Birthday"), 4))
            cboBirthday_Month.Text = Integer.Parse(Microsoft.VisualBasic.Mid(dtCustomer.Rows(0)("Birthday"), 5, 2))
            cboBirthday_Day.Text = Integer.Parse(Microsoft.VisualBasic.Mid(dtCustomer.Rows(0)("Birthday"), 7, 2))
            DispAge()
        End If

        If dtCustomer.Rows(0)("Sex") IsNot DBNull.Value Then
            ' CByte makes the assigned value a Byte, so SelectedValue is compared against the
            ' combo's item values as a Byte.
            cboSex.SelectedValue = CByte(dtCustomer.Rows(0)("Sex"))
        End If

        If dtCustomer.Rows(0)("BloodType") IsNot DBNull.Value Then
            cboBloodType.SelectedValue = CByte(dtCustomer.Rows(0)("BloodType"))
        End If

        If dtCustomer.Rows(0)("Horoscope") IsNot DBNull.Value Then
            cboHoroscope.SelectedValue = CByte(dtCustomer.Rows(0)("Horoscope"))
        End If

        If dtCustomer.Rows(0)("ZipCode") IsNot DBNull.Value Then
            txtZipCode.Text = dtCustomer.Rows(0)("ZipCode")
        End If

        If dtCustomer.Rows(0)("Address1") IsNot DBNull.Value Then
            ' Prefecture combos are restored by their text, not by SelectedValue, so the stored
            ' name must match an item's text exactly.
            cboAddress1.Text = dtCustomer.Rows(0)("Address1")
        End If

        If dtCustomer.Rows(0)("Address2") IsNot DBNull.Value Then
            txtAddress2.Text = dtCustomer.Rows(0)("Address2")
        End If

        If dtCustomer.Rows(0)("Address3") IsNot DBNull.Value Then
            txtAddress3.Text = dtCustomer.Rows(0)("Address3")
        End If

        If dtCustomer.Rows(0)("TelNo") IsNot DBNull.Value Then
            txtTel.Text = dtCustomer.Rows(0)("TelNo")
        End If

        If dtCustomer.Rows(0)("FaxNo") IsNot DBNull.Value Then
            txtFax.Text = dtCustomer.Rows(0)("FaxNo")
        End If

        If dtCustomer.Rows(0)("KeitaiNo") IsNot DBNull.Value Then
            txtCellularPhone.Text = dtCustomer.Rows(0)("KeitaiNo")
        End If

        If dtCustomer.Rows(0)("MailAddress1") IsNot DBNull.Value Then
            txtPCMail.Text = dtCustomer.Rows(0)("MailAddress1")
        End If

        If dtCustomer.Rows(0)("MailAddress2") IsNot DBNull.Value Then
            txtSubMail.Text = dtCustomer.Rows(0)("MailAddress2")
        End If

        If dtCustomer.Rows(0)("Condition") IsNot DBNull.Value Then
            cboStatus1.SelectedValue = CByte(dtCustomer.Rows(0)("Condition"))
        End If

        If dtCustomer.Rows(0)("Occupation") IsNot DBNull.Value Then
            cboOccupation.SelectedValue = CByte(dtCustomer.Rows(0)("Occupation"))
        End If

        If dtCustomer.Rows(0)("OfficeName") IsNot DBNull.Value Then
            txtOfficeName.Text = dtCustomer.Rows(0)("OfficeName")
        End If

        If dtCustomer.Rows(0)("OfficeZipCode") IsNot DBNull.Value Then
            txtOfficeZipCode.Text = dtCustomer.Rows(0)("OfficeZipCode")
        End If

        If dtCustomer.Rows(0)("OfficeAddress1") IsNot DBNull.Value Then
            cboOfficeAddress1.Text = dtCustomer.Rows(0)("OfficeAddress1")
        End If

        If dtCustomer.Rows(0)("OfficeAddress2") IsNot DBNull.Value Then
            txtOfficeAddress2.Text = dtCustomer.Rows(0)("OfficeAddress2")
        End If

        If dtCustomer.Rows(0)("OfficeAddress3") IsNot DBNull.Value Then
            txtOfficeAddress3.Text = dtCustomer.Rows(0)("OfficeAddress3")
        End If

        If dtCustomer.Rows(0)("OfficeSection") IsNot DBNull.Value Then
            txtPost.Text = dtCustomer.Rows(0)("OfficeSection")
        End If

        If dtCustomer.Rows(0)("OfficePost") IsNot DBNull.Value Then
            txtPosition.Text = dtCustomer.Rows(0)("OfficePost")
        End If

        If dtCustomer.Rows(0)("OfficeTelNo") IsNot DBNull.Value Then
            txtOfficeTel.Text = dtCustomer.Rows(0)("OfficeTelNo")
        End If

        If dtCustomer.Rows(0)("OfficeFaxNo") IsNot DBNull.Value Then
            txtOfficeFax.Text = dtCustomer.Rows(0)("OfficeFaxNo")
        End If

        If dtCustomer.Rows(0)("OfficeURL") IsNot DBNull.Value Then
            txtURL.Text = dtCustomer.Rows(0)("OfficeURL")
        End If

        If dtCustomer.Rows(0)("Remarks") IsNot DBNull.Value Then
            txtRemarks.Text = dtCustomer.Rows(0)("Remarks")
        End If

    End Sub

    ''' <summary>
    ''' ConfirmReg runs first, so pending edits are saved or discarded before the form is reset.
    ''' Cancel stops the new entry. The Enabled check comes after the prompt, so it sees the button
    ''' state as ConfirmReg left it.
    ''' </summary>
    Private Sub btnTab1NewEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTab1NewEntry.Click
        If ConfirmReg() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        If btnTab1NewEntry.Enabled = False Then
            Exit Sub
        End If

        ClearCustomer()

        CustomerNewMode(1)

        ' A fresh empty table makes the next RegCustomer add and insert a new row. It also makes
        ' txtMemberNo1_Validating count every existing customer when checking for a duplicate
        ' number.
        m_dtEditCustomer = New RhythmDBDataSet.CustomerDataTable

        txtMemberName1.Focus()
    End Sub

    Private Sub btnTab1Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTab1Save.Click

        ' Only Yes or OK goes on to save. Any other answer leaves the edits in place and unsaved.
        Dim dlgResult As DialogResult = MessageBox_Rhythm.Show(ObdeVia.Rhythm.Shared.EnumDef.MessageBoxTextMode.KakuninTouroku)
        If dlgResult <> Windows.Forms.DialogResult.Yes AndAlso _
                dlgResult <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Try
            ' The order matters. RegCustomer writes the row, and for a new customer CustomerID
            ' must be filled in during that save before ReferCustomer reads it from row 0.
            ' m_blnModify is cleared only after all three steps succeed. A validation error leaves
            ' it True and shows the message, and other exception types are not caught here.
            RegCustomer()
            InitializeMemberSearch()
            ReferCustomer(CInt(m_dtEditCustomer.Rows(0)("CustomerID")))
            m_blnModify = False
        Catch ae As ApplicationException
            MessageBox_Rhythm.Show(ae.Message, ObdeVia.Rhythm.Shared.EnumDef.MessageBoxIconMode.Err)
        End Try

    End Sub

    ''' <summary>
    ''' 更新チェック
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Private Function ConfirmReg1() As DialogResult

        ' With no unsaved edits, the method returns OK at once and shows no prompt.
        If m_blnModify Then
            Try
                Dim dlgResult As DialogResult

                ' Yes or OK saves and reloads, as the Save button does. No reverts the edits.
                ' Cancel matches no case, so m_blnModify stays True and Cancel is returned, which
                ' tells the caller to stop.
                dlgResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.KakuninHenkou)
                Select Case dlgResult
                    Case Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.OK
                        RegCustomer()
                        InitializeMemberSearch()
                        ReferCustomer(CInt(m_dtEditCustomer.Rows(0)("CustomerID")))
                        m_blnModify = False

                    Case Windows.Forms.DialogResult.No
                        ' A row with a positive CustomerID already exists in the database, so its
                        ' held values are shown again. Otherwise the row was never saved, and it
                        ' is dropped.
                        If m_dtEditCustomer.Rows.Count > 0 AndAlso _
                        m_dtEditCustomer.Rows(0)("CustomerID") IsNot DBNull.Value AndAlso _
                        m_dtEditCustomer.Rows(0)("CustomerID") IsNot Nothing AndAlso m_dtEditCustomer.Rows(0)("CustomerID") > 0 Then

                            DisplayCustomer(m_dtEditCustomer)

                        Else

                            ClearCustomer()
                            ' Removing the unsaved row makes the next RegCustomer add a new row
                            ' instead of updating this one.
                            m_dtEditCustomer.Rows.Clear()

                        End If
                        m_blnModify = False

                End Select
                Return dlgResult
            Catch ae As ApplicationException
                ' A validation failure during the save is reported as Cancel, so the caller
                ' abandons the action it was about to take.
                MessageBox_Rhythm.Show(ae.Message, ObdeVia.Rhythm.Shared.EnumDef.MessageBoxIconMode.Err)
                Return Windows.Forms.DialogResult.Cancel
            End Try
        Else
            Return Windows.Forms.DialogResult.OK
        End If

    End Function
    ''' <summary>
    ''' 更新最終チェック
    ''' </summary>
    ''' <returns>DialogResult</returns>
    Private Function ConfirmFinalReg1() As DialogResult

        ' With nothing modified, the method counts as a successful save without asking.
        If Not m_blnModify Then
            Return Windows.Forms.DialogResult.OK 'チェック不要による保存成功扱い
        End If

        Dim dlgResult As DialogResult

        ' Unlike ConfirmReg1, this method neither refreshes the display nor clears m_blnModify. It
        ' also does not catch RegCustomer's ApplicationException, so a validation error reaches
        ' the caller. No is returned without reverting the controls.
        dlgResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.KakuninHenkou)

        If dlgResult = Windows.Forms.DialogResult.Yes OrElse _
           dlgResult = Windows.Forms.DialogResult.OK Then
            '上書きする
            RegCustomer()
        End If
        Return dlgResult

    End Function
    ''' <summary>
    ''' 顧客登録
    ''' </summary>
    Private Sub RegCustomer()

        ' ApplicationException from the checks is rethrown unchanged, so callers receive the
        ' validation message.
        Try
            'データセット新規行追加
            Dim blnExistsInsertRow As Boolean = False
            Dim drCustomer As RhythmDBDataSet.CustomerRow
            ' An empty table means a new customer, so a row is added and Update will insert it.
            ' Otherwise row 0 is updated in place.
            If m_dtEditCustomer.Rows.Count = 0 Then
                drCustomer = CType(m_dtEditCustomer.NewRow, RhythmDBDataSet.CustomerRow)
                m_dtEditCustomer.Rows.Add(drCustomer)
                blnExistsInsertRow = True
            Else
                drCustomer = CType(m_dtEditCustomer.Rows(0), RhythmDBDataSet.CustomerRow)
            End If

            '顧客氏名：（顧客氏名は新規登録時及び更新時必ず入力が必要）
            If CheckCustomerName() Then
                ' CheckCustomerName throws if the name is blank, even when the box was not edited.
                ' It returns True only when the box was edited, so an unchanged name is not
                ' rewritten.
                drCustomer("CustomerName") = txtMemberName1.Text
            End If

            '顧客カナ：（顧客カナは新規登録時及び更新時必ず入力が必要）
            If CheckCustomerKana() Then
                drCustomer("CustomerKana") = Trim(txtMemberKana1.Text)
            End If

            '顧客№：（顧客№は新規登録時及び更新時必ず入力が必要）
            If CheckCustomerNo() Then
                ' CheckCustomerNo has already confirmed that the text parses as an Integer, so
                ' CInt receives a valid number.
                drCustomer("CustomerNo") = CInt(txtMemberNo1.Text)
            End If

            '生年月日：（生年月日は、未入力でも登録可能）
            If CheckBirthday(cboBirthday_Year.Text, cboBirthday_Month.Text, cboBirthday_Day.Text) Then
                ' CheckBirthday returns False only when all three parts are blank, and the stored
                ' birthday is then cleared with DBNull. A partial or impossible date throws before
                ' reaching this line.
                drCustomer("Birthday") = Utility.PartToStr8(cboBirthday_Year.Text, cboBirthday_Month.Text, cboBirthday_Day.Text)
            Else
                drCustomer("Birthday") = DBNull.Value
            End If

            '性別：（性別は未入力でも登録可能）
            If cboSex.SelectedValue IsNot Nothing Then
                ' Combo columns are written only when something is selected. Clearing a selection
                ' therefore leaves the stored value as it was.
                drCustomer("Sex") = cboSex.SelectedValue
            End If

            '血液型：（血液型は未入力でも登録可能）
            If cboBloodType.SelectedValue IsNot Nothing Then
                drCustomer("BloodType") = cboBloodType.SelectedValue
            End If

            '星座：（星座は未入力でも登録可能）
            If cboHoroscope.SelectedValue IsNot Nothing Then
                drCustomer("Horoscope") = cboHoroscope.SelectedValue
            End If

            '郵便番号：（郵便番号は未入力でも登録可能）
            If txtZipCode.Modified Then
                ' TextBox fields are written only when Modified is set, which happens when the
                ' user edits them. Unchanged boxes keep the stored value, and a new row leaves
                ' them at their defaults.
                drCustomer("ZipCode") = txtZipCode.Text
            End If

            '都道府県：（都道府県は未入力でも登録可能）
            If cboAddress1.Text <> "" Then
                ' Prefecture is written on every save, and an empty combo stores "" rather than
                ' keeping the old value.
                drCustomer("Address1") = cboAddress1.Text
            Else
                drCustomer("Address1") = ""
            End If

            '住所（市区町村）：（住所（市区町村）は未入力でも登録可能）
            If txtAddress2.Modified Then
                drCustomer("Address2") = txtAddress2.Text
            End If

            '住所（以降）：（住所（以降）は未入力でも登録可能）
            If txtAddress3.Modified Then
                drCustomer("Address3") = txtAddress3.Text
            End If
            '電話番号：（電話番号は未入力でも登録可能）
            If txtTel.Modified Then
                drCustomer("TelNo") = txtTel.Text
            End If
            'ＦＡＸ番号：（ＦＡＸ番号は未入力でも登録可能）
            If txtFax.Modified Then
                drCustomer("FaxNo") = txtFax.Text
            End If
            '携帯番号：（携帯番号は未入力でも登録可能）
            If txtCellularPhone.Modified Then
                drCustomer("KeitaiNo") = txtCellularPhone.Text
            End If
            'PC用メールアドレス：（PC用メールアドレスは未入力でも登録可能）
            If txtPCMail.Modified Then
                drCustomer("MailAddress1") = txtPCMail.Text
            End If
            '携帯用メールアドレス：（携帯用メールアドレスは未入力でも登録可能）
            If txtSubMail.Modified Then
                drCustomer("MailAddress2") = txtSubMail.Text
            End If
            '状態：（状態は未入力でも登録可能）
            If cboStatus1.SelectedValue IsNot Nothing Then
                drCustomer("Condition") = cboStatus1.SelectedValue
            End If
            '職業：（職業は未入力でも登録可能）
            If cboOccupation.SelectedValue IsNot Nothing Then
                drCustomer("Occupation") = cboOccupation.SelectedValue
            End If
            '勤務先：（勤務先は未入力でも登録可能）
            If txtOfficeName.Modified Then
                drCustomer("OfficeName") = txtOfficeName.Text
            End If
            '勤務先郵便番号：（勤務先郵便番号は未入力でも登録可能）
            If txtOfficeZipCode.Modified Then
                drCustomer("OfficeZipCode") = txtOfficeZipCode.Text
            End If
            '勤務先都道府県：（勤務先都道府県は未入力でも登録可能）
            If cboOfficeAddress1.Text <> "" Then
                drCustomer("OfficeAddress1") = cboOfficeAddress1.Text
            Else
                drCustomer("OfficeAddress1") = ""
            End If
            '勤務先住所（市区町村）：（勤務先住所（市区町村）は未入力でも登録可能）
            If txtOfficeAddress2.Modified Then
                drCustomer("OfficeAddress2") = txtOfficeAddress2.Text
            End If
            '勤務先住所（以降）：（勤務先住所（以降）は未入力でも登録可能）
            If txtOfficeAddress3.Modified Then
                drCustomer("OfficeAddress3") = txtOfficeAddress3.Text
            End If
            '勤務先部：（勤務先部は未入力でも登録可能）
            If txtPost.Modified Then
                drCustomer("OfficeSection") = txtPost.Text
            End If
            '勤務先役職：（勤務先役職は未入力でも登録可能）
            If txtPosition.Modified Then
                drCustomer("OfficePost") = txtPosition.Text
            End If
            '勤務先電話番号：（勤務先電話番号は未入力でも登録可能）
            If txtOfficeTel.Modified Then
                drCustomer("OfficeTelNo") = txtOfficeTel.Text
            End If
            '勤務先FAX番号：（勤務先FAX番号は未入力でも登録可能）
            If txtOfficeFax.Modified Then
                drCustomer("OfficeFaxNo") = txtOfficeFax.Text
            End If
            '勤務先URL：（勤務先URLは未入力でも登録可能）
            If txtURL.Modified Then
                'http://の補正
                If Not String.IsNullOrEmpty(txtURL.Text) Then
                    If txtURL.Text.Trim.IndexOf("http://") <> 0 AndAlso _
                        txtURL.Text.Trim.IndexOf("https://") <> 0 Then
                        txtURL.Text = "http://" & txtURL.Text
                    End If
                End If
                drCustomer("OfficeURL") = txtURL.Text
            End If
            '備考：（備考は未入力でも登録可能）
            'LF to CRLF
            If txtRemarks.Modified Then
                ' Line breaks are converted to CRLF before being stored.
                drCustomer("Remarks") = Utility.Lf_To_CrLf(txtRemarks.Text)
            End If

            ' Sends the single row as an INSERT or an UPDATE. After this, callers read CustomerID
            ' from row 0.
            m_adpCustomer.Update(m_dtEditCustomer)
        Catch ae As ApplicationException
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' 生年月日チェック
    ''' </summary>
    ''' <param name="strYear">生年</param>
    ''' <param name="strMonth">生月</param>
    ''' <param name="strDay">生日</param>
    ''' <returns>True：正常（生年月日入力あり）、False：正常（生年月日未入力）</returns>
    Private Function CheckBirthday(ByVal strYear As String, ByVal strMonth As String, ByVal strDay As String) As Boolean
        '年月日が未入力の場合
        If strYear = "" And strMonth = "" And strDay = "" Then
            ' False here means there is nothing to check, and RegCustomer stores DBNull for this
            ' result.
            Return False 'チェック不要による保存成功扱い
        End If
        '年、月、日、すべて入力されているか？
        If (strYear <> "") And (strMonth <> "") And (strDay <> "") Then
            '日付チェック
            Dim dtTemp As DateTime
            ' The parts are joined as "y/m/d" and parsed with the current culture. "2001", "2",
            ' "30" gives "2001/2/30", which fails TryParse and throws.
            Dim strTempDate As String = strYear & "/" & strMonth & "/" & strDay
            If Not DateTime.TryParse(strTempDate, dtTemp) Then
                Throw New ApplicationException("生年月日の入力が正しくありません。")
            End If
            Return True
        Else '入力された生年月日が不正な場合
            ' Reached when one or two parts are filled but not all three.
            Throw New ApplicationException("生年月日の入力が正しくありません。")
        End If

    End Function
    ''' <summary>
    ''' 顧客氏名チェック
    ''' </summary>
    ''' <returns>True：正常（更新が必要）、False：正常（更新は不要）</returns>
    Private Function CheckCustomerName() As Boolean

        '顧客氏名：（顧客氏名は新規登録時及び更新時必ず入力が必要）
        If txtMemberName1.Text = "" Then
            ' The name is required on every save, whether or not it was edited.
            Throw New ApplicationException("顧客氏名は必須です。")
        End If
        ' An unedited name is valid but not written, so the stored value is kept.
        If Not txtMemberName1.Modified Then
            Return False 'チェック不要（チェック正常扱い）
        End If
        Return True

    End Function
    ''' <summary>
    ''' 顧客カナチェック
    ''' </summary>
    ''' <returns>True：正常（更新が必要）、False：正常（更新は不要）</returns>
    Private Function CheckCustomerKana() As Boolean

        '顧客カナ：（顧客カナは新規登録時及び更新時必ず入力が必要）
        If txtMemberKana1.Text.Trim = "" Then
            ' The value is trimmed, so a kana made only of spaces is rejected.
            Throw New ApplicationException("顧客カナは必須です。")
        End If
        If Not txtMemberKana1.Modified Then
            Return False 'チェック不要（チェック正常扱い）
        End If
        Return True

    End Function
    ''' <summary>
    ''' 顧客№チェック
    ''' </summary>
    ''' <returns>True：正常（更新が必要）、False：正常（更新は不要）</returns>
    Private Function CheckCustomerNo() As Boolean

        '顧客№：（顧客№は新規登録時及び更新時必ず入力が必要）
        If txtMemberNo1.Text = "" Then
            Throw New ApplicationException("顧客№は必須です。")
        End If
        Dim intCustomerNo As Integer = 0
        ' TryParse rejects non-digits and values beyond the Integer range, such as "99999999999".
        If Not Integer.TryParse(txtMemberNo1.Text, intCustomerNo) Then
            Throw New ApplicationException("顧客№に正しい数値を入力してください。")
        End If
        ' Validity is checked before Modified, so a bad unedited number still blocks the save.
        If Not txtMemberNo1.Modified Then
            Return False 'チェック不要（チェック正常扱い）
        End If
        Return True
    End Function
    ''' <summary>
    ''' 顧客追加更新時データセット行更新後処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub CustomerAdapter_RowUpdated(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs)

        ' Only inserts need the generated key. Updates already carry their CustomerID.
        If e.StatementType = StatementType.Insert Then

            Dim da As OleDbDataAdapter = CType(sender, OleDbDataAdapter)
            ' @@IDENTITY gives the last autonumber created on this connection, so it must run on
            ' the adapter's own connection, here reached through UpdateCommand.
            Dim cm As New OleDbCommand("SELECT @@IDENTITY", da.UpdateCommand.Connection)
            ' Storing the key in the row lets btnTab1Save_Click and ConfirmReg1 pass it to
            ' ReferCustomer, and lets later saves update this row instead of inserting it again.
            e.Row("CustomerID") = CInt(cm.ExecuteScalar())
            e.Status = System.Data.UpdateStatus.SkipCurrentRow

        End If

    End Sub

#Region "新規登録時顧客№自動発行"
    ''' <summary>
    ''' When the user enters an empty number box, it is filled with the highest existing customer
    ''' number plus one.
    ''' </summary>
    Private Sub txtMemberNo1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMemberNo1.Enter
        If txtMemberNo1.Text = "" Then
            Dim cnnResourceDB As New OleDbConnection
            ' A separate connection is opened with the adapter's connection string and is closed
            ' right after the scalar is read.
            cnnResourceDB.ConnectionString = m_adpCustomer.Connection.ConnectionString
            Dim cmdResourceDB As New OleDbCommand
            cmdResourceDB.Connection = cnnResourceDB
            cmdResourceDB.CommandText = "SELECT Max(Customer.CustomerNo) AS MaxNo FROM(Customer) ORDER BY Max(Customer.CustomerNo) DESC"
            cnnResourceDB.Open()
            Dim objTemp As Object = cmdResourceDB.ExecuteScalar()
            cnnResourceDB.Close()
            ' Max returns DBNull when the table is empty, so numbering starts at 1. Otherwise, for
            ' example, a highest number of 120 gives "121".
            If objTemp Is DBNull.Value Then
                txtMemberNo1.Text = CStr(1)
            Else
                txtMemberNo1.Text = CStr(objTemp + 1)
            End If
            ' Setting Text in code resets Modified. It is forced back to True so that
            ' CheckCustomerNo reports a change and RegCustomer stores the number.
            txtMemberNo1.Modified = True
        End If
    End Sub
#End Region

    Private Sub txtMemberNo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMemberNo1.KeyPress
        'キー押下時の入力チェック
        Select Case e.KeyChar
            ' Only digits and Backspace are accepted; every other key is swallowed. Text that
            ' arrives other than by keystroke is still checked by CheckCustomerNo in Validating.
            Case "0"c To "9"c, ControlChars.Back 'OK
            Case Else
                e.Handled = True
                Exit Sub
        End Select
    End Sub

    Private Sub txtMemberNo1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMemberNo1.Validating
        Try
            ' An empty box passes here. The required-number rule is enforced later by RegCustomer.
            If txtMemberNo1.Text <> "" Then
                ' Throws for a non-numeric value before it is used as the query parameter.
                CheckCustomerNo()

                '顧客No重複チェック
                Dim cnnResourceDB As New OleDbConnection
                cnnResourceDB.ConnectionString = m_adpCustomer.Connection.ConnectionString
                Dim cmdResourceDB As New OleDbCommand
                cmdResourceDB.Connection = cnnResourceDB
                Dim strSql As String = "SELECT Count(Customer.CustomerNo) AS Cnt FROM Customer Where Customer.CustomerNo=?"
                ' OleDb parameters are positional, so CustomerNo must be added before CustomerID
                ' to match the order of the ? placeholders.
                cmdResourceDB.Parameters.AddWithValue("CustomerNo", Integer.Parse(txtMemberNo1.Text))
                ' When row 0 holds a saved customer, that customer's own record is excluded, so
                ' keeping its current number is not counted as a duplicate.
                If m_dtEditCustomer.Rows.Count > 0 AndAlso _
                   m_dtEditCustomer.Rows(0)("CustomerID") IsNot DBNull.Value AndAlso _
                   m_dtEditCustomer.Rows(0)("CustomerID") IsNot Nothing Then

                    'データセット行がある場合（更新時）は自身の顧客IDは除外してカウント
                    strSql &= " AND Customer.CustomerID<>?"
                    cmdResourceDB.Parameters.AddWithValue("CustomerID", m_dtEditCustomer.Rows(0)("CustomerID"))

                End If
                cmdResourceDB.CommandText = strSql
                cnnResourceDB.Open()
                Dim objTemp As Object = cmdResourceDB.ExecuteScalar()
                cnnResourceDB.Close()
                ' Any matching row means another customer already uses the number.
                If objTemp > 0 Then
                    Throw New ApplicationException("入力された顧客№は既に使用されています。")
                End If

            End If
        Catch ae As ApplicationException
            MessageBox_Rhythm.Show(ae.Message, ObdeVia.Rhythm.Shared.EnumDef.MessageBoxIconMode.Err)
            ' Cancelling keeps focus in the box, and selecting the text lets the user type over it
            ' directly.
            e.Cancel = True
            txtMemberNo1.SelectAll()
        End Try
    End Sub

#Region "生年月日、星座チェック"
    ''' <summary>
    ''' 生年月日チェック
    ''' </summary>
    ''' <param name="sender">イベント発生元オブジェクト</param>
    ''' <param name="e">イベントオブジェクト</param>
    Private Sub cboBirthday_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
                    cboBirthday_Day.Validating, _
                    cboBirthday_Year.Validating, _
                    cboBirthday_Month.Validating

        '年齢の表示
        DispAge()
        '星座の表示
        DispHoroscope()

    End Sub

    ''' <summary>
    ''' 年齢表示処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DispAge()
        '年、月、日、すべて入力されているか？
        If (cboBirthday_Year.Text <> "") And (cboBirthday_Month.Text <> "") And (cboBirthday_Day.Text <> "") Then

            '年月日のチェック
            Dim dtTemp As DateTime
            ' Builds the same "y/m/d" string that CheckBirthday uses. An invalid date only blanks
            ' the age here and raises no error, because this runs while the user is still editing.
            Dim strTempDate As String = cboBirthday_Year.Text & "/" & cboBirthday_Month.Text & "/" & cboBirthday_Day.Text

            ' Shows the age from Utility.CalcAge for a parsed date, for example for "1985/3/7".
            If DateTime.TryParse(strTempDate, dtTemp) Then
                '年齢表示
                txtAge.Text = Utility.CalcAge(dtTemp)
            Else
                txtAge.Text = ""
            End If
        Else
            ' With any part missing, the age box is cleared, so it never shows an age for a
            ' partial date.
            txtAge.Text = ""
        End If
    End Sub
#End Region
    ' SRvNo.12 追加 20091901 Be

End Class
