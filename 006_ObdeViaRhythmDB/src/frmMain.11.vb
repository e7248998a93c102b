' Implements several main-form button actions: restoring the data folder from a zip archive,
' replacing the ZipCode table from a Shift_JIS postal-code CSV, opening the customer delete and
' import dialogs, changing the stored password settings, and resetting and checking the
' data-extract conditions. The restore unpacks into the temp folder and test-opens the Jet
' database there before the live data directory is deleted and replaced. It then reloads the
' master lists, the member search, the settings display and the customer view. The customer
' actions share m_blnTestUse as a gate and m_dtEditCustomer for re-displaying the current
' customer. The password and ZipCode code reach the database through m_adpControl and the
' connection string of m_adpCustomer.
Imports ObdeVia.Rhythm.Shared

Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinEditors

Imports System.Text
Imports System.IO
Imports System.Data.OleDb

Imports ObdeVia.RhythmDB.RhythmDBDataSet

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " コントロールイベント "
    ''' <summary>
    ''' Runs only after the user confirms and picks a zip file. Extraction, validation and
    ''' replacement of the data directory all happen inside one Try, so any failure shows its
    ''' message and leaves the flow at the Finally block.
    ''' </summary>
    Private Sub btnDataRestore_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnDataRestore.Click

        Dim dlgResult As DialogResult = MessageBox_Rhythm.Show( _
            EnumDef.MessageBoxTextMode.DataRestore)

        If dlgResult <> Windows.Forms.DialogResult.Yes Then Return

        Dim dlgOpenFile As New OpenFileDialog()
        dlgOpenFile.FileName = ""
        dlgOpenFile.InitialDirectory = _
            Environment.GetFolderPath( _
                Environment.SpecialFolder.Personal)

        dlgOpenFile.Filter = _
            "圧縮ファイル(*.zip)|*.zip"
        dlgOpenFile.FilterIndex = 2
        dlgOpenFile.Title = "開くファイルを選択してください"
        dlgOpenFile.RestoreDirectory = True
        dlgOpenFile.CheckFileExists = True
        dlgOpenFile.CheckPathExists = True

        If dlgOpenFile.ShowDialog() <> DialogResult.OK Then Return

        Dim strOpenFileName As String = dlgOpenFile.FileName
        Dim strExtractTemporaryFolder As String = _
            System.IO.Path.GetTempPath()

        Dim progressDialog As New ProgressBarControl
        progressDialog.TopMost = False
        progressDialog.Value = 0
        progressDialog.Title &= " データの復元中"
        progressDialog.VisibleCancelButton = False
        progressDialog.Show(Me)
        progressDialog.VisibleScaleLavel = True

        ' Running total of bytes written across all entries. Together with dblAllLength it drives
        ' the percentage shown in the progress dialog.
        Dim dblNowPosition As Long = 0
        ' The archive is opened twice with FileShare.Read. This stream does the real extraction,
        ' while a second stream inside the Try only adds up entry sizes, because a ZipInputStream
        ' reads forward and cannot be rewound.
        Dim streamUnCompressFile As New System.IO.FileStream( _
            strOpenFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
        Dim unCompressZipFile As New ICSharpCode.SharpZipLib.Zip.ZipInputStream( _
            streamUnCompressFile)

        Try

            'ファイルサイズベースのプログレスバーに改造
            Dim streamFileSize As New System.IO.FileStream( _
                strOpenFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
            Dim unZipFileSize As New ICSharpCode.SharpZipLib.Zip.ZipInputStream( _
                streamFileSize)

            Dim zipEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry
            Dim dblAllLength As Long

            ' First pass over the archive: adds the length the stream reports for each entry, so
            ' the later percentage is based on bytes rather than on the number of entries.
            Do
                zipEntry = unZipFileSize.GetNextEntry()
                If zipEntry Is Nothing Then
                    Exit Do
                End If

                dblAllLength += unZipFileSize.Length

            Loop

            ' Second pass over the archive: each file entry is written under the temp folder,
            ' keeping the relative folder path stored in the archive.
            Do
                zipEntry = unCompressZipFile.GetNextEntry()
                If zipEntry Is Nothing Then
                    Exit Do
                End If

                ' Directory entries are skipped because the folder of each file entry is created
                ' just before that file is written.
                If zipEntry.IsDirectory() Then
                    'スキップする作戦
                Else

                    Dim strSaveFileName As String = Path.GetFileName( _
                        zipEntry.Name)
                    Dim strActualSaveDir As String = Path.Combine(strExtractTemporaryFolder, _
                        Path.GetDirectoryName(zipEntry.Name))

                    Dim strSaveFilePath As String = Path.GetFullPath(Path.Combine( _
                        strActualSaveDir, _
                        strSaveFileName))

                    ' The base path is normalised and given a trailing separator so the prefix
                    ' test compares whole folder names. Without it, "C:\Temp" would also match
                    ' "C:\Temp2\x".
                    Dim strExtractBaseFullPath As String = Path.GetFullPath(strExtractTemporaryFolder)
                    If Not strExtractBaseFullPath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                        strExtractBaseFullPath &= Path.DirectorySeparatorChar.ToString()
                    End If
                    ' An entry whose resolved path escapes the temp folder, for example
                    ' "..\..\x.dat", fails this test and stops the whole restore with the "not a
                    ' data file" message.
                    If Not strSaveFilePath.StartsWith(strExtractBaseFullPath, StringComparison.OrdinalIgnoreCase) Then
                        Throw New ApplicationException( _
                            "復元もとのファイルがRhythmDBのデータファイルではありません。")
                    End If

                    ' The folder is taken again from the normalised full path, so any ".."
                    ' segments are already resolved when it is created.
                    strActualSaveDir = Path.GetDirectoryName(strSaveFilePath)
                    Directory.CreateDirectory(strActualSaveDir)

                    ' FileMode.Create overwrites a file that an earlier restore may have left in
                    ' the temp folder.
                    Dim streamWrite As New FileStream( _
                    strSaveFilePath, FileMode.Create, FileAccess.Write, FileShare.Write)

                    Dim bytesBuffer(8191) As Byte
                    Dim intReadSize As Integer

                    Do
                        ' Example: 3,000 of 12,000 bytes gives 25. Only even percentages are
                        ' pushed to the dialog, which halves the number of redraws.
                        Dim intProgress As Integer = dblNowPosition / dblAllLength * 100
                        If intProgress Mod 2 = 0 Then
                            progressDialog.Value = intProgress
                        End If

                        ' Read returns 0 at the end of the current entry, not at the end of the
                        ' archive, so each inner loop copies exactly one file.
                        intReadSize = unCompressZipFile.Read(bytesBuffer, 0, bytesBuffer.Length)
                        If intReadSize <= 0 Then
                            Exit Do
                        End If

                        streamWrite.Write(bytesBuffer, 0, intReadSize)

                        dblNowPosition += intReadSize
                    Loop

                    streamWrite.Close()
                End If

            Loop

            ' The archive streams are closed before the extracted database is opened for the
            ' check.
            unCompressZipFile.Close()
            streamUnCompressFile.Close()

            'DBファイル確認

            Try
                ' Test-opens the extracted Jet database at the fixed relative path the archive
                ' must contain. A missing or wrong file makes Open throw.
                Dim cnTest As New OleDbConnection
                ' GetTempPath ends with a separator, so the archive must hold
                ' ObdeVia\RhythmSales\RhythmSales relative to the temp folder for this path to
                ' resolve.
                cnTest.ConnectionString = _
                        "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                        "Data Source=" & strExtractTemporaryFolder & "ObdeVia\RhythmSales\RhythmSales;" & _
                        "Persist Security Info=False;" & _
                        "User ID=Admin;" & _
                        "Jet OLEDB:Database Password=<database-password>"
                cnTest.Open()

                Try

                    Dim cmdTest As New OleDbCommand
                    cmdTest.Connection = cnTest

                    Dim strSql As String
                    strSql = _
                            "SELECT COUNT(*) AS cnt " & _
                            " FROM Control "

                    cmdTest.CommandText = strSql
                    Dim rdTest As OleDbDataReader = cmdTest.ExecuteReader

                    rdTest.Read()
                    ' A readable database whose Control table has no rows is also rejected.
                    If rdTest.Item("cnt") <= 0 Then
                        Throw New ApplicationException()
                    End If

                Catch ex As Exception
                    ' The connection is closed before the error is rethrown. The outer Catch then
                    ' turns every failure in this block, whatever its cause, into the same "not a
                    ' data file" message.
                    cnTest.Close()
                    Throw
                End Try

                cnTest.Close()

            Catch ex As Exception
                ' The live data directory is touched only after this validation has passed, so an
                ' archive that is rejected leaves the current data in place.
                Throw New ApplicationException( _
                    "復元もとのファイルがRhythmDBのデータファイルではありません。")
            End Try


            'データディレクトリ削除
            My.Computer.FileSystem.DeleteDirectory( _
                DataPath.GetDataDirPath(), _
                FileIO.DeleteDirectoryOption.DeleteAllContents)

            'すべてコピー
            My.Computer.FileSystem.CopyDirectory( _
            strExtractTemporaryFolder & "ObdeVia\RhythmSales", _
                DataPath.GetDataDirPath(), True)

            ' Reached only when the delete and the copy both finished without throwing.
            MessageBox_Rhythm.Show("データの復元が", EnumDef.MessageBoxTextMode.ProcessComp)

        Catch ex As Exception
            unCompressZipFile.Close()
            streamUnCompressFile.Close()
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.ErrorM)
        Finally

            Try
                ' The extracted ObdeVia folder is removed on success and on failure. Errors are
                ' swallowed so a cleanup failure cannot replace the message already shown.
                My.Computer.FileSystem.DeleteDirectory( _
                        strExtractTemporaryFolder & "ObdeVia", _
                        FileIO.DeleteDirectoryOption.DeleteAllContents)

            Catch ex As Exception
            End Try

            ' Whether the restore succeeded or failed, the dialog is closed and every list and
            ' view is reloaded from whatever data directory now exists.
            progressDialog.Close()

            '再描画、再表示
            SetComboList_Master()
            InitializeMemberSearch()
            DispSettings()

            ClearCustomer()

        End Try

    End Sub

    ''' <summary>
    ''' Adds up the sizes of all files in the folder and, through recursion, in every subfolder.
    ''' Example: files of 100 and 50 bytes plus a subfolder holding 30 bytes give 180.
    ''' </summary>
    Public Shared Function GetDirectorySize(ByVal dirInfo As System.IO.DirectoryInfo) As Long
        Dim dblSize As Long = 0

        For Each fi As System.IO.FileInfo In dirInfo.GetFiles()
            dblSize += fi.Length
        Next

        For Each di As System.IO.DirectoryInfo In dirInfo.GetDirectories()
            dblSize += GetDirectorySize(di)
        Next

        Return dblSize

    End Function

    ''' <summary>
    ''' When m_blnTestUse is False, opens the customer selection dialog modally. Afterwards it
    ''' reloads the member search and, if a customer is being edited, shows that first row again by
    ''' its CustomerID. When m_blnTestUse is True, only an information message is shown.
    ''' </summary>
    Private Sub btnCustomerDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerDel.Click

        If Not m_blnTestUse Then

            frmCustomerSelect.ShowDialog(Me)

            InitializeMemberSearch()

            If m_dtEditCustomer.Rows.Count > 0 Then
                ReferCustomer(m_dtEditCustomer.Rows(0)("CustomerID"))
            End If

        Else

            Dim dlgResult As DialogResult = MessageBox_Rhythm.Show( _
                "フリー版では顧客データ削除の機能は使用できません。" & ControlChars.CrLf & _
                ControlChars.CrLf & _
                "製品の全機能をお使い頂く場合は、製品版の購入後プロダクトＩＤを入力して下さい。", _
                MessageBoxButtons.OK, EnumDef.MessageBoxIconMode.Information)

        End If


    End Sub

    ''' <summary>
    ''' Replaces the whole ZipCode table from the national postal-code CSV. The file is checked
    ''' first by its line count and by the first row, and is then loaded inside one transaction.
    ''' </summary>
    Private Sub btnZipCodeUpdate_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles btnZipCodeUpdate.Click

        Dim dlgOpenFile As New OpenFileDialog()

        'Button クリックイベント処理
        dlgOpenFile.FileName = "KEN_ALL.CSV"

        dlgOpenFile.InitialDirectory = _
            "::{450D8FBA-AD25-11D0-98A8-0800361B1103}" ' MyDocuments GUID
        dlgOpenFile.Filter = _
            "CSVファイル(*.csv)|*.csv"
        dlgOpenFile.Title = "郵便番号全国一括データ(CSV形式)ファイルを開く"
        dlgOpenFile.RestoreDirectory = True

        'ダイアログを表示する
        Dim dlgResult As DialogResult = dlgOpenFile.ShowDialog()

        'OKボタンがクリックされたとき データを読み込む
        If dlgResult = DialogResult.OK Then

            'データ数をカウントして、総数が規定数より小さい場合マルチバイトファイル誤
            Dim srFile As New StreamReader(dlgOpenFile.FileName)

            ' First pass counts raw lines. The count is used both to reject a short file and as
            ' the total for the progress bar and the time estimate.
            Dim dblFileRowCount As Long = 0

            While srFile.Peek >= 0
                srFile.ReadLine()

                dblFileRowCount += 1
                If dblFileRowCount >= Long.MaxValue - 1 Then
                    Exit While
                End If
            End While

            srFile.Close()

            ' Fewer than 100,000 lines is taken as a file that is not the full national list, and
            ' nothing in the database is changed.
            If dblFileRowCount < 100000 Then
                MessageBox_Rhythm.Show( _
                    "データ件数が規定値より少ないため、インポートできませんでした。" & ControlChars.CrLf & _
                    "全国版の郵便番号データでない可能性があります。", _
                    EnumDef.MessageBoxIconMode.Warning)
                Return
            End If

            ' The file is parsed as Shift_JIS, comma-delimited, with TextFieldParser handling
            ' quoted fields.
            Dim fileCSV As New Microsoft.VisualBasic.FileIO.TextFieldParser( _
                dlgOpenFile.FileName, _
                System.Text.Encoding.GetEncoding("Shift_JIS"))
            fileCSV.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
            With fileCSV

                Dim spDelimiter() As String = {","}
                .SetDelimiters(spDelimiter)

                'Open the database connection.
                Dim cnDB As New OleDbConnection
                ' A separate connection opened with the customer adapter's connection string, so
                ' the delete and all the inserts belong only to this transaction.
                cnDB.ConnectionString = m_adpCustomer.Connection.ConnectionString
                cnDB.Open()
                Dim trDB As OleDbTransaction = cnDB.BeginTransaction

                Dim cmdDB As New OleDbCommand
                cmdDB.Connection = cnDB
                cmdDB.Transaction = trDB

                Dim dteStart As Date = Date.Now

                Dim progressDialog As New ProgressBarControl
                progressDialog.TopMost = False
                progressDialog.Value = 0
                progressDialog.Title &= " 郵便番号データ更新中"
                progressDialog.Show(Me)

                Try

                    Dim strSql As String
                    ' Every existing row is deleted first. If the import fails later, the Rollback
                    ' in the Catch brings these rows back.
                    strSql = "DELETE * FROM ZipCode"
                    cmdDB.CommandText = strSql
                    cmdDB.ExecuteNonQuery()

                    Dim intCSVRowCount As Long = 0
                    While Not .EndOfData

                        Dim aryCSVLine() As String = .ReadFields

                        If intCSVRowCount = 0 Then
                            ' The first field of the first row must begin with "01", otherwise the
                            ' file is refused before any row is inserted.
                            If Not aryCSVLine(0).Substring(0, 2).Equals("01") Then
                                Throw New ApplicationException( _
                                    "データが不正です。" & ControlChars.CrLf & "全国版の郵便番号データでない可能性があります。")
                            End If
                        End If

                        ' Cancel is checked before each row. Raising an exception makes the Catch
                        ' roll back both the delete and the inserts done so far.
                        If progressDialog.Canceled Then
                            Throw New ApplicationException( _
                                 "郵便番号更新処理をユーザの要求により中止しました。")
                        End If

                        ' Progress and the time estimate are refreshed every 1,000 rows. Example:
                        ' 50,000 of 125,000 rows gives 40.
                        If intCSVRowCount Mod 1000 = 0 Then
                            Dim intProgress As Integer = intCSVRowCount / dblFileRowCount * 100
                            Console.WriteLine(intProgress.ToString)
                            progressDialog.Value = intProgress

                            If intCSVRowCount > 1 Then
                                Dim ts As TimeSpan
                                ts = Date.Now.Subtract(dteStart)

                                Dim dblActualSecond As Double = ts.TotalSeconds
                                ' Remaining time is projected linearly from the elapsed time.
                                ' Example: 20 s for 50,000 of 125,000 rows gives 50 s in total, so
                                ' 30 s left, shown as "00:30". Only the Minutes and Seconds parts
                                ' are shown, so any whole hours are dropped from the label.
                                Dim dblAllSecond As Double = dblActualSecond * (dblFileRowCount / intCSVRowCount)
                                Dim dblSecondRest As Double = dblAllSecond - dblActualSecond

                                ts = TimeSpan.FromSeconds(dblSecondRest)
                                progressDialog.Label = "残り 約" & ts.Minutes.ToString("00") & _
                                    ":" & ts.Seconds.ToString("00")
                            End If

                        End If

                        ' The same command object is reused for every row, so the previous row's
                        ' parameters must be cleared first. OleDb binds "?" placeholders by
                        ' position, so the order of the Add calls must match the column order in
                        ' the INSERT.
                        cmdDB.Parameters.Clear()

                        strSql = "INSERT INTO ZipCode (ZipCode , PrefName , CityName , TownName ) VALUES (?,?,?,?) "

                        Dim prmZipCode As New OleDbParameter( _
                            "@ZipCode", OleDbType.VarChar)
                        ' CSV columns 2, 6, 7 and 8 (zero-based) go to ZipCode, PrefName, CityName
                        ' and TownName.
                        prmZipCode.Value = aryCSVLine(2)
                        cmdDB.Parameters.Add(prmZipCode)

                        Dim prmPrefName As New OleDbParameter( _
                            "@PrefName", OleDbType.VarChar)
                        prmPrefName.Value = aryCSVLine(6)
                        cmdDB.Parameters.Add(prmPrefName)

                        Dim prmCityName As New OleDbParameter( _
                            "@CityName", OleDbType.VarChar)
                        prmCityName.Value = aryCSVLine(7)
                        cmdDB.Parameters.Add(prmCityName)


                        Dim prmTownName As New OleDbParameter( _
                            "@TownName", OleDbType.VarChar)
                        prmTownName.Value = aryCSVLine(8)
                        cmdDB.Parameters.Add(prmTownName)

                        cmdDB.CommandText = strSql
                        cmdDB.ExecuteNonQuery()

                        intCSVRowCount += 1
                    End While

                    ' Commit happens only after every row has been inserted, so the table is never
                    ' left half loaded.
                    trDB.Commit()

                    MessageBox_Rhythm.Show("郵便番号更新更新処理が", EnumDef.MessageBoxTextMode.ProcessComp)

                Catch ex As Exception
                    trDB.Rollback()
                    MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.ErrorM)
                Finally
                    ' The parser, the dialog and the connection are closed on both the success
                    ' path and the error path.
                    .Close()
                    progressDialog.Close()
                    cnDB.Close()
                End Try

            End With

        End If

    End Sub

