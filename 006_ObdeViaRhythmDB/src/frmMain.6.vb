' Drives the customer search and customer-edit state of the main form. All customers are loaded
' once into m_dtAllCustomer, and each search filters that table in memory: by the first kana
' character from the row buttons, or by phone digits typed in the dock flyout. Opening a customer
' from either grid goes through GridToCustomer, which asks ConfirmReg about the current tab first,
' then ReferCustomer and DisplayCustomer. m_blnNoModifyEvent stays set while controls are filled
' or cleared, so the change handlers do not mark the record modified. The file also sets which zip
' search buttons are enabled and runs a database compaction at most about every 30 days.
Imports System.Drawing.Printing   'プリントドキュメント
Imports System.Threading          'スレッド（進捗状況表示用）

Imports ObdeVia.Rhythm.Shared.PC

Imports ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters
Imports ObdeVia.Library.XMLToolbar

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolTip

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " 顧客検索タブ初期設定/制御 "
    ''' <summary>
    ''' Rebinds the customer grid to a DataView sorted by CustomerKana over the table it is given,
    ''' either the full m_dtAllCustomer or a filtered copy. It then hides every column except
    ''' CustomerName. Hidden columns such as CustomerID stay in the row cells, and GridToCustomer
    ''' later reads them.
    ''' </summary>
    Private Sub DispList(ByVal dtCustomer As DataTable)
        ' DataGridView にデータを詰める
        Dim dvCustomer As New DataView()
        dvCustomer.Table = dtCustomer
        dvCustomer.Sort = "CustomerKana"
        ' The grid's window exists before binding: Mono drops generated columns when it is created.
        Dim hwndSearch As IntPtr = dgvMemberSearch.Handle
        dgvMemberSearch.DataSource = dvCustomer

        ''' GridView の 列を 変更 する
        ' 1) 行ヘッダーを非表示
        dgvMemberSearch.RowHeadersVisible = False
        ' 2) 行の高さ変更不可
        dgvMemberSearch.AllowUserToResizeRows = False

        ' 3) カラム数を減らす
        dgvMemberSearch.ColumnHeadersHeight = 34
        ' Columns are matched by name, so any other column in the table is hidden. Only
        ' CustomerName is shown, with sorting turned off so the kana order set above is kept.
        For i As Integer = 0 To dgvMemberSearch.ColumnCount - 1
            Select Case dgvMemberSearch.Columns(i).Name
                Case "CustomerName"
                    dgvMemberSearch.Columns(i).HeaderText = "顧客名"
                    dgvMemberSearch.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    dgvMemberSearch.Columns(i).Width = 143
                Case Else
                    dgvMemberSearch.Columns(i).Visible = False
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Loads every customer once into m_dtAllCustomer. All kana and phone searches then filter this
    ''' table in memory instead of querying again.
    ''' </summary>
    Private Sub InitializeMemberSearch()
        Dim adpCustomer As New CustomerTableAdapter
        adpCustomer.Fill(m_dtAllCustomer)

        '電話番号列の作成
        Dim dcTemp As DataColumn
        ' The IndexOf check lets this run more than once without adding a second SearchTel column,
        ' which Columns.Add would reject as a duplicate name.
        If m_dtAllCustomer.Columns.IndexOf("SearchTel") < 0 Then
            dcTemp = New DataColumn("SearchTel", GetType(String))
            m_dtAllCustomer.Columns.Add(dcTemp)
        End If
        ' SearchTel joins the three numbers with hyphens removed and "|" between them, so one LIKE
        ' filter covers all three. A DBNull number becomes an empty segment. Example: TelNo
        ' "012-345", empty KeitaiNo and OfficeTelNo "0-6" give "012345||06".
        For Each dr As DataRow In m_dtAllCustomer.Rows
            Dim sb As New System.Text.StringBuilder
            '検索用電話番号リスト
            sb.Append(Replace(dr("TelNo").ToString, "-", ""))
            sb.Append("|" & Replace(dr("KeitaiNo").ToString, "-", ""))
            sb.Append("|" & Replace(dr("OfficeTelNo").ToString, "-", ""))
            dr("SearchTel") = sb.ToString
        Next
        DispAllMemberSearch()

        ' The count is stored before AllowNewInput runs, because in test mode that method compares
        ' it with the test limit.
        m_intCustomerNum = m_dtAllCustomer.Rows.Count
        AllowNewInput(m_intOpeMode <> 1)    ' excluding 修正
    End Sub
    ''' <summary>
    ''' Returns to the unfiltered list. m_strGyo becomes a single Nothing element and the whole-row
    ''' and character buttons are disabled, so no search can run against an empty row.
    ''' </summary>
    Private Sub DispAllMemberSearch()
        ReDim m_strGyo(0)
        btnMemberSearch_VAll.Enabled = False
        For i As Integer = 0 To 4
            m_btnMemberSearchV(i).Enabled = False
            m_btnMemberSearchV(i).Text = ""
        Next
        DispList(m_dtAllCustomer)
    End Sub
    Private Sub btnMemberSearch_All_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnMemberSearch_All.Click

        DispAllMemberSearch()
    End Sub
    ''' <summary>
    ''' Each kana-row button loads that row's half-width katakana into m_strGyo in order. SetKanaGyo
    ''' uses the first and last element as the range, so the order matters.
    ''' </summary>
    Private Sub btnMemberSearch_A_Click(ByVal sender As System.Object, _
                  ByVal e As System.EventArgs) Handles btnMemberSearch_A.Click
        ReDim m_strGyo(4)
        m_strGyo(0) = "ｱ"
        m_strGyo(1) = "ｲ"
        m_strGyo(2) = "ｳ"
        m_strGyo(3) = "ｴ"
        m_strGyo(4) = "ｵ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Ka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemberSearch_Ka.Click

        ReDim m_strGyo(4)
        m_strGyo(0) = "ｶ"
        m_strGyo(1) = "ｷ"
        m_strGyo(2) = "ｸ"
        m_strGyo(3) = "ｹ"
        m_strGyo(4) = "ｺ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Sa_Click(ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) Handles btnMemberSearch_Sa.Click
        ReDim m_strGyo(4)
        m_strGyo(0) = "ｻ"
        m_strGyo(1) = "ｼ"
        m_strGyo(2) = "ｽ"
        m_strGyo(3) = "ｾ"
        m_strGyo(4) = "ｿ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Ta_Click(ByVal sender As System.Object, _
                  ByVal e As System.EventArgs) Handles btnMemberSearch_Ta.Click
        ReDim m_strGyo(4)
        m_strGyo(0) = "ﾀ"
        m_strGyo(1) = "ﾁ"
        m_strGyo(2) = "ﾂ"
        m_strGyo(3) = "ﾃ"
        m_strGyo(4) = "ﾄ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Na_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnMemberSearch_Na.Click
        ReDim m_strGyo(4)
        m_strGyo(0) = "ﾅ"
        m_strGyo(1) = "ﾆ"
        m_strGyo(2) = "ﾇ"
        m_strGyo(3) = "ﾈ"
        m_strGyo(4) = "ﾉ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Ha_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnMemberSearch_Ha.Click
        ReDim m_strGyo(4)
        m_strGyo(0) = "ﾊ"
        m_strGyo(1) = "ﾋ"
        m_strGyo(2) = "ﾌ"
        m_strGyo(3) = "ﾍ"
        m_strGyo(4) = "ﾎ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Ma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemberSearch_Ma.Click

        ReDim m_strGyo(4)
        m_strGyo(0) = "ﾏ"
        m_strGyo(1) = "ﾐ"
        m_strGyo(2) = "ﾑ"
        m_strGyo(3) = "ﾒ"
        m_strGyo(4) = "ﾓ"
        SetKanaGyo()
    End Sub
    ''' <summary>
    ''' This row and the ﾜ row hold three characters instead of five, so DanButtonSet disables the
    ''' last two character buttons.
    ''' </summary>
    Private Sub btnMemberSearch_Ya_Click(ByVal sender As System.Object, _
          ByVal e As System.EventArgs) Handles btnMemberSearch_Ya.Click

        ReDim m_strGyo(2)
        m_strGyo(0) = "ﾔ"
        m_strGyo(1) = "ﾕ"
        m_strGyo(2) = "ﾖ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Ra_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnMemberSearch_Ra.Click

        ReDim m_strGyo(4)
        m_strGyo(0) = "ﾗ"
        m_strGyo(1) = "ﾘ"
        m_strGyo(2) = "ﾙ"
        m_strGyo(3) = "ﾚ"
        m_strGyo(4) = "ﾛ"
        SetKanaGyo()
    End Sub
    Private Sub btnMemberSearch_Wa_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnMemberSearch_Wa.Click
        ReDim m_strGyo(2)
        m_strGyo(0) = "ﾜ"
        m_strGyo(1) = "ｦ"
        m_strGyo(2) = "ﾝ"
        SetKanaGyo()
    End Sub
    ''' <summary>
    ''' Updates the character buttons first, then filters by the whole row, from the first to the
    ''' last element of m_strGyo inclusive.
    ''' </summary>
    Private Sub SetKanaGyo()
        DanButtonSet()
        SearchCustomerKana(m_strGyo(m_strGyo.GetLowerBound(0)), _
                           m_strGyo(m_strGyo.GetUpperBound(0)))
    End Sub
    ''' <summary>
    ''' Button i shows element i of m_strGyo converted to full-width hiragana, for display only.
    ''' m_strGyo keeps the half-width katakana that the filter compares against. Buttons past the
    ''' row's upper bound are blanked and disabled.
    ''' </summary>
    Private Sub DanButtonSet()
        btnMemberSearch_VAll.Enabled = True
        For i As Integer = 0 To 4
            If m_strGyo.GetUpperBound(0) >= i Then
                m_btnMemberSearchV(i).Text = StrConv(m_strGyo(i), VbStrConv.Wide Or VbStrConv.Hiragana)
                m_btnMemberSearchV(i).Enabled = True
            Else
                m_btnMemberSearchV(i).Enabled = False
                m_btnMemberSearchV(i).Text = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Re-runs the whole-row search for the row chosen last. This button is enabled only after a
    ''' row button has filled m_strGyo.
    ''' </summary>
    Private Sub btnMemberSearch_VAll_Click(ByVal sender As System.Object, _
           ByVal e As System.EventArgs) Handles btnMemberSearch_VAll.Click
        SearchCustomerKana(m_strGyo(m_strGyo.GetLowerBound(0)), _
                           m_strGyo(m_strGyo.GetUpperBound(0)))
    End Sub

    ''' <summary>
    ''' One handler serves all five character buttons. The sender's position in m_btnMemberSearchV
    ''' picks the same index in m_strGyo, and start and end are the same character, so only names
    ''' beginning with it are listed. Disabled buttons past the row length cannot raise Click, so
    ''' the index stays inside the array.
    ''' </summary>
    Private Sub btnMemberSearch_VA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemberSearch_V.Click, btnMemberSearch_VE.Click, btnMemberSearch_VI.Click, btnMemberSearch_VA.Click, btnMemberSearch_VU.Click

        For i As Integer = 0 To 4
            If sender.Equals(m_btnMemberSearchV(i)) Then
                SearchCustomerKana(m_strGyo(i), m_strGyo(i))
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Filters on the first character of CustomerKana with an inclusive string range. Example: the
    ''' ｶ row gives start "ｶ" and end "ｺ", keeping names whose first kana compares between them.
    ''' ToTable hands DispList a separate table holding only the matching rows.
    ''' </summary>
    Private Sub SearchCustomerKana(ByVal strStart As String, _
                                   ByVal strEnd As String)
        Dim dvTemp As New DataView
        dvTemp.Table = m_dtAllCustomer
        dvTemp.RowFilter = "SUBSTRING(CustomerKana,1,1)>='" & strStart _
                           & "' and SUBSTRING(CustomerKana,1,1)<='" & _
                           strEnd & "'"
        DispList(dvTemp.ToTable)
    End Sub
    Private Sub dgvCustomer_CellDoubleClick(ByVal sender As Object _
         , ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
            Handles dgvMemberSearch.CellDoubleClick
        ' A double-click on the column header has row index -1 and is ignored.
        If e.RowIndex >= 0 Then
            GridToCustomer(dgvMemberSearch.Rows(e.RowIndex))
        End If
    End Sub
#End Region    '顧客検索タブ初期設定/制御

#Region " 検索Dock関連 "
    Private Sub btnDockClose_Click(ByVal sender As System.Object,
                ByVal e As System.EventArgs) Handles btnDockClose.Click,
                        btnDockClose2.Click
        udmMember_Search.FlyIn()    'close
    End Sub
    ''' <summary>
    ''' Phone search runs on every keystroke. Hyphens are removed and full-width characters narrowed
    ''' so the input matches the stored SearchTel digits.
    ''' </summary>
    Private Sub txtTelSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelSearch.TextChanged

        Dim strTel As String = txtTelSearch.Text
        strTel = Replace(strTel, "-", "")
        strTel = StrConv(strTel, VbStrConv.Narrow)
        If Trim(strTel) <> "" Then

            'フィルタ式用に特殊文字をエスケープ
            Dim sbFilter As New System.Text.StringBuilder
            ' Inside a LIKE pattern, * and % are wildcards and [ ] are brackets, so each is
            ' wrapped in brackets to match it literally. A single quote is doubled so it cannot
            ' end the string literal in the filter expression.
            For Each ch As Char In strTel
                Select Case ch
                    Case "*"c, "%"c, "["c, "]"c
                        sbFilter.Append("[" & ch & "]")
                    Case "'"c
                        sbFilter.Append("''")
                    Case Else
                        sbFilter.Append(ch)
                End Select
            Next

            Dim dvCustomer As New DataView()
            dvCustomer.Table = m_dtAllCustomer
            ' The pattern has a wildcard on both sides, so the digits may occur anywhere in any of
            ' the three joined numbers.
            dvCustomer.RowFilter = "SearchTel like '*" & sbFilter.ToString & "*'"
            dvCustomer.Sort = "CustomerKana"
            ' Up to 300 matches are listed. Above that, only one row with the match count is shown
            ' instead of the customers.
            If dvCustomer.Count <= 300 Then
                'グリッドにデータを詰める
                With dgvTelSearch
                    ' Unbinding and clearing the columns removes the unbound HitTel or
                    ' SearchResult column left by the previous keystroke before rebinding.
                    .DataSource = Nothing
                    dgvTelSearch.Columns.Clear()
                    .DataSource = dvCustomer

                    For i As Integer = 0 To .ColumnCount - 1
                        Select Case .Columns(i).Name
                            Case "CustomerName"
                                .Columns(i).HeaderText = "顧客名"
                                .Columns(i).SortMode = _
                                        DataGridViewColumnSortMode.NotSortable
                                .Columns(i).Width = 95
                                .Columns(i).DisplayIndex = 0
                            Case Else
                                .Columns(i).Visible = False
                        End Select
                    Next
                    'hit電話番号列
                    Dim dgvTextBoxColumn1 As New DataGridViewTextBoxColumn()
                    With dgvTextBoxColumn1
                        .Name = "HitTel"
                        .HeaderText = "電話番号"
                        .DisplayIndex = 1
                        .Width = 120
                        .ReadOnly = True
                        .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                    End With
                    .Columns.Add(dgvTextBoxColumn1)
                    ' HitTel shows the first of the three numbers that contains the typed digits,
                    ' found with InStr on the unescaped input. Example: typing "345" against
                    ' "012345||06" splits into "012345", "" and "06", and shows "012345".
                    For Each gr As DataGridViewRow In .Rows
                        Dim arrhitTel As String() = Split(CStr(gr.Cells("SearchTel").Value), "|")
                        For i As Integer = 0 To UBound(arrhitTel)
                            If InStr(arrhitTel(i), strTel) > 0 Then
                                gr.Cells("HitTel").Value = arrhitTel(i)
                                Exit For
                            End If
                        Next
                    Next
                End With
            Else
                'Over
                'グリッドに件数を表示
                With dgvTelSearch
                    ' The count row is unbound and has no CustomerID column. The double-click and
                    ' Enter handlers therefore check DataSource before using a row.
                    .DataSource = Nothing
                    .Columns.Clear()
                    Dim dgvCustomerNum As New DataGridViewTextBoxColumn()
                    With dgvCustomerNum
                        .Name = "SearchResult"
                        .HeaderText = "検索結果"
                        .DisplayIndex = 0
                        .Width = 220
                        .ReadOnly = True
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                    End With
                    .Columns.Add(dgvCustomerNum)
                    .Rows.Add()
                    .Rows(0).Cells("SearchResult").Value = _
                        dvCustomer.Count.ToString & "件のデータを抽出"
                End With

            End If

        Else
            ' Blank input empties the grid. The flyout takes this path too when it clears the text
            ' box.
            dgvTelSearch.DataSource = Nothing
            dgvTelSearch.Columns.Clear()
        End If
    End Sub
    ''' <summary>
    ''' DataSource is Nothing while the grid shows only the count row or nothing at all. This check
    ''' keeps GridToCustomer from reading a CustomerID cell that does not exist.
    ''' </summary>
    Private Sub dgvTelSearch_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTelSearch.CellDoubleClick
        'Dock内顧客一覧DataGridView
        If e.RowIndex >= 0 AndAlso dgvTelSearch.DataSource IsNot Nothing Then
            GridToCustomer(dgvTelSearch.Rows(e.RowIndex))
        End If
    End Sub
    Private Sub dgvTelSearch_KeyDown(ByVal sender As Object,
                ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTelSearch.KeyDown

        ' Enter opens the selected row the same way as a double-click. Focus returns to the text
        ' box on every Enter so typing can continue.
        If e.KeyCode = Keys.Enter Then
            If dgvTelSearch.DataSource IsNot Nothing AndAlso
                            dgvTelSearch.SelectedRows.Count > 0 Then
                Dim intRow As Integer = dgvTelSearch.SelectedRows(0).Index
                GridToCustomer(dgvTelSearch.Rows(intRow))
            End If
            txtTelSearch.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Asks ConfirmReg about unsaved edits on the current tab first. On Cancel nothing changes and
    ''' the flyout stays open. Otherwise the customer whose ID is in the row's hidden CustomerID
    ''' cell is loaded and the flyout is closed.
    ''' </summary>
    Private Sub GridToCustomer(ByVal gr As DataGridViewRow)
        If ConfirmReg() = Windows.Forms.DialogResult.Cancel Then  '中止の場合  
        Else
            ReferCustomer(CInt(gr.Cells("CustomerID").Value))
            udmMember_Search.FlyIn() 'close
        End If
    End Sub
    ''' <summary>
    ''' Setting the text to empty raises TextChanged, which clears the phone result grid.
    ''' </summary>
    Private Sub udmMember_Search_BeforeShowFlyout(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinDock.CancelableControlPaneEventArgs) Handles udmMember_Search.BeforeShowFlyout
        '検索画面(Dock)遷移時に「電話番号」検索であればクリア
        If e.Pane.Text = "電話番号検索" Then
            txtTelSearch.Text = ""
        End If

    End Sub

#End Region '検索Dock関連

#Region " 各種設定変更/取得/判定 "
#Region " 別タブ遷移制御/モジュール間(タブ間)制御 "
    ''' <summary>
    ''' ConfirmReg deals with the edits on the tab being left, and a Cancel result keeps that tab
    ''' selected.
    ''' </summary>
    Private Sub utcRhythmSales_SelectedTabChanging(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangingEventArgs) Handles utcRhythmSales.SelectedTabChanging
        If ConfirmReg() = Windows.Forms.DialogResult.Cancel Then  '中止の場合 
            'タブキャンセル
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The search dock is enabled only while tab 1, 2 or 3 is selected.
    ''' </summary>
    Private Sub utcRhythmSales_SelectedTabChanged(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinTabControl.SelectedTabChangedEventArgs) Handles utcRhythmSales.SelectedTabChanged
        'タブ遷移後の処理を行う: Control制御
        Dim intTabIndex As Object = sender.SelectedTab.Index
        If intTabIndex >= 1 AndAlso intTabIndex <= 3 Then
            udmMember_Search.Enabled = True
        Else
            udmMember_Search.Enabled = False    'これでもflyinしてるときは検索ボタンを押せる
        End If

    End Sub
