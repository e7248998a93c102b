' Manages the data-extraction condition panel and the memo tab for one customer on the main form.
' Each condition checkbox enables its own inputs. List conditions open frmDataExtractCondition
' through btnCond_Click and keep the chosen indices in the paired label's Tag, and
' chCond_CheckedChanged reads that Tag to undo a check when nothing was picked. DisplayCustomer3
' and DispMemo load the customer's notes into the m_adpCustomerNote and m_dtCustomerNote fields
' and bind them to the grid. RegCustomer3 later deletes ticked rows from that same table and saves
' through that same adapter, so DispMemo must run before any save. A selected memo can also be
' sent as a mailto URL escaped by EscapeMailtoText.
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Text
Imports System.Environment
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.Net.Mail
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabs
Imports Infragistics.Win.UltraWinDock
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinSchedule
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGauge
Imports ObdeVia.Rhythm.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both buttons: the sender decides whether the CheckBoxes in ugbOutPutData
    ''' are all checked (btnAllCheck) or all cleared (btnReleaseCheck).
    ''' </summary>
    Private Sub btnAllCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCheck.Click, btnReleaseCheck.Click
        Dim bln As Boolean
        If sender.Equals(btnAllCheck) Then
            bln = True
        Else
            bln = False
        End If

        Dim ctlTmp As Control
        ' Only direct children of ugbOutPutData are visited, so a checkbox nested inside another
        ' container in the group is not changed.
        For Each ctlTmp In ugbOutPutData.Controls
            If TypeOf ctlTmp Is CheckBox Then
                DirectCast(ctlTmp, CheckBox).Checked = bln
            End If
        Next
    End Sub
    '#Region "ﾃﾞｰﾀ抽出条件設定 クリック処理"
    Private Sub chCond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCondAge.CheckedChanged, chkCondBirthYear.CheckedChanged, chkCondBloodType.CheckedChanged, chkCondHoroscope.CheckedChanged, chkCondSex.CheckedChanged, _
            chkCondBirthDay.CheckedChanged, chkCondBirthMonth.CheckedChanged, chkCondEnquete5.CheckedChanged, chkCondEnquete4.CheckedChanged, chkCondEnquete3.CheckedChanged, _
            chkCondMedia.CheckedChanged, chkCondEnquete2.CheckedChanged, chkCondEnquete1.CheckedChanged, chkCondOccupation.CheckedChanged, chkCondStatus.CheckedChanged, _
            chkCondPref.CheckedChanged, chkCondAnniversaryDay.CheckedChanged, chkCondAnniversaryMonth.CheckedChanged, chkCondAddress.CheckedChanged

        ' Range conditions toggle a From/To combo pair, and the address condition toggles the text
        ' box. List conditions choose a button and label pair, which the block after the Select
        ' handles.
        Dim chkCond As CheckBox = CType(sender, CheckBox)
        Dim btnCond As Button = Nothing
        Dim lblCond As Label = Nothing

        Select Case chkCond.Name
            Case "chkCondBirthYear"
                cboCondBirthYearFrom.Enabled = chkCond.Checked
                cboCondBirthYearTo.Enabled = chkCond.Checked
            Case "chkCondBirthMonth"
                cboCondBirthMonthFrom.Enabled = chkCond.Checked
                cboCondBirthMonthTo.Enabled = chkCond.Checked
            Case "chkCondBirthDay"
                cboCondBirthDayFrom.Enabled = chkCond.Checked
                cboCondBirthDayTo.Enabled = chkCond.Checked
            Case "chkCondAge"
                cboCondAgeFrom.Enabled = chkCond.Checked
                cboCondAgeTo.Enabled = chkCond.Checked
            Case "chkCondSex"
                btnCond = btnCondSex
                lblCond = lblCondSex
            Case "chkCondHoroscope"
                btnCond = btnCondHoroscope
                lblCond = lblCondHoroscope
            Case "chkCondBloodType"
                btnCond = btnCondBloodType
                lblCond = lblCondBloodType
            Case "chkCondAnniversaryMonth"
                btnCond = btnCondAnniversaryMonth
                lblCond = lblCondAnniversaryMonth
            Case "chkCondAnniversaryDay"
                btnCond = btnCondAnniversaryDay
                lblCond = lblCondAnniversaryDay
            Case "chkCondPref"
                btnCond = btnCondPref
                lblCond = lblCondPref
            Case "chkCondAddress"
                ' When the address condition is switched on and the box still holds the fixed hint
                ' text, the box is emptied so the hint is not taken as a search term.
                If chkCond.CheckState = CheckState.Checked AndAlso _
                    txtCondAddress.Text.Equals("手入力(県、建物名以外)") Then
                    txtCondAddress.Text = String.Empty
                End If

                txtCondAddress.Enabled = chkCond.Checked
            Case "chkCondOccupation"
                btnCond = btnCondOccupation
                lblCond = lblCondOccupation
            Case "chkCondMedia"
                btnCond = btnCondMedia
                lblCond = lblCondMedia
            Case "chkCondStatus"
                btnCond = btnCondStatus
                lblCond = lblCondStatus
            Case "chkCondEnquete1"
                btnCond = btnCondEnquete1
                lblCond = lblCondEnquete1
            Case "chkCondEnquete2"
                btnCond = btnCondEnquete2
                lblCond = lblCondEnquete2
            Case "chkCondEnquete3"
                btnCond = btnCondEnquete3
                lblCond = lblCondEnquete3
            Case "chkCondEnquete4"
                btnCond = btnCondEnquete4
                lblCond = lblCondEnquete4
            Case "chkCondEnquete5"
                btnCond = btnCondEnquete5
                lblCond = lblCondEnquete5
        End Select

        ' Only the list conditions set both btnCond and lblCond. The range and address cases leave
        ' them Nothing and skip this block.
        If btnCond IsNot Nothing AndAlso lblCond IsNot Nothing Then
            btnCond.Enabled = chkCond.Checked
            lblCond.Enabled = chkCond.Checked
            ' lblCond.Tag holds the index array stored by btnCond_Click. Nothing there means no
            ' selection yet, so ticking the box opens the picker straight away.
            If chkCond.CheckState = CheckState.Checked AndAlso lblCond.Tag Is Nothing Then
                btnCond_Click(btnCond, New EventArgs)
                ' If the dialog was cancelled or returned nothing, Tag is still Nothing and the
                ' box is unticked again. That raises this handler once more with Checked False,
                ' which only disables the button and label.
                If lblCond.Tag Is Nothing Then
                    chkCond.Checked = False
                End If
            End If
        End If
    End Sub

    'クリック処理
    Private Sub btnCond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnCondEnquete5.Click, btnCondEnquete4.Click, btnCondEnquete2.Click, btnCondEnquete1.Click, btnCondOccupation.Click, _
        btnCondEnquete3.Click, btnCondStatus.Click, btnCondMedia.Click, btnCondBloodType.Click, btnCondPref.Click, _
        btnCondAnniversaryDay.Click, btnCondAnniversaryMonth.Click, btnCondHoroscope.Click, btnCondSex.Click

        ' Maps the clicked button to its item list, checkbox and label. It then opens
        ' frmDataExtractCondition preset with the label's current Tag and writes the result back
        ' to the label.
        Dim btnCond As Button = CType(sender, Button)
        Dim chkCond As CheckBox = Nothing
        Dim lblCond As Label = Nothing
        Dim lstTmp As ArrayList = Nothing
        Dim intBunrui As Integer() = Nothing

        Select Case btnCond.Name
            Case "btnCondSex"
                lstTmp = cboSex.DataSource
                chkCond = chkCondSex
                lblCond = lblCondSex
            Case "btnCondHoroscope"
                lstTmp = cboHoroscope.DataSource
                chkCond = chkCondHoroscope
                lblCond = lblCondHoroscope
            Case "btnCondBloodType"
                lstTmp = cboBloodType.DataSource
                chkCond = chkCondBloodType
                lblCond = lblCondBloodType
            Case "btnCondAnniversaryMonth"
                Dim lstMonth As New ArrayList
                Dim i As Integer
                ' Builds the month items with values 1 to 12; for example, i = 2 gives value 3
                ' with text "3月".
                For i = 0 To 11
                    lstMonth.Add(New ComboItem(CByte(i + 1), (i + 1).ToString + "月"))
                Next
                lstTmp = lstMonth
                chkCond = chkCondAnniversaryMonth
                lblCond = lblCondAnniversaryMonth
            Case "btnCondAnniversaryDay"
                Dim lstDay As New ArrayList
                Dim i As Integer
                ' The day list always runs 1 to 31 whatever the month; i = 30 gives value 31 and
                ' text "31日".
                For i = 0 To 30
                    lstDay.Add(New ComboItem(CByte(i + 1), (i + 1).ToString + "日"))
                Next
                lstTmp = lstDay
                chkCond = chkCondAnniversaryDay
                lblCond = lblCondAnniversaryDay
            Case "btnCondPref"
                Dim lstPref As New ArrayList
                ' Prefecture items are numbered by position from 1, so the first name returned
                ' gets value 1. CByte throws OverflowException if the list grows past 255 entries.
                Dim num As String() = ComboList.GetPrefList(False)
                Dim intCnt As Integer
                For intCnt = 0 To UBound(num)
                    lstPref.Add(New ComboItem(CByte(intCnt + 1), num(intCnt)))
                Next
                lstTmp = lstPref
                chkCond = chkCondPref
                lblCond = lblCondPref
            Case "btnCondOccupation"
                lstTmp = cboOccupation.DataSource
                chkCond = chkCondOccupation
                lblCond = lblCondOccupation
            Case "btnCondMedia"
                lstTmp = cboMedia.DataSource
                chkCond = chkCondMedia
                lblCond = lblCondMedia
            Case "btnCondStatus"
                lstTmp = cboStatus1.DataSource
                chkCond = chkCondStatus
                lblCond = lblCondStatus
            Case "btnCondEnquete1"
                lstTmp = cboUnquete1.DataSource
                chkCond = chkCondEnquete1
                lblCond = lblCondEnquete1
            Case "btnCondEnquete2"
                lstTmp = cboUnquete2.DataSource
                chkCond = chkCondEnquete2
                lblCond = lblCondEnquete2
            Case "btnCondEnquete3"
                lstTmp = cboUnquete3.DataSource
                chkCond = chkCondEnquete3
                lblCond = lblCondEnquete3
            Case "btnCondEnquete4"
                lstTmp = cboUnquete4.DataSource
                chkCond = chkCondEnquete4
                lblCond = lblCondEnquete4
            Case "btnCondEnquete5"
                lstTmp = cboUnquete5.DataSource
                chkCond = chkCondEnquete5
                lblCond = lblCondEnquete5
        End Select

        ' Every button in the Handles list has a Case above, so lblCond and chkCond are set here.
        ' An earlier selection kept as Integer() is passed so the dialog opens with it ticked.
        If lblCond.Tag IsNot Nothing Then
            intBunrui = CType(lblCond.Tag, Integer())
        End If

        Dim frmDataExtractCond As New frmDataExtractCondition(chkCond.Text, lstTmp, intBunrui)

        frmDataExtractCond.Owner = Me
        Dim dlg As DialogResult = frmDataExtractCond.ShowDialog()

        ' Only OK or Yes applies the result; any other answer leaves the label's Tag and text as
        ' they were.
        If dlg = DialogResult.OK OrElse dlg = DialogResult.Yes Then
            intBunrui = frmDataExtractCond.SelectItemList
            ' An empty selection turns the condition off. Unticking raises chCond_CheckedChanged,
            ' which disables the button and label, and the Tag and text are then cleared.
            If intBunrui.Length <= 0 Then
                chkCond.Checked = False
                lblCond.Tag = Nothing
                lblCond.Text = String.Empty
            Else
                ' Tag keeps the index array for the next time the dialog opens, and Text shows the
                ' dialog's summary of the chosen items.
                lblCond.Tag = intBunrui
                lblCond.Text = frmDataExtractCond.SelectItemString
            End If
        End If
    End Sub
    Private Sub txtCondAddress_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCondAddress.Enter
        ' Selecting all the text on entry lets typing replace the hint text in one step.
        txtCondAddress.SelectAll()
    End Sub
    Private Sub txtCondAddress_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCondAddress.Validated
        ' Leaving the address box empty switches the condition off, so an empty address is never
        ' kept as an active condition.
        If String.IsNullOrEmpty(txtCondAddress.Text) Then
            chkCondAddress.Checked = False
        End If
    End Sub
    '#End Region
    '-------------------------------------------------------------------------------
    '　会員名簿タブ3を消去
    '-------------------------------------------------------------------------------
    Private Sub ClearCustomer3()
        ' m_blnNoModifyEvent is saved and set True so that clearing the controls is not counted as
        ' a user edit. The earlier value is restored at the end, so a caller that had already set
        ' it keeps its setting.
        Dim blnNotModify As Boolean = m_blnNoModifyEvent
        m_blnNoModifyEvent = True

        txtMemberName3.Text = ""
        txtMemberKana3.Text = ""
        txtMemberNo3.Text = ""

        btnInputHistoryMemo.Enabled = False
        dgvMemberNote.DataSource = Nothing
        txtMemberNoteDetails.Text = ""
        lnkMemoFilePath.Text = String.Empty
        ' Restores the default unbound Delete, ActDate and NoteTitle layout after the memo data
        ' source is removed.
        Call InitGridColumnNote()

        ' Unbinds the appointments and resets the day looks on uclRhythmSales1, removing the
        ' memo-date styling that DispMemo applied for the previous customer.
        uciRhythmSales1.DataBindingsForAppointments.SetDataBinding(Nothing, "")
        uclRhythmSales1.ResetDateLooks(CType(3, LookObjects))

        ' Save stays disabled until something else enables it again.
        btnTab4Save.Enabled = False
        m_blnNoModifyEvent = blnNotModify
    End Sub

    '-------------------------------------------------------------------------------
    '　会員名簿タブ3　グリッドを初期化
    '　　引　数：なし
    '-------------------------------------------------------------------------------
    Private Sub InitGrid3()

        ' Hooks vsbGridNote_VisibleChanged onto the grid's internal vertical scroll bar, found by
        ' scanning the grid's child controls, and then builds the columns.
        With dgvMemberNote
            'コントロール内の垂直スクロールバー取得
            For Each ctl As Control In .Controls
                ' The type comparison is exact, so only a control of the VScrollBar type itself
                ' matches, not a subclass.
                If ctl.GetType Is GetType(VScrollBar) Then
                    Dim vsb As VScrollBar = CType(ctl, VScrollBar)
                    AddHandler vsb.VisibleChanged, AddressOf vsbGridNote_VisibleChanged
                End If
            Next

            'グリッド列設定
            Call InitGridColumnNote()
        End With
    End Sub

    ''' <summary>
    ''' Columns are cleared first so repeated calls do not add duplicates. AdjustGridNote looks
    ''' these columns up by the names set here.
    ''' </summary>
    Private Sub InitGridColumnNote()
        With dgvMemberNote
            '初期化
            .Columns.Clear()

            '削除列
            Dim chkDelete As New DataGridViewCheckBoxColumn
            With chkDelete
                .Name = "Delete"
                .HeaderText = "削除"
                .FlatStyle = FlatStyle.Standard
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With

            '日付列
            Dim clmDate As New DataGridViewTextBoxColumn
            With clmDate
                .Name = "ActDate"
                .HeaderText = "日付"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            '件名列
            Dim clmTitle As New DataGridViewTextBoxColumn
            With clmTitle
                .Name = "NoteTitle"
                .HeaderText = "件  名"
                .SortMode = DataGridViewColumnSortMode.Automatic
            End With

            .Columns.Add(chkDelete)
            .Columns.Add(clmDate)
            .Columns.Add(clmTitle)

            'グリッドサイズ調整
            Call AdjustGridNote()
        End With

    End Sub

    ''' <summary>
    ''' Gives NoteTitle whatever width is left after the border and the two fixed columns. For
    ''' example, a 400-pixel grid with a 1-pixel border gives 400 − 3 − 50 − 88 = 259.
    ''' </summary>
    Private Sub AdjustGridNote()
        Dim gridWidth As Integer

        With dgvMemberNote
            'グリッドの幅
            gridWidth = .Width
            ' The thicker 3D border is subtracted only when Fixed3D is set and visual styles are
            ' off. In every other case the plain border size is used.
            If (.BorderStyle = BorderStyle.Fixed3D) And (IsThemeActive() = False) Then
                gridWidth -= SystemInformation.Border3DSize.Width * 2 + 1
            Else
                gridWidth -= SystemInformation.BorderSize.Width * 2 + 1
            End If

            '列のヘッダーの高さ・行高
            .ColumnHeadersHeight = 34
            .RowTemplate.Height = 25

            '各列の幅
            With .Columns("Delete")
                .Width = 50
                gridWidth -= .Width
            End With

            With .Columns("ActDate")
                .Width = 88
                gridWidth -= .Width
            End With

            ' Needs columns named Delete, ActDate and NoteTitle; both InitGridColumnNote and
            ' DispMemo provide them.
            .Columns("NoteTitle").Width = gridWidth

            Dim row As DataGridViewRow
            ' Rows already in the grid do not pick up RowTemplate changes, so each row's height is
            ' reset here.
            For Each row In .Rows
                row.Height = .RowTemplate.Height
            Next
        End With
    End Sub

    '-------------------------------------------------------------------------------
    '　会員名簿タブ3　会員情報を表示
    '　　引　数：dtCustomer - 会員DataTable
    '-------------------------------------------------------------------------------

    Private Sub DisplayCustomer3(ByVal dtCustomer As RhythmDBDataSet.CustomerDataTable)
        '会員情報の表示
        txtMemberName3.Text = CStr(dtCustomer.Rows(0)("CustomerName"))    '氏名
        ' Reads only row 0, so the table must hold at least one row. CStr throws on a DBNull name
        ' or kana.
        txtMemberKana3.Text = CStr(dtCustomer.Rows(0)("CustomerKana"))    'フリガナ

        '顧客Noを表示
        If dtCustomer.Rows(0)("CustomerNo") IsNot DBNull.Value Then
            ' A null CustomerNo leaves the field's previous text in place; ClearCustomer3 is what
            ' empties it.
            txtMemberNo3.Text = CStr(dtCustomer.Rows(0)("CustomerNo"))
        End If

        ' The calendar starts one month before today; today in May makes April the first month
        ' shown.
        umvmRecordCalender.FirstMonth = umvmRecordCalender.CalendarInfo.GetMonth( _
            DateTime.Today.AddMonths(-1))

        '追加ボタン
        btnInputHistoryMemo.Enabled = True

        '記録タブ表示
        Call DispMemo()
    End Sub

    '-------------------------------------------------------------------------------
    '　メモ記録表示
    '-------------------------------------------------------------------------------
    Private Sub DispMemo()
        ' Loads the notes of the customer in row 0 of m_dtEditCustomer, not the table passed to
        ' DisplayCustomer3, into a new adapter and table. RegCustomer3 saves through these same
        ' fields.
        m_adpCustomerNote = New ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters.CustomerNoteTableAdapter()
        m_dtCustomerNote = New RhythmDBDataSet.CustomerNoteDataTable()
        m_adpCustomerNote.FillByCustomerID(m_dtCustomerNote, m_dtEditCustomer.Rows.Item(0)("CustomerID"))
        ' Removing the unbound layout before binding lets the grid generate its columns from the
        ' CustomerNote table.
        dgvMemberNote.Columns.Clear()
        Dim dv As New DataView
        dv.Table = m_dtCustomerNote
        ' Sorting by date and then by LineNo makes the last grid row the newest note, which the
        ' end of this method scrolls to.
        dv.Sort = "ActDate,LineNo"
        ' The grid's window exists before binding: Mono drops generated columns when it is created.
        Dim hwndNote As IntPtr = dgvMemberNote.Handle
        dgvMemberNote.DataSource = dv
        dgvMemberNote.AllowUserToResizeRows = False

        '削除列
        Dim chkDelete As New DataGridViewCheckBoxColumn
        With chkDelete
            .HeaderText = "削除"
            .Name = "Delete"
            .Width = 40
            .FlatStyle = FlatStyle.Standard
        End With

        ' The unbound Delete column is added after binding, so it comes after the generated
        ' columns until DisplayIndex 0 moves it to the left.
        dgvMemberNote.Columns.Add(chkDelete)

        ' These names come from the CustomerNote table. If a column is absent, Item returns
        ' Nothing and setting its property throws.
        dgvMemberNote.Columns.Item("CustomerID").Visible = False
        dgvMemberNote.Columns.Item("LineNo").Visible = False
        With dgvMemberNote.Columns.Item("ActDate")
            .HeaderText = "日付"
            .Width = 69
            .ReadOnly = True
        End With
        With dgvMemberNote.Columns.Item("NoteTitle")
            .HeaderText = "件  名"
            .Width = 170
            .ReadOnly = True
        End With

        dgvMemberNote.Columns.Item("NoteDetail").Visible = False
        dgvMemberNote.Columns.Item("FilePath").Visible = False
        dgvMemberNote.Columns.Item("Delete").DisplayIndex = 0

        Call AdjustGridNote()

        ' SetGridScrollbar is wired only to the first vertical scroll bar found.
        For Each ctl As Control In dgvMemberNote.Controls
            If ctl.GetType Is GetType(VScrollBar) Then
                Dim vsb As VScrollBar = CType(ctl, VScrollBar)
                'グリッドの縦スクロールバーとタイトル列にイベントハンドラ設定
                SetGridScrollbar(vsb, "NoteTitle")
                Exit For
            End If
        Next

        Dim row As DataGridViewRow
        For Each row In dgvMemberNote.Rows
            ' ActDate holds an eight-character date string that Utility.Str8ToDate parses. Each
            ' note's day is shown bold in m_ColorNoteFont on uclRhythmSales1, and two notes on one
            ' day simply style that day twice.
            If row.Cells("ActDate").Value IsNot Nothing AndAlso _
                row.Cells("ActDate").Value IsNot DBNull.Value Then
                Dim dt As DateTime = Utility.Str8ToDate(CStr(row.Cells("ActDate").Value))
                uclRhythmSales1.GetDayLook(dt, True).Appearance.ForeColor = m_ColorNoteFont
                uclRhythmSales1.GetDayLook(dt, True).Appearance.FontData.Bold = DefaultableBoolean.True

                '#Region "Dateオブジェクトと対応をとる (日付重複行用)"
                row.Tag = dt
                '#End Region
            End If
        Next

        '最新日付表示
        If dgvMemberNote.Rows.Count > 0 Then
            ' When tab index 3 is selected, ugrMemberNote is enabled for the scroll and selection
            ' below and then set back to its earlier state.
            Dim blnTabEnableBefore As Boolean = False
            If utcRhythmSales.SelectedTab.Index = 3 Then
                blnTabEnableBefore = ugrMemberNote.Enabled
                ugrMemberNote.Enabled = True
            End If
            ' Scrolls so the last, newest row is visible and selects its date cell.
            dgvMemberNote.FirstDisplayedScrollingRowIndex = dgvMemberNote.Rows.Count - 1
            dgvMemberNote.Rows(dgvMemberNote.Rows.Count - 1).Cells("ActDate").Selected = True
            If utcRhythmSales.SelectedTab.Index = 3 Then
                ugrMemberNote.Enabled = blnTabEnableBefore
            End If
        End If

    End Sub
    '-------------------------------------------------------------------------------
    '　会員名簿タブ3　保存ボタン（保存）
    '-------------------------------------------------------------------------------
    Private Sub btnTab4Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTab4Save.Click
        ' After Yes or OK the memo changes are saved, the customer is reloaded by its current
        ' CustomerID, and only then is m_blnModify cleared.
        Dim dlgRes As DialogResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.AskRegistration)
        If dlgRes = DialogResult.Yes OrElse dlgRes = DialogResult.OK Then
            '保存処理
            Call RegCustomer3()
            '再読み込み
            Call ReferCustomer(CInt(m_dtEditCustomer.Rows.Item(0)("CustomerID")))

            m_blnModify = False
        End If
    End Sub

    '-------------------------------------------------------------------------------
    '　会員名簿タブ3　登録確認
    '-------------------------------------------------------------------------------
    Private Function ConfirmReg3() As DialogResult
        ' Returns the user's answer, OK when there is nothing to ask, or Cancel after an
        ' ApplicationException. Callers can treat Cancel as a reason to stay put.
        If m_blnModify Then
            If m_dtEditCustomer.Rows.Count > 0 Then
                Try
                    Dim dlgRes As DialogResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.AskCustomerSave)

                    Select Case dlgRes
                        Case DialogResult.OK, DialogResult.Yes
                            Call RegCustomer3()
                            Call ReferCustomer(CInt(m_dtEditCustomer.Rows.Item(0)("CustomerID")))
                            m_blnModify = False

                        ' No discards the edits by redrawing the form from m_dtEditCustomer
                        ' through DisplayCustomer, not DisplayCustomer3.
                        Case DialogResult.No
                            '入力内容を会員情報の表示に戻す
                            DisplayCustomer(m_dtEditCustomer)
                            m_blnModify = False
                    End Select
                    ' Any other answer, such as Cancel, leaves m_blnModify True and is returned
                    ' unchanged.
                    Return dlgRes
                Catch aplExcept As System.ApplicationException
                    MessageBox_Rhythm.Show(aplExcept.Message, EnumDef.MessageBoxIconMode.ModifiedError)
                    Return DialogResult.Cancel
                End Try
            Else
                ' With no customer loaded, the tab is cleared and OK is reported, the same result
                ' as after a save.
                Call ClearCustomer3()
                '顧客データがあった場合と動作を統一
                m_blnModify = False
                Return DialogResult.OK
            End If
        Else
            Return DialogResult.OK
        End If
    End Function

    '-------------------------------------------------------------------------------
    '　会員名簿タブ3　最終登録の確認
    '-------------------------------------------------------------------------------
    Private Function ConfirmFinalReg3() As DialogResult
        ' Unlike ConfirmReg3, this saves only on Yes, not OK. It does not reload, does not clear
        ' m_blnModify and catches no exceptions.
        If m_blnModify Then
            Dim dlgRes As DialogResult = MessageBox_Rhythm.Show(EnumDef.MessageBoxTextMode.AskCustomerSave)
            If dlgRes = DialogResult.Yes Then Call RegCustomer3()

            Return dlgRes
        Else
            Return DialogResult.OK
        End If
    End Function

    '-------------------------------------------------------------------------------
    '　会員名簿タブ3　データベースに登録
    '-------------------------------------------------------------------------------
    Private Sub RegCustomer3()
        Try
            ' Commits the cell being edited first, so a ticked Delete box or edited text reaches
            ' the cell values read below.
            dgvMemberNote.EndEdit()
            ' Under Mono a memo edited through the cells stays an open edit of the current row until
            ' the binding ends it, and Update would not see it.
            dgvMemberNote.BindingContext(dgvMemberNote.DataSource).EndCurrentEdit()

            '削除行を収集する
            Dim alDeleteTarget As New ArrayList()
            ' Rows to delete are collected first and deleted in a second loop, because deleting
            ' bound rows changes the grid's Rows collection while it is being walked.
            Dim row As DataGridViewRow
            For Each row In dgvMemberNote.Rows
                ' CBool of an untouched Delete cell, whose value is Nothing, gives False, so only
                ' ticked rows are collected.
                If CBool(row.Cells("Delete").Value) Then
                    alDeleteTarget.Add(row)
                End If
            Next

            Dim rowDeleteTarget As DataGridViewRow
            For Each rowDeleteTarget In alDeleteTarget
                ' The grid's new-row placeholder has no DataBoundItem and is skipped here.
                Dim drv As DataRowView = DirectCast(rowDeleteTarget.DataBoundItem, DataRowView)
                If drv IsNot Nothing Then
                    ' Delete marks a saved row as Deleted in m_dtCustomerNote and drops a
                    ' never-saved Added row, so Update issues a DELETE only for rows that exist in
                    ' the database.
                    drv.Row.Delete()
                End If
            Next

            ' Update sends the inserted, changed and deleted rows through the adapter's commands
            ' in one call.
            m_adpCustomerNote.Update(m_dtCustomerNote)

        Catch ex As Exception
            ' Throw with no argument keeps the original stack trace. ConfirmReg3 catches an
            ' ApplicationException raised from here.
            Throw
        End Try
    End Sub

    '＜メモメール＞
    Private Sub btnMemoMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoMail.Click
        ' Only the first fully selected row is sent; if no whole row is selected, nothing happens.
        If dgvMemberNote.SelectedRows.Count > 0 Then
            NoteMailSend(dgvMemberNote.SelectedRows(0).Index)
        End If
    End Sub
    Private Sub cnsMemberNoteMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cnsMemberNoteMail.Click
        If dgvMemberNote.SelectedRows.Count > 0 Then
            NoteMailSend(dgvMemberNote.SelectedRows(0).Index)
        End If
    End Sub
    ''' <summary>
    ''' Builds a mailto URL with no recipient and opens it through OpenWithShell. The subject is the
    ''' customer name followed by " 様のメモ", and the body holds the date, the title and the detail,
    ''' separated by blank lines.
    ''' </summary>
    Private Sub NoteMailSend(ByVal ri As Integer)
        'URL の作成
        Dim url As New StringBuilder

        url.Append("mailto:")      'メーラーで開く

        'Subject
        url.Append("?subject=" & EscapeMailtoText(Convert.ToString(m_dtEditCustomer.Rows.Item(0)("CustomerName"))) & " 様のメモ")

        Dim body As New StringBuilder
        ' EditedFormattedValue gives the date as the grid shows it, not the raw stored string.
        body.Append("日付: " & EscapeMailtoText(Convert.ToString(dgvMemberNote("ActDate", ri).EditedFormattedValue)))
        body.Append("%0D%0A%0D%0A")
        body.Append(EscapeMailtoText(Convert.ToString(dgvMemberNote("NoteTitle", ri).Value)))
        body.Append("%0D%0A%0D%0A")
        ' A DBNull NoteDetail ends the body after the title and its blank line.
        If dgvMemberNote("NoteDetail", ri).Value IsNot DBNull.Value Then
            ' Every line break, CR LF or a lone CR or LF, becomes %0D%0A.
            body.Append(EscapeMailtoText(CStr(dgvMemberNote("NoteDetail", ri).Value)))
        End If

        url.Append("&body=" & body.ToString)
        OpenWithShell(url.ToString)
    End Sub

    ''' <summary>
    ''' "%" is replaced first so the "%" signs added by later replacements are not escaped twice;
    ''' "50% &amp; up" becomes "50%25 %26 up". Spaces and non-ASCII text are left as they are.
    ''' </summary>
    Private Function EscapeMailtoText(ByVal text As String) As String
        Dim sb As New StringBuilder(text)
        sb.Replace("%", "%25")
        sb.Replace("&", "%26")
        sb.Replace("#", "%23")
        sb.Replace("?", "%3F")
        sb.Replace("+", "%2B")
        ' CRLF is collapsed to LF before lone CRs are handled, so "a" CRLF "b" gives "a%0D%0Ab"
        ' with one break, not two.
        sb.Replace(vbCrLf, vbLf)
        sb.Replace(vbCr, vbLf)
        sb.Replace(vbLf, "%0D%0A")
        Return sb.ToString()
    End Function

    Private Sub btnInputHistoryMemo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInputHistoryMemo.Click
        AddHistoryMemo(Nothing)
    End Sub

End Class
