' Shows the extracted records in the grid dgvExtract and lets the user act on them: open mail and
' URL link cells, tick or clear the PC and mobile mail check columns in bulk, compose one mailto
' link with the ticked addresses in BCC, copy the selection to the clipboard as CSV or tab text,
' and save the selection or the whole grid as a Shift_JIS CSV file. The grid is the only shared
' state. The copy and save paths all go through GetClipboard, which briefly edits the Remarks
' cells while it builds the text and then puts them back. The send button starts disabled on load
' and is enabled by any change to a check column.
Imports System.Text
Imports ObdeVia.Rhythm.Shared
Public Class frmDataExtract
#Region "列挙型定義"
    ''' <summary>
    ''' テキストデータタイプ列挙体
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum OutputTextDataFormatEnum As Integer
        ''' <summary>
        ''' CSV形式
        ''' </summary>
        ''' <remarks></remarks>
        CSV = 1

        ''' <summary>
        ''' TAB区切り形式
        ''' </summary>
        ''' <remarks></remarks>
        TAB
    End Enum
#End Region

#Region "フォームイベント"
    ''' <summary>
    ''' フォームロード時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDataExtract_Load(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                              Handles MyBase.Load

        ' Owner is Nothing when the form is shown without an owner; the default position, icon and
        ' title are then kept.
        Dim frmOwner As Form = MyBase.Owner

        If Not (frmOwner Is Nothing) Then
            Me.StartPosition = FormStartPosition.Manual
            Me.DesktopLocation = frmOwner.DesktopLocation
            Me.Icon = frmOwner.Icon
            Me.Text = frmOwner.Text & " [データ抽出結果]"

            ' The white background is set only on the owner branch.
            Me.dgvExtract.BackgroundColor = Color.White
        End If

        dgvExtract.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        ' Grid copies, including those made in GetClipboard, carry the column header text as the
        ' first line.
        dgvExtract.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText

        ' The check-all and clear-all buttons follow the visibility of their check columns; these
        ' four lines assume both PcMailCheck and MobMailCheck exist in the grid.
        btnMail1AllCheck.Enabled = dgvExtract.Columns("PcMailCheck").Visible
        btnMail1ReleaseCheck.Enabled = dgvExtract.Columns("PcMailCheck").Visible
        btnMail2AllCheck.Enabled = dgvExtract.Columns("MobMailCheck").Visible
        btnMail2ReleaseCheck.Enabled = dgvExtract.Columns("MobMailCheck").Visible

        ' Stays disabled until dgvExtract_CellValueChanged enables it; no code here disables it
        ' again.
        btnSendMail.Enabled = False

    End Sub

    ''' <summary>
    ''' 処理を始める前の状態に戻すボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnReturn_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                          Handles btnReturn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' メール表示欄クリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvExtract_CellContentClick(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                      Handles dgvExtract.CellContentClick


        ' Header cells report RowIndex -1, so they are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        Dim lnkCell As DataGridViewLinkCell

        Select Case dgv.Columns(e.ColumnIndex).Name
            Case "PcMail" _
              , "MobMail"
                ' The cast assumes the PcMail and MobMail columns hold link cells; it sits outside
                ' the Try, so a failed cast is not caught there.
                lnkCell = DirectCast(dgv(e.ColumnIndex, e.RowIndex), DataGridViewLinkCell)
                Try
                    ' メーラ起動
                    Process.Start("mailto:" & lnkCell.Value.ToString.Trim)
                    ' The cell is marked visited only if Process.Start did not throw.
                    lnkCell.LinkVisited = True
                Catch ex As Exception
                    ' エラーメッセージ表示
                    MsgBox(ex.Message)
                End Try

            Case "URL"
                lnkCell = DirectCast(dgv(e.ColumnIndex, e.RowIndex), DataGridViewLinkCell)
                Try
                    ' The trimmed cell text is handed straight to the shell, which opens it with
                    ' the default handler for its scheme or file type.
                    Process.Start(lnkCell.Value.ToString.Trim)
                    lnkCell.LinkVisited = True
                Catch ex As Exception
                    ' エラーメッセージ表示
                    MsgBox(ex.Message)
                End Try

        End Select


    End Sub

    ''' <summary>
    ''' メール送信チェック状態変更時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dgvExtract_CellValueChanged(ByVal sender As Object, _
                                            ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                      Handles dgvExtract.CellValueChanged
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' Fires for any value change in either check column, including the values set by
        ' MailAllCheckedChange and changes to False, so clearing all still enables sending.
        If dgv.Columns(e.ColumnIndex).Name.Equals("PcMailCheck") OrElse _
           dgv.Columns(e.ColumnIndex).Name.Equals("MobMailCheck") Then
            btnSendMail.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CSV形式コピー実行時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub smiCsvCopy_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                           Handles smiCsvCopy.Click
        ' False copies only the current selection; the second argument True keeps the data on the
        ' clipboard after the application exits.
        Clipboard.SetDataObject(GetClipboard(OutputTextDataFormatEnum.CSV, False, dgvExtract), True)
    End Sub

    ''' <summary>
    ''' タブ区切り形式コピー実行時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub smiTabCopy_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                           Handles smiTabCopy.Click
        Clipboard.SetDataObject(GetClipboard(OutputTextDataFormatEnum.TAB, False, dgvExtract), True)
    End Sub

    ''' <summary>
    ''' PCメール全選択処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMail1AllCheck_Click(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
                                 Handles btnMail1AllCheck.Click
        MailAllCheckedChange(True, "PcMailCheck")
    End Sub

    ''' <summary>
    ''' PCメール全解除処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMail1ReleaseCheck_Click(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) _
                                     Handles btnMail1ReleaseCheck.Click
        MailAllCheckedChange(False, "PcMailCheck")
    End Sub

    ''' <summary>
    ''' 携帯メール全選択処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMail2AllCheck_Click(ByVal sender As Object, _
                                       ByVal e As System.EventArgs) _
                                 Handles btnMail2AllCheck.Click
        MailAllCheckedChange(True, "MobMailCheck")
    End Sub

    ''' <summary>
    ''' 携帯メール全解除処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMail2ReleaseCheck_Click(ByVal sender As Object, _
                                           ByVal e As System.EventArgs) _
                                     Handles btnMail2ReleaseCheck.Click
        MailAllCheckedChange(False, "MobMailCheck")
    End Sub

    ''' <summary>
    ''' 選択範囲をCSVファイルに保存ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSaveCsvFile_Click(ByVal sender As System.Object, _
                                     ByVal e As System.EventArgs) _
                               Handles btnSaveCsvFileSelect.Click
        ' Puts the plain text of the current selection on the clipboard first; the CSV text built
        ' next is written only to the file, not to the clipboard.
        Dim clipDataObj As DataObject = dgvExtract.GetClipboardContent

        If clipDataObj IsNot Nothing Then
            Dim clipdata As String = clipDataObj.GetText
            Clipboard.SetDataObject(clipdata)
        End If

        Dim strCSV As String = GetClipboard(OutputTextDataFormatEnum.CSV, False, dgvExtract)
        ' An empty result means no cells are selected, and then no save dialog opens.
        If String.IsNullOrEmpty(strCSV) = False Then
            SaveCsvFile(strCSV)
        End If
    End Sub

    ''' <summary>
    ''' 全範囲をCSVファイルに保存ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSaveCsvFileAll_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                  Handles btnSaveCsvFileAll.Click
        ' True makes GetClipboard call SelectAll, so the whole grid stays selected after the save.
        Dim strCSV As String = GetClipboard(OutputTextDataFormatEnum.CSV, True, dgvExtract)
        If String.IsNullOrEmpty(strCSV) = False Then
            SaveCsvFile(strCSV)
        End If
    End Sub

#End Region

#Region "ボタンイベント"

    ''' <summary>
    ''' メール送信ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSendMail_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
                            Handles btnSendMail.Click
        ' The owner address comes from the Control table row with keyword OwnerMailAddress1; only
        ' the first row's value is used.
        Dim taFixedKeyword As New RhythmDBDataSetTableAdapters.ControlTableAdapter
        Dim dtFixedKeyoword As New RhythmDBDataSet.ControlDataTable
        taFixedKeyword.FillByKeyword(dtFixedKeyoword, "OwnerMailAddress1")

        Dim sbMailAddress As New StringBuilder("mailto:")

        ' With no such row, the To part stays empty and the link starts "mailto:?bcc=".
        If dtFixedKeyoword.Rows.Count > 0 Then
            sbMailAddress.Append(dtFixedKeyoword.Rows(0)("value").ToString.Trim)
        End If
        sbMailAddress.Append("?")
        sbMailAddress.Append("bcc=")

        Dim intMailCount As Integer = 0

        For Each row As DataGridViewRow In dgvExtract.Rows
            ' A row counts only if its check cell is True and its trimmed address is not empty.
            ' The same row can add both its PC and mobile addresses.
            If row.Cells("PcMailCheck").Value AndAlso row.Cells("PcMail").Value.ToString.Trim.Length > 0 Then
                sbMailAddress.Append(row.Cells("PcMail").Value.ToString.Trim)
                ' Every address, the last included, is followed by ";". For example, owner o@x
                ' with a@x ticked in row 1 and b@y in row 2 gives "mailto:o@x?bcc=a@x;b@y;&body="
                ' with a count of 2.
                sbMailAddress.Append(";")
                intMailCount = intMailCount + 1
            End If

            If row.Cells("MobMailCheck").Value AndAlso row.Cells("MobMail").Value.ToString.Trim.Length > 0 Then
                sbMailAddress.Append(row.Cells("MobMail").Value.ToString.Trim)
                sbMailAddress.Append(";")
                intMailCount = intMailCount + 1
            End If
        Next

        ' An empty body parameter is always appended after the BCC list.
        sbMailAddress.Append("&")
        sbMailAddress.Append("body=")

        ' The count covers both address columns. The warning is shown before the mail client
        ' starts, and only when at least one address was added.
        If intMailCount > 0 Then
            MessageBox_Rhythm.Show("メーラーによっては、一括送信の宛先がBCCに設定されないものもあります。" & vbCrLf & _
                                   "必ずBCCにチェックしたメールアドレスが含まれているか確認してください。" & vbCrLf & _
                                   "また、プロバイダによっては、一括送信できる送信先の数が制限されている場合があります。ご注意ください。", _
                                    EnumDef.MessageBoxIconMode.Warning)


            ' メーラ起動
            Try
                Process.Start(sbMailAddress.ToString)
            Catch ex As Exception
                ' エラーメッセージ表示
                MsgBox(ex.Message)
            End Try
        Else
            MessageBox_Rhythm.Show("送信対象のメールアドレスが選択されていません。", EnumDef.MessageBoxIconMode.Information)
        End If

    End Sub
#End Region

#Region "プライベートメソッド"
    ''' <summary>
    ''' メール選択チェック関数
    ''' </summary>
    ''' <param name="blnChk">チェック状態</param>
    ''' <param name="strColumnName">カラム名(最終的にはPcMailCheckかMobMailCheckになる)</param>
    ''' <remarks></remarks>
    Private Sub MailAllCheckedChange(ByVal blnChk As Boolean, _
                                     ByVal strColumnName As String)
        ' Every grid row is set, and each assignment raises CellValueChanged, which enables the
        ' send button.
        For Each row As DataGridViewRow In dgvExtract.Rows
            row.Cells(strColumnName).Value = blnChk
        Next
    End Sub

    ''' <summary>
    ''' クリップボード取得処理
    ''' </summary>
    ''' <param name="fmt">フォーマット形式 1:CSV 2:TAB</param>
    ''' <param name="blnSelectAllCells">全選択かどうか</param>
    ''' <param name="grd">グリッド</param>
    ''' <returns>クリップボードテキスト</returns>
    ''' <remarks></remarks>
    Private Function GetClipboard(ByVal fmt As OutputTextDataFormatEnum, _
                                  ByVal blnSelectAllCells As Boolean, _
                                  ByVal grd As DataGridView) As String
        ' SelectAll changes the user's visible selection, and it is not restored afterwards.
        If blnSelectAllCells Then
            grd.SelectAll()
        End If

        Dim clipdata As String = ""


        ' With no selected cells the result is String.Empty, which callers treat as nothing to
        ' copy or save.
        If grd.SelectedCells.Count > 0 Then

            Dim list As New List(Of String)
            ' First pass: each selected Remarks value is saved in enumeration order, DBNull as
            ' Nothing, and CR-LF pairs are then removed from the cell so multi-line remarks do not
            ' split rows in the copied text. A lone LF is left in place.
            For Each c As DataGridViewCell In grd.SelectedCells
                If c.ColumnIndex = grd.Columns("Remarks").Index Then
                    If IsDBNull(c.Value) = True Then
                        list.Add(Nothing)
                    Else
                        list.Add(c.Value)
                        c.Value = c.Value.ToString.Replace(vbCrLf, "")
                    End If
                End If
            Next

            ' The copied text now reflects the stripped Remarks values and includes the header
            ' line set on load.
            Dim clipDataObj As DataObject = grd.GetClipboardContent

            If fmt = OutputTextDataFormatEnum.CSV Then
                ' CommaSeparatedValue gives comma-separated text; the plain GetText below gives
                ' the grid's tab-separated text.
                clipdata = clipDataObj.GetText(TextDataFormat.CommaSeparatedValue)
            ElseIf fmt = OutputTextDataFormatEnum.TAB Then
                clipdata = clipDataObj.GetText
            End If

            Dim i As Integer = 0
            ' Second pass: values are put back by walking SelectedCells in the same order, so
            ' index i matches the list. This relies on that order not changing between the two
            ' passes. Cells saved as DBNull get Nothing back.
            For Each c As DataGridViewCell In grd.SelectedCells
                If c.ColumnIndex = grd.Columns("Remarks").Index Then
                    c.Value = list(i)
                    i += 1
                End If
            Next

        Else
            clipdata = String.Empty

        End If
        Return clipdata

    End Function

    ''' <summary>
    ''' CSVファイルの保存処理
    ''' </summary>
    ''' <param name="strCSV"></param>
    ''' <remarks></remarks>
    Private Sub SaveCsvFile(ByVal strCSV As String)
        Dim fileFileDialog As New SaveFileDialog()

        'はじめのファイル名を指定する
        'はじめに「ファイル名」で表示される文字列を指定する
        fileFileDialog.FileName = ""
        fileFileDialog.InitialDirectory = "::{450D8FBA-AD25-11D0-98A8-0800361B1103}"

        '[ファイルの種類]に表示される選択肢を指定する
        fileFileDialog.Filter = "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*"
        ' FilterIndex is one-based, so 1 preselects the CSV filter.
        fileFileDialog.FilterIndex = 1
        fileFileDialog.Title = "CSVファイルの保存先を指定してください"
        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        fileFileDialog.RestoreDirectory = True
        fileFileDialog.OverwritePrompt = True
        fileFileDialog.CheckPathExists = True

        If fileFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The text is written as Shift_JIS; an existing file is replaced after the
                ' overwrite prompt.
                Dim enc As Encoding = Encoding.GetEncoding("Shift_JIS")
                System.IO.File.WriteAllText(fileFileDialog.FileName, strCSV, enc)

            Catch ex As Exception
                ' When writing fails, the save error is shown and the method returns without
                ' offering to open the file.
                MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.ProcessSaveErr)
                Exit Sub
            End Try

            Try

                ' On Yes, the saved file is opened with its associated application through
                ' Process.Start.
                If MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.SaveConfirm) = Windows.Forms.DialogResult.Yes Then

                    Dim app As New ProcessStartInfo

                    app.FileName = fileFileDialog.FileName
                    Process.Start(app)

                End If
            Catch ex As Exception
                ' Errors from opening the file are reported separately from save errors.
                MessageBox_Rhythm.Show("ファイルのオープン", EnumDef.MessageBoxTextMode.ProcessExecutionErr)
            End Try
        End If
    End Sub
#End Region

End Class