#End Region '別タブ遷移制御/モジュール間(タブ間)制御

#Region " 各コントロール状態(タブ)毎ボタン制御"
    ''' <summary>
    ''' There is no Handles clause, so this runs only for controls it is attached to at run time.
    ''' DisplayCustomer and ClearCustomer set m_blnNoModifyEvent while they fill controls, so those
    ''' programmatic changes do not mark the record modified or enable saving.
    ''' </summary>
    Private Sub cboCustomer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If m_blnNoModifyEvent Then
            '別のPCからの更新用  変更通知を受けた場合、更新しない。
        Else
            'コンボボックス入力状態
            m_blnModify = True  '変更あり
            ' GetTabIndex finds the tab page that holds the changed control. A result of -1 means
            ' none was found, and no save button is touched.
            Dim intTabIndex As Integer = GetTabIndex(sender)
            If intTabIndex > -1 Then
                Call AllowSaveButton(intTabIndex)
            End If


            'ボタン制御
            If m_dtEditCustomer.Rows.Count <= 0 Then
                ' With no customer loaded in m_dtEditCustomer the input counts as a new record, so
                ' new entry is enabled.
                btnTab1NewEntry.Enabled = True
            End If

        End If
        ' Runs even while events are suppressed, so the zip search buttons follow the address
        ' fields after a customer is displayed or cleared.
        txtSearchZipCodeEnableChange()
    End Sub
    ''' <summary>
    ''' Does the same as the combo handler, for text boxes, but without updating the zip buttons.
    ''' </summary>
    Private Sub txtCustomer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If m_blnNoModifyEvent Then
            '別のPCからの更新用　変更通知を受けた場合、更新しない。
        Else
            m_blnModify = True  '変更あり
            Dim intTabIndex As Integer = GetTabIndex(sender)
            If intTabIndex > -1 Then
                Call AllowSaveButton(intTabIndex)
            End If

            'ボタン制御
            If m_dtEditCustomer.Rows.Count <= 0 Then
                btnTab1NewEntry.Enabled = True
            End If
        End If
    End Sub