#Region " 顧客データ取込 "

    ''' <summary>
    ''' Follows the same pattern as customer deletion: the import dialog is opened only when
    ''' m_blnTestUse is False, then the search list and the current customer are reloaded.
    ''' </summary>
    Private Sub btnDataImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDataImport.Click

        If Not m_blnTestUse Then

            frmDataImport.ShowDialog(Me)

            InitializeMemberSearch()

            If m_dtEditCustomer.Rows.Count > 0 Then
                ReferCustomer(m_dtEditCustomer.Rows(0)("CustomerID"))
            End If

        Else

            Dim dlgResult As DialogResult = MessageBox_Rhythm.Show( _
                "フリー版ではデータインポートの機能は使用できません。" & ControlChars.CrLf & _
                ControlChars.CrLf & _
                "製品の全機能をお使い頂く場合は、製品版の購入後プロダクトＩＤを入力して下さい。", _
                MessageBoxButtons.OK, EnumDef.MessageBoxIconMode.Information)

        End If

    End Sub

#End Region


#End Region

#Region " システムパスワード設定 "

    ''' <summary>
    ''' Reads the Password, SecQuestion and SecAnswer rows from Control and passes their values
    ''' (Nothing when DBNull) to Authentication. Only if its dialog returns True are the new values
    ''' written back.
    ''' </summary>
    Private Sub btnPasswdSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasswdSetting.Click

        Dim strSecAnswer As String
        Dim strSecQuestion As String
        Dim strPassword As String

        Dim dtControl As New ControlDataTable
        Dim dtControlUpdate As New ControlDataTable

        m_adpControl.Fill(dtControl)

        For Each drow As ControlRow In dtControl.Rows
            Select Case drow.Item("keyword")
                Case "Password"
                    If drow.Item("value") IsNot System.DBNull.Value Then
                        strPassword = CType(drow.Item("value"), String)
                    Else
                        strPassword = Nothing
                    End If
                    ' ImportRow copies the row while keeping its row state, so the later edits
                    ' become updates of these existing rows in the Update call.
                    dtControlUpdate.ImportRow(drow)

                Case "SecQuestion"
                    If drow.Item("value") IsNot System.DBNull.Value Then
                        strSecQuestion = CType(drow.Item("value"), String)
                    Else
                        strSecQuestion = Nothing
                    End If
                    dtControlUpdate.ImportRow(drow)

                Case "SecAnswer"
                    If drow.Item("value") IsNot System.DBNull.Value Then
                        strSecAnswer = CType(drow.Item("value"), String)
                    Else
                        strSecAnswer = Nothing
                    End If
                    dtControlUpdate.ImportRow(drow)

            End Select
        Next

        Dim objAuth As New Authentication(strPassword, strSecQuestion, strSecAnswer)
        If objAuth.PasswordSetting_DB(Me) Then

            For Each drowControl As ControlRow In dtControlUpdate.Rows
                Select Case drowControl.Item("keyword")
                    Case "Password"
                        ' The password and the answer are stored as the hash values from
                        ' Authentication, while the question is stored as returned.
                        drowControl.Item("value") = objAuth.PasswdHash
                    Case "SecQuestion"
                        drowControl.Item("value") = objAuth.Question
                    Case "SecAnswer"
                        drowControl.Item("value") = objAuth.AnswerHash
                End Select
            Next
            ' Only the copied rows are passed to Update, so no other Control rows are sent back to
            ' the database.
            m_adpControl.Update(dtControlUpdate)

        End If

    End Sub

#End Region

#Region " データ抽出タブ "

    ''' <summary>
    ''' Clears the text and Tag of every Label whose name starts with "lblCond" among the direct
    ''' children of ugbOutputCondition. Labels nested deeper are not reached.
    ''' </summary>
    Private Sub InitDataExtractTab()

        For Each cntrl As Control In ugbOutputCondition.Controls

            If (TypeOf cntrl Is Label) AndAlso _
                    (cntrl.Name.StartsWith("lblCond")) Then
                cntrl.Text = String.Empty
                cntrl.Tag = Nothing
            End If

        Next

    End Sub


    ''' <summary>
    ''' Returns a message for the first invalid condition, or Nothing when all are valid. The checks
    ''' run in the order year, month, day, then age, and only conditions whose checkbox is ticked
    ''' are checked.
    ''' </summary>
    Private Function CheckDataExtract() As String

        Const MESSAGE_TXT As String = _
            "開始値(左側)は終了値(右側)より小さい値か同じでないといけません。"
        ' "@" is a placeholder that is replaced by the unit of the failing check. Example: a start
        ' year of 1990 with an end year of 1980 produces the message with 年 in place of "@".
        Dim strMessage As String = "誕生日(@)の条件が正しくありません。"

        If chkCondBirthYear.Checked Then
            If CInt(cboCondBirthYearFrom.SelectedItem.ToString) > CInt(cboCondBirthYearTo.SelectedItem.ToString) Then
                strMessage = strMessage.Replace("@", "年")
                ' Selects the text of the failing start combo so the user can retype it at once.
                cboCondBirthYearFrom.SelectAll()
                Return strMessage & MESSAGE_TXT
            End If
        End If

        If chkCondBirthMonth.Checked Then
            If CInt(cboCondBirthMonthFrom.SelectedItem.ToString) > CInt(cboCondBirthMonthTo.SelectedItem.ToString) Then
                cboCondBirthMonthFrom.SelectAll()
                strMessage = strMessage.Replace("@", "月")
                Return strMessage & MESSAGE_TXT
            End If
        End If

        If chkCondBirthDay.Checked Then
            If CInt(cboCondBirthDayFrom.SelectedItem.ToString) > CInt(cboCondBirthDayTo.SelectedItem.ToString) Then
                cboCondBirthDayFrom.SelectAll()
                strMessage = strMessage.Replace("@", "日")
                Return strMessage & MESSAGE_TXT
            End If
        End If

        If chkCondAge.Checked Then
            If CInt(cboCondAgeFrom.SelectedItem) > CInt(cboCondAgeTo.SelectedItem) Then
                cboCondAgeFrom.SelectAll()
                ' The age message takes its label from the checkbox text and puts a line feed
                ' before the shared explanation, unlike the birthday messages.
                Return chkCondAge.Text & "の条件が正しくありません。" & ControlChars.Lf & MESSAGE_TXT
            End If
        End If

        Return Nothing

    End Function

#End Region


End Class
