' Manages the customer history-memo grid and keeps it in step with the sales calendar. Notes are
' added or edited through a modal frmHistoryMemo dialog and written into the CustomerNote table
' behind dgvMemberNote. Each grid row's Tag caches its note's date. SetColorNoteCalendarDate uses
' those dates to bold or reset one calendar day. When a note's date changes, the old date is
' recolored before the new one, so a day loses its highlight only when no other note still falls
' on it. Edits set m_blnModify and enable the tab's save button.
Imports ObdeVia.Rhythm.Shared.EnumDef
Imports ObdeVia.Rhythm.Shared.BaseClass
Imports ObdeVia.Rhythm.Shared
Imports ObdeVia.RhythmDB.EnumDef
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.UltraWinTabControl
Imports ActiveReports3.Export.Tiff
Imports ObdeVia.Rhythm.Shared.MessageBox_Rhythm

Partial Public Class frmMain
    Inherits Form

#Region "メンバー変数"

#End Region

#Region "メソッド"

    ''' <summary>
    ''' 履歴メモの追加
    ''' </summary>
    ''' <param name="dtmHistoryDate"></param>
    ''' <remarks></remarks>
    Private Sub AddHistoryMemo(ByVal dtmHistoryDate As Date)
        ' The dialog starts with the requested date and empty text. Its values are read only after
        ' OK or Yes, and the form is disposed on every path.
        Dim frmAddForm As New frmHistoryMemo
        frmAddForm.HistoryDate = dtmHistoryDate
        frmAddForm.Subject = String.Empty
        frmAddForm.Body = String.Empty
        frmAddForm.FilePath = String.Empty

        frmAddForm.Owner = Me

        Dim ret As DialogResult = frmAddForm.ShowDialog()

        If ret = DialogResult.OK OrElse ret = DialogResult.Yes Then
            ' The grid's DataSource is assumed to be a DataView over a CustomerNote table, so the
            ' new row is created and added through that table rather than through the grid.
            Dim dvView As DataView = dgvMemberNote.DataSource
            Dim dtCustomerNote As RhythmDBDataSet.CustomerNoteDataTable = dvView.Table
            Dim drNewMemo As RhythmDBDataSet.CustomerNoteRow = dtCustomerNote.NewRow()

            ' The customer ID comes from the first row of the customer being edited, so
            ' m_dtEditCustomer must already hold at least one row.
            drNewMemo.CustomerID = m_dtEditCustomer.Rows(0).Item("CustomerID")

            ' Dates are stored as eight-character yyyyMMdd strings, the form that the formatting,
            ' parsing and Str8ToDate code elsewhere in this class expects.
            drNewMemo.ActDate = frmAddForm.HistoryDate.ToString("yyyyMMdd")
            drNewMemo.NoteTitle = frmAddForm.Subject
            drNewMemo.NoteDetail = frmAddForm.Body
            drNewMemo.FilePath = frmAddForm.FilePath

            Dim drArray() As DataRow

            ' The aggregate filter returns the row or rows holding the highest LineNo. With line
            ' numbers 1, 2 and 5 present, the new memo gets 6. An empty table returns no rows, so
            ' the first memo gets 1.
            drArray = dtCustomerNote.Select("LineNo = MAX(LineNo) ", "LineNo DESC")

            If drArray.Length > 0 Then
                drNewMemo.LineNo = drArray(0).Item("LineNo") + 1
            Else
                drNewMemo.LineNo = 1
            End If

            dtCustomerNote.Rows.Add(drNewMemo)

            dgvMemberNote.Refresh()

            ' The save button for tab index 3 is enabled directly, while the grid event handlers
            ' look the index up with GetTabIndex.
            m_blnModify = True

            'タブの保存ボタンを更新
            AllowSaveButton(3)

            Dim intLine As Integer
            intLine = drNewMemo.LineNo

            ' The new row is located by LineNo rather than by position, because the grid's display
            ' order need not match the order rows were added.
            For Each dgvRow As DataGridViewRow In dgvMemberNote.Rows
                If dgvRow.Cells("LineNo").Value = intLine Then
                    ' Tagging the row with its date lets the calendar menu, the active-day handler
                    ' and later date changes find which days carry memos.
                    dgvRow.Tag = Utility.Str8ToDate(drNewMemo.ActDate)
                    dgvRow.Selected = True

                    dgvMemberNote.CurrentCell = dgvRow.Cells("NoteTitle")
                    dgvMemberNote.FirstDisplayedScrollingRowIndex = dgvRow.Index
                    Exit For
                End If
            Next

            SetColorNoteCalendarDate(Utility.Str8ToDate(drNewMemo.ActDate))

        End If
        frmAddForm.Dispose()
    End Sub

    ''' <summary>
    ''' Edits an existing grid row in place through the same dialog. It then re-sorts by date, keeps
    ''' the edited memo current, and recolors both the old and the new calendar day.
    ''' </summary>
    Private Sub ModifyMemberNote(ByVal intRowIndex As Integer)
        Dim frmEdit As New frmHistoryMemo
        Dim iActDate As Integer
        Dim iActMonth As Integer
        Dim iActDay As Integer

        ' ActDate is taken apart by position as an eight-character yyyyMMdd string, with year,
        ' month and day at offsets 0, 4 and 6. A shorter value would make Substring throw.
        iActDate = dgvMemberNote.Rows(intRowIndex).Cells("ActDate").Value.ToString.Substring(0, 4)
        iActMonth = dgvMemberNote.Rows(intRowIndex).Cells("ActDate").Value.ToString.Substring(4, 2)
        iActDay = dgvMemberNote.Rows(intRowIndex).Cells("ActDate").Value.ToString.Substring(6, 2)

        With frmEdit
            .HistoryDate = New Date(iActDate, iActMonth, iActDay)
            ' DBNull cells are passed to the dialog as Nothing, because the dialog properties are
            ' not meant to hold DBNull.
            If dgvMemberNote.Rows(intRowIndex).Cells("NoteTitle").Value Is DBNull.Value Then
                .Subject = Nothing
            Else
                .Subject = dgvMemberNote.Rows(intRowIndex).Cells("NoteTitle").Value
            End If
            If dgvMemberNote.Rows(intRowIndex).Cells("NoteDetail").Value Is DBNull.Value Then
                .Body = Nothing
            Else
                .Body = dgvMemberNote.Rows(intRowIndex).Cells("NoteDetail").Value
            End If
            If dgvMemberNote.Rows(intRowIndex).Cells("FilePath").Value Is DBNull.Value Then
                .FilePath = Nothing
            Else
                .FilePath = dgvMemberNote.Rows(intRowIndex).Cells("FilePath").Value
            End If
            .Owner = Me
        End With

        Dim ret As DialogResult = frmEdit.ShowDialog()

        If ret = DialogResult.OK OrElse ret = DialogResult.Yes Then

            dgvMemberNote.Rows(intRowIndex).Cells("ActDate").Value = frmEdit.HistoryDate.ToString("yyyyMMdd")
            dgvMemberNote.Rows(intRowIndex).Cells("NoteTitle").Value = frmEdit.Subject
            dgvMemberNote.Rows(intRowIndex).Cells("NoteDetail").Value = frmEdit.Body
            dgvMemberNote.Rows(intRowIndex).Cells("FilePath").Value = frmEdit.FilePath

            ' The detail box and file link are refreshed here because RowEnter does not fire again
            ' for a row that is already current.
            If dgvMemberNote.Rows(intRowIndex).Cells("NoteDetail").Value IsNot DBNull.Value Then
                txtMemberNoteDetails.Text = dgvMemberNote.Rows(intRowIndex).Cells("NoteDetail").Value
            Else
                txtMemberNoteDetails.Text = ""
            End If

            If dgvMemberNote.Rows(intRowIndex).Cells("FilePath").Value IsNot DBNull.Value Then
                ' Tag is assigned before Text so that lnkMemoFilePath_TextChanged, which reads
                ' Tag, extracts the icon for the new path.
                lnkMemoFilePath.Tag = dgvMemberNote.Rows(intRowIndex).Cells("FilePath").Value
                lnkMemoFilePath.Text = System.IO.Path.GetFileName(dgvMemberNote.Rows(intRowIndex).Cells("FilePath").Value)
                ToolTip.SetToolTip(lnkMemoFilePath, dgvMemberNote.Rows(intRowIndex).Cells("FilePath").Value)
            Else
                lnkMemoFilePath.Tag = Nothing
                lnkMemoFilePath.Text = String.Empty
                ToolTip.SetToolTip(lnkMemoFilePath, String.Empty)
            End If

            Dim dtAct As DateTime
            dtAct = Utility.Str8ToDate(dgvMemberNote.Rows(intRowIndex).Cells("ActDate").Value)

            ' The row's previous date is recolored after its cell already holds the new date. The
            ' old day therefore stays bold only if another memo still uses it.
            If dgvMemberNote.Rows(intRowIndex).Tag IsNot Nothing Then
                SetColorNoteCalendarDate(dgvMemberNote.Rows(intRowIndex).Tag)
                dgvMemberNote.Rows(intRowIndex).Tag = Nothing
            End If

            dgvMemberNote.Rows(intRowIndex).Tag = dtAct

            ' LineNo is captured before sorting, because the sort can move the row and make
            ' intRowIndex point at a different memo.
            Dim intLine As Integer = dgvMemberNote.Rows(intRowIndex).Cells("LineNo").Value

            dgvMemberNote.Sort(dgvMemberNote.Columns("ActDate"), System.ComponentModel.ListSortDirection.Ascending)
            dgvMemberNote.Refresh()

            '選択行の移動
            For Each dgr As DataGridViewRow In dgvMemberNote.Rows
                '色を設定する
                dgr.Tag = Utility.Str8ToDate(dgr.Cells("ActDate").Value)

                If dgr.Cells("LineNo").Value = intLine Then
                    dgvMemberNote.CurrentCell = dgr.Cells("NoteTitle")
                End If
            Next
            ' The new date is colored last, once all tags and cells reflect the edit.
            SetColorNoteCalendarDate(dtAct)

        End If
        frmEdit.Dispose()
    End Sub

#End Region

#Region "イベント"
#Region "dgvMemberNote イベント"

    Private Sub dgvMemberNote_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
    dgvMemberNote.CellContentClick

        Dim TargetDgv As DataGridView = CType(sender, DataGridView)

        ' Only clicks in the Delete column count as a change. m_blnNoModifyEvent suppresses this
        ' while the grid is being filled programmatically.
        If TargetDgv.Columns(e.ColumnIndex).Name = "Delete" Then
            If m_blnNoModifyEvent = False Then
                m_blnModify = True

                Dim objTabControl As Object = sender
                Dim intTabIndex As Integer = GetTabIndex(objTabControl)
                ' The save button is enabled only when GetTabIndex gives a non-negative index for
                ' the sending grid.
                If intTabIndex > -1 Then
                    AllowSaveButton(intTabIndex)
                End If
            End If
        End If
    End Sub

    Private Sub dgvMemberNote_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles _
    dgvMemberNote.CellFormatting
        ' Turns the stored eight-character value into a slashed display form: the first four
        ' characters, then characters five and six, then the last two. The underlying cell value
        ' stays unslashed.
        If dgvMemberNote.Columns(e.ColumnIndex).Name = "ActDate" Then
            If Not e.Value Is DBNull.Value And Not e.Value Is Nothing Then
                If e.Value <> "" Then
                    Dim aStr As String = e.Value
                    e.Value = Strings.Left(aStr, 4) & "/" & Mid(aStr, 5, 2) & "/" & Strings.Right(aStr, 2)
                End If
            End If
        End If
    End Sub

    Private Sub dgvMemberNote_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
    dgvMemberNote.CellValueChanged

        ' Any cell change marks the form as modified unless change tracking is suspended by
        ' m_blnNoModifyEvent.
        If Not m_blnNoModifyEvent Then
            m_blnModify = True

            Dim objTabControl As Object = sender
            Dim intTabIndex As Integer = GetTabIndex(objTabControl)
            If intTabIndex > -1 Then
                AllowSaveButton(intTabIndex)
            End If
        End If

    End Sub


    ''' <summary>
    ''' 行の入力をかくてした時
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub dgvMemberNote_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMemberNote.RowEnter
        ' A grid without a data source, or a header row index below zero, has no memo to show.
        If dgvMemberNote.DataSource Is Nothing Then Exit Sub

        If e.RowIndex < 0 Then Exit Sub

        ' The detail box and file link follow whichever row becomes current. DBNull fields are
        ' shown as empty.
        If dgvMemberNote.Rows(e.RowIndex).Cells("NoteDetail").Value IsNot DBNull.Value Then
            txtMemberNoteDetails.Text = dgvMemberNote.Rows(e.RowIndex).Cells("NoteDetail").Value
        Else
            txtMemberNoteDetails.Text = ""
        End If

        If dgvMemberNote.Rows(e.RowIndex).Cells("FilePath").Value IsNot DBNull.Value Then
            lnkMemoFilePath.Tag = dgvMemberNote.Rows(e.RowIndex).Cells("FilePath").Value
            lnkMemoFilePath.Text = System.IO.Path.GetFileName(dgvMemberNote.Rows(e.RowIndex).Cells("FilePath").Value)
            ToolTip.SetToolTip(lnkMemoFilePath, dgvMemberNote.Rows(e.RowIndex).Cells("FilePath").Value)
        Else
            lnkMemoFilePath.Tag = Nothing
            lnkMemoFilePath.Text = String.Empty
            ToolTip.SetToolTip(lnkMemoFilePath, String.Empty)
        End If

    End Sub

    ''' <summary>
    ''' 行の編集が完了した時
    ''' </summary>
    Private Sub dgvMemberNote_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvMemberNote.RowValidating
        ' Runs when leaving a row, including after inline edits. It moves the row's cached date to
        ' the date now in ActDate and recolors both days.
        If dgvMemberNote.DataSource Is Nothing Then Exit Sub

        If dgvMemberNote.Rows(e.RowIndex).Cells("ActDate").Value IsNot Nothing AndAlso _
            dgvMemberNote.Rows(e.RowIndex).Cells("ActDate").Value IsNot DBNull.Value AndAlso _
            Trim(dgvMemberNote.Rows(e.RowIndex).Cells("ActDate").Value) <> "" Then

            Dim dgrCurrent As DataGridViewRow = dgvMemberNote.Rows(e.RowIndex)
            Dim dtmActDate As Date
            With dgrCurrent
                Dim aStr As String
                aStr = .Cells("ActDate").Value
                ' The slashed string is converted implicitly to Date, using the same character
                ' positions as the display formatting.
                dtmActDate = Strings.Left(aStr, 4) & "/" & Mid(aStr, 5, 2) & "/" & Strings.Right(aStr, 2)
                Dim strNoteTitle As String = ""
                If .Cells("NoteTitle").Value IsNot DBNull.Value Then
                    strNoteTitle = .Cells("NoteTitle").Value
                End If

                ' The old day is recolored before the tag is replaced, so a day that no longer has
                ' any memo returns to the default look.
                If .Tag IsNot Nothing Then
                    SetColorNoteCalendarDate(.Tag)
                    .Tag = Nothing
                End If
                .Tag = dtmActDate
                SetColorNoteCalendarDate(dtmActDate)
            End With
        Else
            ' A row whose ActDate is blank loses its cached date, and that day is recolored so it
            ' no longer shows a memo unless another row has it.
            If dgvMemberNote.Rows(e.RowIndex).Tag IsNot Nothing Then
                SetColorNoteCalendarDate(dgvMemberNote.Rows(e.RowIndex).Tag)
                dgvMemberNote.Rows(e.RowIndex).Tag = Nothing
            End If
        End If
    End Sub

    Private Sub dgvMemberNote_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles _
    dgvMemberNote.CellMouseDown
        ' Right-clicking selects the row first, so the context menu's edit item, which uses
        ' SelectedRows(0), acts on the row under the mouse.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                dgvMemberNote.Rows(e.RowIndex).Selected = True
            End If
        End If
    End Sub

    Private Sub dgvMemberNote_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
    dgvMemberNote.CellDoubleClick
        ' Double-clicks on the column header give a negative row index and are ignored.
        Dim intRowIdx As Integer = e.RowIndex

        If intRowIdx < 0 Then
            Exit Sub
        End If

        'メモの内容を編集する
        ModifyMemberNote(intRowIdx)
    End Sub

    '''<summary>
    ''' 右クリックメニューの選択行確定
    '''</summary>
    Private Sub dgvMemberNote_CellContextMenuStripNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellContextMenuStripNeededEventArgs) Handles _
    dgvMemberNote.CellContextMenuStripNeeded
        ' The same memo menu is supplied for every cell request, whatever the row or column.
        e.ContextMenuStrip = cnsMemberNote
    End Sub


    Private Sub cnsMemberNoteModify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cnsMemberNoteModify.Click
        ' Without a selected row the menu item does nothing.
        If dgvMemberNote.SelectedRows.Count > 0 Then
            Dim intRowIdx As Integer = dgvMemberNote.SelectedRows(0).Index
            ModifyMemberNote(intRowIdx)
        End If
    End Sub

#End Region

#Region "lnkMemoFilePath イベント"

    ''' <summary>リンク先アイコンクリック時、リンク先ファイル開く</summary>
    ''' <remarks></remarks>
    Private Sub lnkMemoFilePath_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMemoFilePath.LinkClicked
        ' The link opens the stored path with its associated program only when Tag is set and the
        ' file exists. Failures from the launch are shown as a warning instead of propagating.
        If lnkMemoFilePath.Tag IsNot Nothing AndAlso System.IO.File.Exists(lnkMemoFilePath.Tag.ToString) Then
            Try
                System.Diagnostics.Process.Start(lnkMemoFilePath.Tag)
            Catch ex As Exception
                MessageBox_Rhythm.Show(ex.Message, MessageBoxIconMode.Warning)
            End Try
        Else
            MessageBox_Rhythm.Show("開こうとした", MessageBoxTextMode.FileNotFound)
        End If
    End Sub

    ''' <summary>
    ''' Updates the file icon next to the link whenever the link text changes. It relies on Tag
    ''' already holding the full path.
    ''' </summary>
    Private Sub lnkMemoFilePath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkMemoFilePath.TextChanged
        '20110620 ファイルの種類に合わせてアイコンを変える
        Dim oldImage As System.Drawing.Image = pctMemoFile.Image
        ' An empty link hides the icon and resets it to the default resource image.
        If String.IsNullOrEmpty(lnkMemoFilePath.Text) = True Then
            pctMemoFile.Visible = False
            pctMemoFile.Image = My.Resources.ファイルオープン
        Else
            Try
                ' If the associated icon cannot be extracted, for example because the path is
                ' missing, the default image is used instead. The icon is still shown.
                Dim fileIcon As Icon = System.Drawing.Icon.ExtractAssociatedIcon(lnkMemoFilePath.Tag)
                pctMemoFile.Image = fileIcon.ToBitmap
                fileIcon.Dispose()
            Catch ex As Exception
                pctMemoFile.Image = My.Resources.ファイルオープン
            End Try
            pctMemoFile.Visible = True
        End If
        ' The previous image is disposed only after it has been replaced, so the picture box never
        ' displays a disposed image.
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

#End Region

#Region "Buttonイベント"

    ''' <summary>
    ''' メモ帳印刷
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnMemoReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMemoReport.Click

        ' Printing requires at least one memo in m_dtCustomerNote. The print form receives the
        ' customer and note tables and is shown modelessly.
        If m_dtCustomerNote.Rows.Count <= 0 Then
            MessageBox_Rhythm.Show("履歴メモが入力されていません。", MessageBoxIconMode.Warning)
            Exit Sub
        End If

        frmPrintMemo.Customer = m_dtEditCustomer
        frmPrintMemo.NoteList = m_dtCustomerNote
        Dim mdi As MDIParent
        frmPrintMemo.MDI = mdi
        frmPrintMemo.Show()

    End Sub

#End Region

#Region "カレンダーコントロールイベント"

    ''' <summary>
    ''' 会社カレンダーのポップアップメニュー開いた時、
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub cmsSalesCalendar_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        ' The menu's SourceControl is assumed to be the month-view calendar. The cursor position
        ' is converted to calendar coordinates to find the day that was right-clicked.
        Dim cms As ContextMenuStrip = CType(sender, ContextMenuStrip)
        Dim uca As UltraMonthViewMulti = CType(cms.SourceControl, UltraMonthViewMulti)

        '右クリックしたところ
        Dim p As Point = uca.PointToClient(Cursor.Position)
        'ポイトのカレンダーの日取得する
        Dim dayTarget As Day = uca.GetDayFromPoint(CType(p, Point))

        If Not dayTarget Is Nothing Then

            ' The previous active day is deselected, and the clicked day is activated. The Add
            ' handler relies on this, because it reads the calendar's ActiveDay.
            uca.CalendarInfo.ActiveDay.Selected = False

            'クリックした日を選択する
            dayTarget.Activated = True
            dayTarget.Selected = True

            '右クリックメニュー
            m_cms.Items.Clear()

            ' m_cms is cleared and rebuilt on every opening. Handlers are attached only to the
            ' freshly created items, so old items never keep stale actions.
            Dim strMenuText As String
            '履歴の追加は常に表示する
            strMenuText = dayTarget.Date.ToString("M月d日") & " に新規メモを追加する"
            Dim miAdd As ToolStripItem = m_cms.Items.Add(strMenuText)
            AddHandler miAdd.Click, AddressOf cmsRecordCalendarNoteAdd_Click

            ' One Edit item is added for each grid row whose cached date equals the clicked day. A
            ' day with several memos therefore lists several items.
            For Each drow As DataGridViewRow In dgvMemberNote.Rows
                If drow.Tag IsNot Nothing Then
                    If dayTarget.Date = drow.Tag Then
                        strMenuText = "メモ: " & dayTarget.Date.ToString("M月d日") & "(" & drow.Cells("NoteTitle").Value & ")を編集する"
                        Dim miOpen As ToolStripItem = m_cms.Items.Add(strMenuText)
                        AddHandler miOpen.Click, AddressOf cmsRecordCalendarNoteModify_Click
                        ' The item stores the grid row index, which stays valid only while the
                        ' grid is not re-sorted before the click.
                        miOpen.Tag = drow.Index
                    End If
                End If
            Next
        Else
            '右クリックしたところ日がない場合、ポップアップメニュー表示しない
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' 売り上げカレンダー右クリックメニュー：[M月d日にメモを追加する]クリック時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmsRecordCalendarNoteAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'アクテイブ日をデートとする
        Dim dtmDate As Date = uciRhythmSales1.ActiveDay.Date
        ' The date comes from the active day that the Opening handler set to the right-clicked
        ' day.
        AddHistoryMemo(dtmDate)
    End Sub

    ''' <summary>
    ''' 売り上げカレンダー右クリックメニュー：[M月d日にメモ(タイトル)を編集する]クリック時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmsRecordCalendarNoteModify_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The row index stored in the item's Tag by the Opening handler selects which memo to
        ' edit.
        Dim miOpen As ToolStripItem = sender
        '行インデックスを取得する
        Dim idx As Integer = CType(miOpen.Tag, Integer)
        'メモの内容を編集する
        ModifyMemberNote(idx)
    End Sub

    Private Sub uciRhythmSales1_AfterActiveDayChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinSchedule.AfterActiveDayChangedEventArgs) Handles _
    uciRhythmSales1.AfterActiveDayChanged
        '売り上げカレンダーコントロール
        'アクティブ日のタスクを選択して表示する
        For Each drow As DataGridViewRow In dgvMemberNote.Rows
            If Not drow.Tag Is Nothing Then
                If e.Day.Date = drow.Tag Then
                    drow.Cells("ActDate").Selected = True
                    dgvMemberNote.FirstDisplayedScrollingRowIndex = drow.Index
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' カレンダーデートフォント設置する
    ''' </summary>
    ''' <param name="dtmDate"></param>
    ''' <remarks></remarks>
    Private Sub SetColorNoteCalendarDate(ByVal dtmDate As Date)
        ' The day is first reset to black and default weight. The scan below then re-applies the
        ' note color and bold only if some row's ActDate equals dtmDate. This reset-then-scan lets
        ' the same call both add and remove the highlight.
        uclRhythmSales1.GetDayLook(dtmDate, True).Appearance.ForeColor = System.Drawing.Color.Black
        uclRhythmSales1.GetDayLook(dtmDate, True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.Default

        For Each drow As DataGridViewRow In dgvMemberNote.Rows
            ' Rows with an empty or missing ActDate are skipped, so new blank rows never affect
            ' the calendar.
            If drow.Cells("ActDate").Value IsNot Nothing AndAlso drow.Cells("ActDate").Value IsNot DBNull.Value AndAlso _
                Trim(drow.Cells("ActDate").Value) <> "" Then
                Dim dtmActDate As Date = Utility.Str8ToDate(drow.Cells("ActDate").Value)
                If dtmActDate = dtmDate Then
                    '操作日と現在行の操作日付同じ場合
                    uclRhythmSales1.GetDayLook(dtmDate, True).Appearance.ForeColor = m_ColorNoteFont
                    uclRhythmSales1.GetDayLook(dtmDate, True).Appearance.FontData.Bold = Infragistics.Win.DefaultableBoolean.True
                End If
            End If
        Next
    End Sub

#End Region

#End Region

    Private Class Address
        Private m_Todofuken As String
        Public Property Todofuken() As String
            Get
                Return Me.m_Todofuken
            End Get
            Set(ByVal Value As String)
                Me.m_Todofuken = Value
            End Set
        End Property

        Private m_Address As String
        Public Property AddressLine() As String
            Get
                Return Me.m_Address
            End Get
            Set(ByVal Value As String)
                Me.m_Address = Value
            End Set
        End Property
    End Class
End Class