#End Region  'ボタン制御/取得
#End Region '各種設定変更/取得/判定

#Region " 起動時の諸設定、設定＆動作確認系メイン関数 "
    Private Sub btnEndProgram_Click(ByVal sender As System.Object, _
                  ByVal e As System.EventArgs) Handles btnTab1EndProgram.Click

        Call Me.Close()

    End Sub

    '********ツールトラップのCut,Copy,Paste,AllSelect機能を追加***********
    Private Sub tsmCutCopyPasteSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmCut.Click, tsmCopy.Click, tsmPaste.Click, tsmAllSelect.Click
        ' Menu items are told apart by Name. The action goes to the control the context menu was
        ' opened on.
        Dim tsmSender As System.Windows.Forms.ToolStripMenuItem = DirectCast(sender, System.Windows.Forms.ToolStripMenuItem)
        Dim tb As System.Windows.Forms.TextBoxBase = TryCast(cnsCopyPaste.SourceControl, System.Windows.Forms.TextBoxBase)
        If tb IsNot Nothing Then   'テキストボックス＆コンボボックスの場合
            Select Case tsmSender.Name  'メニュー項目による分岐
                Case tsmCut.Name
                    tb.Cut()
                Case tsmCopy.Name
                    tb.Copy()
                Case tsmPaste.Name
                    tb.Paste()
                Case tsmAllSelect.Name
                    tb.SelectAll()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Cut and Paste are enabled only when the text box is editable, and Cut and Copy only when
    ''' text is selected. For any other control the menu is cancelled, so the click handler never
    ''' gets a non-text-box source.
    ''' </summary>
    Private Sub cnsCopyPaste_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cnsCopyPaste.Opening
        Dim tb As System.Windows.Forms.TextBoxBase = TryCast(cnsCopyPaste.SourceControl, System.Windows.Forms.TextBoxBase)
        If Not tb Is Nothing Then 'テキストボックス、もしくわコンボボックスの場合
            If tb.ReadOnly Then   'ReadOnlyの場合
                tsmCut.Enabled = False  'Cut機能を封じる
                tsmPaste.Enabled = False  'Paste機能も封じる
                If tb.SelectionLength > 0 Then 'Copy対象項目があればコピー機能を許可
                    tsmCopy.Enabled = True
                Else
                    tsmCopy.Enabled = False
                End If
            Else
                tsmPaste.Enabled = True
                If tb.SelectionLength > 0 Then 'それ以外でcut/copy対象項目が選択されている場合
                    tsmCut.Enabled = True    'cut,copy機能許可
                    tsmCopy.Enabled = True
                Else
                    tsmCut.Enabled = False    'cut,copy機能を無効
                    tsmCopy.Enabled = False
                End If
            End If
        Else     'それ以外の場合にはコンテキストーメニューは開かせない
            e.Cancel = True
        End If
    End Sub

#Region " 顧客情報修正用 "
    ''' <summary>
    ''' FillByID reloads m_dtEditCustomer, the shared table the change handlers check for a loaded
    ''' customer. If no row has that ID, the form is cleared instead.
    ''' </summary>
    Private Sub ReferCustomer(ByVal intCustomerID As Integer)
        Dim dtCustomer As New RhythmDBDataSet.CustomerDataTable

        m_adpCustomer.FillByID(m_dtEditCustomer, intCustomerID)
        If m_dtEditCustomer.Rows.Count > 0 Then
            'お客様表示
            Call DisplayCustomer(m_dtEditCustomer)
        Else
            'クリア
            Call ClearCustomer()
        End If
    End Sub
    ''' <summary>
    ''' Clears first, then suppresses change events while the three tabs are filled and the mode is
    ''' set to 2. The earlier flag is saved and restored rather than set to False, so a caller that
    ''' already suppresses events keeps doing so.
    ''' </summary>
    Private Sub DisplayCustomer(ByVal dtCustomer As RhythmDBDataSet.CustomerDataTable)
        Dim blnWork As Boolean
        'クリア
        Call ClearCustomer()
        blnWork = m_blnNoModifyEvent
        m_blnNoModifyEvent = True

        Call DisplayCustomer1(dtCustomer) 'タブ１
        Call DisplayCustomer2(dtCustomer) 'タブ２
        Call DisplayCustomer3(dtCustomer) 'タブ３
        '登録モード(参照)
        Call CustomerNewMode(2)
        m_blnNoModifyEvent = blnWork
    End Sub
#End Region '顧客情報修正用
#Region " 顧客情報クリア "
    ''' <summary>
    ''' Clears all three tabs and returns to mode 0 with events suppressed. It then resets
    ''' m_blnModify so the cleared form counts as unchanged.
    ''' </summary>
    Private Sub ClearCustomer()
        Dim blnWork As Boolean
        blnWork = m_blnNoModifyEvent
        m_blnNoModifyEvent = True

        Call ClearCustomer1()
        Call ClearCustomer2()
        Call ClearCustomer3()
        Call CustomerNewMode(0)    'クリア

        '変更チェックフラグを元に戻す
        m_blnModify = False

        m_blnNoModifyEvent = blnWork
    End Sub
    ''' <summary>
    ''' Mode 0 disables every group, mode 1 enables only the first three groups, and mode 2 enables
    ''' all of them. The new-entry button is allowed in every mode except 1. m_intOpeMode is written
    ''' last, and InitializeMemberSearch reads it.
    ''' </summary>
    Private Sub CustomerNewMode(ByVal intMode As Integer)
        '登録モードに応じたコントロールの可否設定
        Call AllowNewInput(intMode <> 1)    ' excluding 修正

        ugbMemberInfo1.Enabled = (intMode <> 0)
        ugbMemberAttribute.Enabled = (intMode <> 0)
        ugbMemberOfficeInfo.Enabled = (intMode <> 0)
        ugbMemberInfo2.Enabled = (intMode = 2)
        ugbAnniversary.Enabled = (intMode = 2)
        ugrMemberUnquete.Enabled = (intMode = 2)
        ugrMemberMedia.Enabled = (intMode = 2)
        ugrMemberLabelPrint.Enabled = (intMode = 2)
        ugbPhotoInfo.Enabled = (intMode = 2)
        ugbMemberInfo4.Enabled = (intMode = 2)
        ugrRecordCalender.Enabled = (intMode = 2)
        ugrMemberNote.Enabled = (intMode = 2)


        'モードを記録
        m_intOpeMode = intMode
    End Sub
#End Region '顧客情報クリア



#Region " テストモード制御関連 "
    ''' <summary>
    ''' In test mode, new entry is allowed only while the customer count is below
    ''' m_intTestModeMaxNum. Example: a limit of 50 with 50 customers disables the button even when
    ''' blnMode is True.
    ''' </summary>
    Private Sub AllowNewInput(ByVal blnMode As Boolean)
        'テストモードかどうかのチェックをかけながら新規ボタンの押下を制御する
        If Not m_blnTestUse Then    'テストモードでない場合には、新規入力を可とする。
            btnTab1NewEntry.Enabled = blnMode
        Else
            btnTab1NewEntry.Enabled = blnMode And (m_intCustomerNum < m_intTestModeMaxNum)
        End If
    End Sub
#End Region 'テストモード制御関連

#End Region

#Region " その他関数"
    ''' <summary>
    ''' Climbs the parent chain of the control and returns the index of the first enclosing tab
    ''' page. It returns -1 when the climb reaches a control whose parent is a Form without finding
    ''' a tab page.
    ''' </summary>
    Private Function GetTabIndex(ByVal obj As Object) As Integer
        Dim ctrl As Control = DirectCast(obj, Control)
        Do
            If TypeOf ctrl.Parent Is Infragistics.Win.UltraWinTabControl.UltraTabPageControl Then
                Dim p As Infragistics.Win.UltraWinTabControl.UltraTabPageControl = _
                   DirectCast(ctrl.Parent, Infragistics.Win.UltraWinTabControl.UltraTabPageControl)
                Return p.Tab.Index
            End If
            ctrl = ctrl.Parent
        Loop While Not TypeOf ctrl.Parent Is Form

        Return -1
    End Function
    ''' <summary>
    ''' Tab index 3 enables btnTab4Save. Any other index leaves the save buttons as they are.
    ''' </summary>
    Private Sub AllowSaveButton(ByVal intIndex As Integer)
        Select Case intIndex
            Case 1
                Me.btnTab1Save.Enabled = True
            Case 2
                Me.btnTab2Save.Enabled = True
            Case 3
                Me.btnTab4Save.Enabled = True
        End Select
    End Sub
    '******タブ遷移時の顧客情報保存の確認＆実行******	
    Private Function ConfirmReg() As System.Windows.Forms.DialogResult
        ' Each tab that has its own confirmation is sent to it. For any other tab, or with no tab
        ' selected, the function ends without Return and yields DialogResult.None. Callers treat
        ' that like any result other than Cancel and proceed.
        If Me.utcRhythmSales.SelectedTab IsNot Nothing Then
            Select Case Me.utcRhythmSales.SelectedTab.Index
                Case 1
                    Return ConfirmReg1()
                Case 2
                    Return ConfirmReg2()
                Case 3
                    Return ConfirmReg3()
                Case 5
                    Return ConfirmReg8()
            End Select
        End If
    End Function

    Private Function ConvertZipToAddress(ByVal strZipCode As String) As Address
        '郵便番号$ → 住所情報

        If Trim(strZipCode) = "" Then
            Return Nothing
        End If
        Cursor.Current = Cursors.WaitCursor

        Dim ta As New ZipCodeTableAdapter
        Dim dt As New RhythmDBDataSet.ZipCodeDataTable
        Dim dw As Integer = ta.FillByZipCode(dt, strZipCode)
        If dt.Rows.Count <= 0 Then
            ConvertZipToAddress = Nothing
            Exit Function
        End If

        Dim ad As New Address
        ad.Todofuken = dt.Rows(0)("PrefName")
        ad.AddressLine = dt.Rows(0)("CityName") & dt.Rows(0)("TownName")
        Return ad

    End Function


    ''' <summary>
    ''' Applies the same rule to the home, office and owner address groups. The search button is
    ''' enabled exactly when one side is filled: the zip code alone, or at least one address field
    ''' with the zip empty. All fields empty, or a zip plus any address, disables it.
    ''' </summary>
    Private Sub txtSearchZipCodeEnableChange()
        If String.IsNullOrEmpty(txtZipCode.Text) AndAlso _
            String.IsNullOrEmpty(cboAddress1.Text) AndAlso _
            String.IsNullOrEmpty(txtAddress2.Text) Then

            btnSearch_ZipCode.Enabled = False
        Else
            If String.IsNullOrEmpty(txtZipCode.Text) AndAlso _
                (Not String.IsNullOrEmpty(cboAddress1.Text) OrElse _
                 Not String.IsNullOrEmpty(txtAddress2.Text)) Then

                btnSearch_ZipCode.Enabled = True
            Else
                If Not String.IsNullOrEmpty(txtZipCode.Text) AndAlso _
                        String.IsNullOrEmpty(cboAddress1.Text) AndAlso _
                        String.IsNullOrEmpty(txtAddress2.Text) Then

                    btnSearch_ZipCode.Enabled = True
                Else

                    ' By this point the zip code is set and at least one address field is filled,
                    ' so this branch always disables the button.
                    If Not String.IsNullOrEmpty(txtZipCode.Text) Then
                        If Not String.IsNullOrEmpty(cboAddress1.Text) OrElse _
                               Not String.IsNullOrEmpty(txtAddress2.Text) Then

                            btnSearch_ZipCode.Enabled = False
                        End If
                    End If
                End If
            End If
        End If

        If String.IsNullOrEmpty(txtOfficeZipCode.Text) AndAlso _
            String.IsNullOrEmpty(cboOfficeAddress1.Text) AndAlso _
            String.IsNullOrEmpty(txtOfficeAddress2.Text) Then

            btnSearch_OfficeZipCode.Enabled = False
        Else
            If String.IsNullOrEmpty(txtOfficeZipCode.Text) AndAlso _
                (Not String.IsNullOrEmpty(cboOfficeAddress1.Text) OrElse _
                 Not String.IsNullOrEmpty(txtOfficeAddress2.Text)) Then

                btnSearch_OfficeZipCode.Enabled = True
            Else
                If Not String.IsNullOrEmpty(txtOfficeZipCode.Text) AndAlso _
                        String.IsNullOrEmpty(cboOfficeAddress1.Text) AndAlso _
                        String.IsNullOrEmpty(txtOfficeAddress2.Text) Then

                    btnSearch_OfficeZipCode.Enabled = True
                Else

                    If Not String.IsNullOrEmpty(txtOfficeZipCode.Text) Then
                        If Not String.IsNullOrEmpty(cboOfficeAddress1.Text) OrElse _
                               Not String.IsNullOrEmpty(txtOfficeAddress2.Text) Then

                            btnSearch_OfficeZipCode.Enabled = False
                        End If
                    End If
                End If
            End If
        End If

        If String.IsNullOrEmpty(txtOwnerZipCode.Text) AndAlso _
            String.IsNullOrEmpty(cboOwnerAddress1.Text) AndAlso _
            String.IsNullOrEmpty(txtOwnerAddress2.Text) Then

            btnSearch_OwnerZipCode.Enabled = False
        Else
            If String.IsNullOrEmpty(txtOwnerZipCode.Text) AndAlso _
                (Not String.IsNullOrEmpty(cboOwnerAddress1.Text) OrElse _
                 Not String.IsNullOrEmpty(txtOwnerAddress2.Text)) Then

                btnSearch_OwnerZipCode.Enabled = True
            Else
                If Not String.IsNullOrEmpty(txtOwnerZipCode.Text) AndAlso _
                        String.IsNullOrEmpty(cboOwnerAddress1.Text) AndAlso _
                        String.IsNullOrEmpty(txtOwnerAddress2.Text) Then

                    btnSearch_OwnerZipCode.Enabled = True
                Else

                    If Not String.IsNullOrEmpty(txtOwnerZipCode.Text) Then
                        If Not String.IsNullOrEmpty(cboOwnerAddress1.Text) OrElse _
                               Not String.IsNullOrEmpty(txtOwnerAddress2.Text) Then

                            btnSearch_OwnerZipCode.Enabled = False
                        End If
                    End If
                End If
            End If
        End If
    End Sub

#End Region '内部処理関数

#Region "****** データベース最適化 ******"
    ''' <summary>
    ''' The last compaction date is kept as a string in the Control table row whose keyword is
    ''' LastCompactDate.
    ''' </summary>
    Private Sub ManageCompactDB()
        'CompactDBの実行と日付管理
        Dim ta As New ControlTableAdapter

        Dim dt As New RhythmDBDataSet.ControlDataTable
        ta.FillByKeyword(dt, "LastCompactDate")

        ' On first use the row is created with today's date and compaction is skipped, so the
        ' first compaction happens at least 30 days later.
        If dt.Count <= 0 Then
            'データ行がない(初回利用)の場合、行を追加し実行しない。
            Dim strToday As String = Utility.DateToStr8(Today)
            Dim dr As DataRow = dt.NewRow()
            dr("keyword") = "LastCompactDate"
            dr("value") = strToday
            dt.Rows.Add(dr)
            ta.Update(dt)
            Return
        End If
        '前回の最適化日付を読出し　30日未満: 実行しない
        Dim dtPrev As Date
        dtPrev = Utility.Str8ToDate(dt.Rows(0)("value"))
        ' Example: a compaction 10 days ago gives 10, which is under 30, so nothing runs. At 30
        ' days or more the compaction runs.
        If (Today - dtPrev).TotalDays < 30 Then
            Return
        End If

        MessageBox_Rhythm.Show("データを最適化します。" & vbNewLine & vbNewLine & _
                        "ソフトのパフォーマンス維持のために、定期的に実行されます。" & vbNewLine & _
                        "この操作には数分かかる可能性があります。", MessageBoxButtons.OK, _
                        EnumDef.MessageBoxIconMode.Info)

        'ProgressBar起動
        Dim frm As New ProgressBarControl()
        frm.TopMost = False
        frm.Value = 0
        frm.Title = frm.Title & " 最適化"
        frm.Show(Me)
        frm.VisibleScaleLavel = False   '０～１００％を表示しない場合
        frm.VisibleCancelButton = False

        ' DoCompactDB runs on a worker thread while this UI thread polls it every 200 ms and moves
        ' the progress bar. The bar shows elapsed time, not real progress. Example: 13.4 s rounds
        ' to 13, times 10 is 130, and mod 100 gives 30, so the bar wraps every 10 seconds.
        Try
            'スレッドを動作させるために必要な処理を記述	
            Dim t1 As New System.Threading.Thread(AddressOf DoCompactDB)
            'スレッドの開始	
            t1.Start()

            'スレッドの終了待機
            Dim start As Date = Now
            While t1.IsAlive
                Threading.Thread.Sleep(200)
                'progressbarを進める
                frm.Value = CType((CInt((Now - start).TotalSeconds) * 10) _
                    Mod 100, String)
            End While

            ' The date is written only after the worker thread has finished, so a run interrupted
            ' before this point is attempted again the next time this method runs.
            Dim strToday As String = Utility.DateToStr8(Today)
            ta.UpdateQuery(strToday, "LastCompactDate")
        Catch ex As Exception
            Throw
        Finally
            ' The progress form is closed whether or not an exception is raised in this block.
            frm.Close()
        End Try
    End Sub
#End Region
End Class
