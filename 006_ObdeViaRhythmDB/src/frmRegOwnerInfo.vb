' Runs a first-time setup wizard. It starts with a page for the owner's details, moves through
' pages that edit name lists stored in the NameSetting table, and ends by opening frmMain. The
' field dspStat holds the current page. cmdNext_Click saves that page through EntryOwnerInfo or
' EntryNameGridToDataBase, asks DspStatMove for the neighbouring page, then calls DispSetting to
' redraw the form. Owner details are key/value rows of the Control table. On each name page,
' DispGridFromDatabaseName binds dgvNameList to the rows whose NameDiv equals the page value, and
' the grid's event handlers fill in new IDs, cap the row count, and drop or restore blank names.
Imports ObdeVia.Rhythm.Shared
Imports ObdeVia.Rhythm.Shared.EnumDef

Public Class frmRegOwnerInfo

    ''' <summary>
    ''' Holds what ConvertZipToAddress found for a postal code: the prefecture, and the city and
    ''' town joined as the rest of the address.
    ''' </summary>
    Private Class Address
        Private m_Todofuken As String '都道府県
        Private m_Address As String '残り住所

        Public Property Todofuken() As String
            Get
                Return m_Todofuken
            End Get
            Set(ByVal Value As String)
                m_Todofuken = Value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return m_Address
            End Get
            Set(ByVal Value As String)
                m_Address = Value
            End Set
        End Property

    End Class
    ''' <summary>
    ''' Current wizard page. Navigation, saving, the grid's NameDiv and the row limits all branch on
    ''' it, and on name pages its numeric value is also the NameDiv stored with each row.
    ''' </summary>
    Private dspStat As EnumDef.DispStatus
    Private Sub frmRegOwnerInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter without Ctrl moves to the next control, and Shift+Enter moves to the previous one,
        ' because the forward flag is the negation of Shift.
        If e.KeyCode = Keys.Enter And e.Control = False Then
            MyBase.SelectNextControl(MyBase.ActiveControl, Not e.Shift, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Redraws the form for dspStat. It picks the visible group box, sets the step icons (a check
    ''' for finished steps, an arrow for the current one) and the prompts, and loads the data the
    ''' page needs. The optional argument is not read.
    ''' </summary>
    Private Sub DispSetting(Optional ByVal blnBtnMove As Boolean = True)
        Try
            Select Case dspStat
                Case EnumDef.DispStatus.OwnerDisp
                    ' 表示位置
                    gboOwnerInfo.Location = New Point(12, 42)
                    ' Only the owner page uses gboOwnerInfo; every name page shares gboName and
                    ' its grid.
                    gboName.Visible = False
                    gboOwnerInfo.Visible = True
                    Call DispOwnerInfo()
                    picList1.Image = My.Resources.Yajirushi
                    picList2.Image = Nothing
                    picList3.Image = Nothing
                    picList4.Image = Nothing
                    picList5.Image = Nothing
                    picList6.Image = Nothing
                    lblMessage.Text = "使用者情報を入力して下さい。"
                    ' On this branch the condition is always true, so Back is disabled on the
                    ' first page. The job page enables it, and later pages leave it as the job
                    ' page set it.
                    cmdBack.Enabled = IIf(dspStat = EnumDef.DispStatus.OwnerDisp, False, True)
                Case EnumDef.DispStatus.JobDisp
                    gboName.Visible = True
                    ' 表示位置
                    gboName.Location = New Point(12, 42)
                    gboOwnerInfo.Visible = False
                    cboItemSelect.Visible = False
                    Call DispGridFromDatabaseName()
                    picList1.Image = My.Resources.Check
                    picList2.Image = My.Resources.Yajirushi
                    picList3.Image = Nothing
                    picList4.Image = Nothing
                    picList5.Image = Nothing
                    picList6.Image = Nothing

                    lblMessage.Text = "アンケート「職　業」に使用する項目を設定して下さい。"
                    lblMessage2.Text = "最大３０項目まで"
                    cmdBack.Enabled = IIf(dspStat = EnumDef.DispStatus.OwnerDisp, False, True)
                Case EnumDef.DispStatus.ReasonDisp
                    Call DispGridFromDatabaseName()
                    picList1.Image = My.Resources.Check
                    picList2.Image = My.Resources.Check
                    picList3.Image = My.Resources.Yajirushi
                    picList4.Image = Nothing
                    picList5.Image = Nothing
                    picList6.Image = Nothing
                    cboItemSelect.Visible = False
                    lblMessage.Text = "アンケート「認知媒体」に使用する項目を設定して下さい。"
                    lblMessage2.Text = "最大３０項目まで"
                Case EnumDef.DispStatus.ChooseBikoDisp
                    Call DispGridFromDatabaseName()
                    picList1.Image = My.Resources.Check
                    picList2.Image = My.Resources.Check
                    picList3.Image = My.Resources.Check
                    picList4.Image = My.Resources.Yajirushi
                    picList5.Image = Nothing
                    picList6.Image = Nothing
                    cboItemSelect.Visible = False
                    lblMessage.Text = "その他のアンケート項目を５個まで自由に設定できます。"
                    lblMessage2.Text = "最大５項目まで"
                ' The answer pages do not load the grid here. EntryNameGridToDataBase has just
                ' unbound it, so it stays empty until an item is picked in cboItemSelect, which
                ' sets the real BikoDisp page and loads its rows.
                Case EnumDef.DispStatus.BikoDisp1, EnumDef.DispStatus.BikoDisp2, _
                EnumDef.DispStatus.BikoDisp3, EnumDef.DispStatus.BikoDisp4, _
                EnumDef.DispStatus.BikoDisp5
                    picList1.Image = My.Resources.Check
                    picList2.Image = My.Resources.Check
                    picList3.Image = My.Resources.Check
                    picList4.Image = My.Resources.Check
                    picList5.Image = My.Resources.Yajirushi
                    picList6.Image = Nothing
                    cboItemSelect.Visible = True
                    Dim adpName As New ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters.NameSettingTableAdapter
                    Dim dtName As New RhythmDBDataSet.NameSettingDataTable
                    ' The combo lists the free items entered on the ChooseBikoDisp page, read from
                    ' NameSetting under the Biko division.
                    adpName.FillByNameDiv(dtName, EnumDef.NameDiv.Biko)
                    ' The handler is detached while binding, because setting DataSource and the
                    ' index would raise SelectedIndexChanged and save and switch pages before the
                    ' user picks anything.
                    RemoveHandler cboItemSelect.SelectedIndexChanged, AddressOf cboItemSelect_SelectedIndexChanged
                    cboItemSelect.DataSource = dtName
                    cboItemSelect.DisplayMember = "NameStr"
                    cboItemSelect.ValueMember = "NameID"
                    ' Starts with no item selected, so the user must choose which item's answers
                    ' to edit.
                    cboItemSelect.SelectedIndex = -1
                    AddHandler cboItemSelect.SelectedIndexChanged, AddressOf cboItemSelect_SelectedIndexChanged

                    cboItemSelect.Focus()
                Case EnumDef.DispStatus.RateDisp
                    Call DispGridFromDatabaseName()
                    picList1.Image = My.Resources.Check
                    picList2.Image = My.Resources.Check
                    picList3.Image = My.Resources.Check
                    picList4.Image = My.Resources.Check
                    picList5.Image = My.Resources.Check
                    picList6.Image = My.Resources.Yajirushi
                    cboItemSelect.Visible = False
                    lblMessage.Text = "顧客のランクを判断する「ランク／状態」に使用する項目を設定して下さい。"
                    lblMessage2.Text = "最大１０項目まで"
                ' The final step. It hides this form before showing frmMain, then closes it, so
                ' the wizard is not run again from this flow.
                Case EnumDef.DispStatus.OwnerSetEnd
                    MessageBox_Rhythm.Show("設定が完了しました。RhythmDBを起動します。" & vbCrLf & vbCrLf & _
                                    "これ以降で設定を変更する場合は、プログラム本体の「設定」ボタンで変更して下さい。", MessageBoxIconMode.Info)
                    Me.Visible = False
                    frmMain.Show()
                    Me.Close()
            End Select
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Maps a page and a direction to the neighbouring page. Going back from the owner page stays
    ''' on it. Every answer page leads forward to RateDisp and back to ChooseBikoDisp. Going back
    ''' from RateDisp lands on BikoDisp1, which DispSetting shows as the item chooser. A page not
    ''' listed, such as OwnerSetEnd, leaves the result at the enum's default value.
    ''' </summary>
    Private Function DspStatMove(ByVal befStat As EnumDef.DispStatus, ByVal blnNext As Boolean) As EnumDef.DispStatus
        Try
            ' ページ移動
            Select Case befStat
                Case EnumDef.DispStatus.OwnerDisp
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.JobDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.OwnerDisp
                    End If
                Case EnumDef.DispStatus.JobDisp
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.ReasonDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.OwnerDisp
                    End If
                Case EnumDef.DispStatus.ReasonDisp
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.ChooseBikoDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.JobDisp
                    End If
                Case EnumDef.DispStatus.ChooseBikoDisp
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.BikoDisp1
                    Else
                        DspStatMove = EnumDef.DispStatus.ReasonDisp
                    End If
                Case EnumDef.DispStatus.BikoDisp1
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.RateDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.ChooseBikoDisp
                    End If
                Case EnumDef.DispStatus.BikoDisp2
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.RateDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.ChooseBikoDisp
                    End If
                Case EnumDef.DispStatus.BikoDisp3
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.RateDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.ChooseBikoDisp
                    End If
                Case EnumDef.DispStatus.BikoDisp4
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.RateDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.ChooseBikoDisp
                    End If
                Case EnumDef.DispStatus.BikoDisp5
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.RateDisp
                    Else
                        DspStatMove = EnumDef.DispStatus.ChooseBikoDisp
                    End If
                Case EnumDef.DispStatus.RateDisp
                    If blnNext = True Then
                        DspStatMove = EnumDef.DispStatus.OwnerSetEnd
                    Else
                        DspStatMove = EnumDef.DispStatus.BikoDisp1
                    End If
            End Select
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Starts on the owner page and fills the birthday and prefecture lists before DispSetting
    ''' reads the stored values into them.
    ''' </summary>
    Private Sub frmRegOwnerInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dspStat = EnumDef.DispStatus.OwnerDisp
        '年コンボボックスの値リストを作成
        Me.cboOwnerBirthday_Year.Items.Clear()
        ' Years run from the current year down to 1900, so recent years come first.
        For i As Integer = DateTime.Now.Year To 1900 Step -1
            Me.cboOwnerBirthday_Year.Items.Add(i)
        Next

        '月コンボボックスの値リストを作成
        Me.cboOwnerBirthday_Month.Items.Clear()
        For i As Integer = 1 To 12
            Me.cboOwnerBirthday_Month.Items.Add(i)
        Next

        '日コンボボックスの値リストを作成
        Me.cboOwnerBirthday_Day.Items.Clear()
        ' The day list is always 1 to 31 whatever the month; impossible dates are rejected later
        ' by CheckBirthday.
        For i As Integer = 1 To 31
            Me.cboOwnerBirthday_Day.Items.Add(i)
        Next
        Me.cboOwnerAddress1.Items.Clear()
        ' Prefecture names come from the shared ComboList helper. The combo stays editable text,
        ' so a value not in the list still shows when loaded.
        Me.cboOwnerAddress1.Items.AddRange(ComboList.GetPrefList(True))
        Call DispSetting()
    End Sub
    ''' <summary>
    ''' Copies the owner settings into the form. The Control table is read as key/value rows: column
    ''' 0 is the key, and the value column holds the text. Rows with a null value, or with a key not
    ''' listed below, leave their control untouched.
    ''' </summary>
    Private Sub DispOwnerInfo()
        Try
            Dim dtControl As RhythmDBDataSet.ControlDataTable
            dtControl = New RhythmDBDataSet.ControlDataTable
            Dim adpControl As New ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters.ControlTableAdapter
            adpControl.Fill(dtControl)

            Dim dtRow As RhythmDBDataSet.ControlDataTable = dtControl
            For i As Integer = 0 To (dtRow.Rows.Count - 1)
                If Not dtControl.Rows(i).Item("value") Is DBNull.Value Then
                    Select Case dtRow.Rows(i).Item(0)
                        Case "OwnerName"
                            Me.txtOwnerName.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerKana"
                            Me.txtOwnerKana.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerBirthday"
                            ' The birthday is stored as yyyyMMdd (EntryOwnerInfo writes that
                            ' format). For "19850307", Left 4 gives "1985", Mid from 5 for 2 gives
                            ' "03" and Mid from 7 gives "07". Integer.Parse turns these into 3 and
                            ' 7, matching the combo items that have no leading zero.
                            cboOwnerBirthday_Year.Text = Integer.Parse(Strings.Left(dtRow.Rows(i).Item("value"), 4))
                            cboOwnerBirthday_Month.Text = Integer.Parse(Mid(dtRow.Rows(i).Item("value"), 5, 2))
                            cboOwnerBirthday_Day.Text = Integer.Parse(Mid(dtRow.Rows(i).Item("value"), 7, 2))
                        Case "OwnerZipCode"
                            Me.txtOwnerZipCode.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerAddress1"
                            Me.cboOwnerAddress1.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerAddress2"
                            Me.txtOwnerAddress2.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerAddress3"
                            Me.txtOwnerAddress3.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerTelNo"
                            Me.txtOwnerTel.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerKeitaiNo"
                            Me.txtOwnerCellularPhone.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerMailAddress1"
                            Me.txtOwnerMail.Text = dtRow.Rows(i).Item("value")
                        Case "OwnerURL"
                            Me.txtOwnerURL.Text = dtRow.Rows(i).Item("value")
                    End Select

                End If
            Next
            dtRow = Nothing
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Writes the owner page to the Control table, one UpdateQuery per key. Text boxes are written
    ''' only when Modified is set, either by typing or by btnSearch_OwnerZipCode_Click. The
    ''' prefecture combo has no such flag and is always written. Updates run one by one, so if
    ''' CheckBirthday throws, the name and kana have already been saved.
    ''' </summary>
    Private Sub EntryOwnerInfo()
        Dim adpControl As New ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters.ControlTableAdapter

        Try


            ' 使用者名
            If txtOwnerName.Text = "" Then
                ' Thrown as ApplicationException so cmdNext_Click shows it as a warning, puts the
                ' focus back on the name, and stays on the page.
                Throw New ApplicationException("使用者名は入力必須項目です。")
            Else
                If txtOwnerName.Modified Then
                    adpControl.UpdateQuery(txtOwnerName.Text, "OwnerName")
                End If
            End If
            ' 使用者カナ
            If txtOwnerKana.Modified Then
                adpControl.UpdateQuery(txtOwnerKana.Text, "OwnerKana")
            End If
            ' 誕生日
            If CheckBirthday() Then
                ' CheckBirthday has already parsed these three values, so this constructor gets a
                ' real date. It returns False when all three are blank, which skips the write and
                ' keeps any stored birthday.
                Dim dtBirthDay As New Date(CInt(cboOwnerBirthday_Year.Text), CInt(cboOwnerBirthday_Month.Text), CInt(cboOwnerBirthday_Day.Text))
                adpControl.UpdateQuery(dtBirthDay.ToString("yyyyMMdd"), "OwnerBirthday")
            End If
            ' 郵便番号
            If txtOwnerZipCode.Modified Then
                adpControl.UpdateQuery(txtOwnerZipCode.Text, "OwnerZipCode")
            End If
            ' 住所（１）
            adpControl.UpdateQuery(cboOwnerAddress1.Text, "OwnerAddress1")
            ' 住所（２）
            If txtOwnerAddress2.Modified Then
                adpControl.UpdateQuery(txtOwnerAddress2.Text, "OwnerAddress2")
            End If
            ' 住所（３）
            If txtOwnerAddress3.Modified Then
                adpControl.UpdateQuery(txtOwnerAddress3.Text, "OwnerAddress3")
            End If
            ' お持ち電話１
            If txtOwnerTel.Modified Then
                adpControl.UpdateQuery(txtOwnerTel.Text, "OwnerTelNo")
            End If
            ' お持ち電話２（携帯）
            If txtOwnerCellularPhone.Modified Then
                adpControl.UpdateQuery(txtOwnerCellularPhone.Text, "OwnerKeitaiNo")
            End If

            ' ｅメール
            If txtOwnerMail.Modified Then
                adpControl.UpdateQuery(txtOwnerMail.Text, "OwnerMailAddress1")
            End If
            ' ＵＲＬ
            If txtOwnerURL.Modified Then
                adpControl.UpdateQuery(txtOwnerURL.Text, "OwnerURL")
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid bound to the current page, then unbinds it. This runs whenever the page is
    ''' left in either direction, and before cboItemSelect switches to another item's answers.
    ''' </summary>
    Private Sub EntryNameGridToDataBase()
        Dim dtNameSetting As RhythmDBDataSet.NameSettingDataTable


        Dim adpNameSetting As New ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters.NameSettingTableAdapter
        Try
            ' Commits a cell still being edited, so typed text reaches the DataTable before
            ' Update.
            Me.dgvNameList.EndEdit()
            ' Leaving the current cell keeps Mono's grid from moving it onto the new row (and so adding
            ' a row) while rows are deleted below.
            Me.dgvNameList.CurrentCell = Nothing
            ' Only these two pages show the Delete check column. On other pages the cell lookup by
            ' that name would fail.
            If dspStat = EnumDef.DispStatus.JobDisp Or dspStat = EnumDef.DispStatus.ReasonDisp Then
                Me.dgvNameList.ClearSelection()
                ' Rows are marked by selecting them, so the loop below can work over SelectedRows.
                For Each objRow As DataGridViewRow In Me.dgvNameList.Rows
                    If CBool(objRow.Cells("Delete").Value) Then
                        objRow.Selected = True
                    End If
                Next
                For Each dgvSelectedRow As DataGridViewRow In Me.dgvNameList.SelectedRows
                    ' The new-row placeholder has no bound DataRow to delete, so it is skipped.
                    If dgvSelectedRow.IsNewRow = True Then
                    Else
                        ' Deleting through the DataRowView marks a loaded row Deleted, so Update
                        ' sends a delete; a row added in this session is simply removed.
                        DirectCast(dgvSelectedRow.DataBoundItem, DataRowView).Delete()
                    End If
                Next
            End If

            ' The grid is unbound on the answer-item chooser until an item is picked, so there is
            ' nothing to save there.
            If Not Me.dgvNameList.DataSource Is Nothing Then                'データゲートビューデータソースが空でない場合
                dtNameSetting = Me.dgvNameList.DataSource                   'DataTableを取得
                DropBlankNames(dtNameSetting)

                ' The adapter sends the inserts, edits and deletes recorded in the table's row
                ' states.
                adpNameSetting.Update(dtNameSetting)                            'SQLのUpdateを実行
                Me.dgvNameList.DataSource = Nothing
                ' Nothing typed into an unbound list would be saved; Mono's grid also stays stuck in
                ' its new row once that is entered unbound. Binding a list gives the new row back.
                Me.dgvNameList.AllowUserToAddRows = False
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Commits any open edit and unbinds the grid without writing anything to the database.
    ''' </summary>
    Private Sub EntryStepGridToDataBase()
        Try
            Me.dgvNameList.EndEdit()
            If Not Me.dgvNameList.DataSource Is Nothing Then
                Me.dgvNameList.DataSource = Nothing
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' 現在のページ（dspStat）の名称マスタを読み込んで dgvNameList に表示する。
    ''' ページの値がそのまま名称区分（NameDiv）になる：職業1・認知媒体2・ランク3・
    ''' アンケート項目20・アンケート回答21～25（cboItemSelect で選んだ項目のID＋20）。
    ''' 保存は EntryNameGridToDataBase が DataSource の NameSettingDataTable を Update する。
    ''' </summary>
    Private Sub DispGridFromDatabaseName()
        Dim adpNameSetting As New ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters.NameSettingTableAdapter
        Dim dtNameSetting As New RhythmDBDataSet.NameSettingDataTable
        Dim bytNameDiv As Byte

        Try
            Select Case dspStat
                Case EnumDef.DispStatus.JobDisp, EnumDef.DispStatus.ReasonDisp, _
                        EnumDef.DispStatus.RateDisp, EnumDef.DispStatus.ChooseBikoDisp, _
                        EnumDef.DispStatus.BikoDisp1, EnumDef.DispStatus.BikoDisp2, _
                        EnumDef.DispStatus.BikoDisp3, EnumDef.DispStatus.BikoDisp4, _
                        EnumDef.DispStatus.BikoDisp5
                    ' The page value becomes the NameDiv filter and key. On answer pages,
                    ' cboItemSelect_SelectedIndexChanged has already set dspStat to the chosen
                    ' item's page.
                    bytNameDiv = CByte(dspStat)
                Case Else
                    ' 名称を設定するページではないので一覧を空にする
                    Me.dgvNameList.DataSource = Nothing
                    Exit Sub
            End Select

            '名称マスタ読込
            adpNameSetting.FillByNameDiv(dtNameSetting, bytNameDiv)

            ' 列を作り直す（行の検証で件数制限に掛からないよう、一時的にイベントを外す）
            RemoveHandler Me.dgvNameList.RowValidating, AddressOf Me.dgvNameList_RowValidating
            Me.dgvNameList.DataSource = Nothing
            Me.dgvNameList.Columns.Clear()
            AddHandler Me.dgvNameList.RowValidating, AddressOf Me.dgvNameList_RowValidating

            ' Columns are defined by hand, so only these four appear, whatever the table holds.
            Me.dgvNameList.AutoGenerateColumns = False
            ' 件数超過で追加不可にしていた場合も、ページを開き直したら追加できるようにする
            Me.dgvNameList.AllowUserToAddRows = True

            ' 削除チェックは保存時に削除行として扱う職業・認知媒体のページだけに表示する
            If dspStat = EnumDef.DispStatus.JobDisp Or dspStat = EnumDef.DispStatus.ReasonDisp Then
                ' This column is unbound and exists only in the grid, so the check marks are lost
                ' when the grid is rebuilt or unbound. EntryNameGridToDataBase reads them just
                ' before that happens.
                Dim colDelete As New DataGridViewCheckBoxColumn
                With colDelete
                    .Name = "Delete"
                    .HeaderText = "削除"
                    .FlatStyle = FlatStyle.Standard
                    .Width = 40
                End With
                Me.dgvNameList.Columns.Add(colDelete)
            End If

            ' NameDiv and NameID stay bound but hidden, so dgvNameList_DefaultValuesNeeded can
            ' fill them for new rows and Update can write them.
            Dim colNameDiv As New DataGridViewTextBoxColumn
            With colNameDiv
                .Name = "NameDiv"
                .DataPropertyName = "NameDiv"
                .Visible = False
            End With
            Me.dgvNameList.Columns.Add(colNameDiv)

            Dim colNameID As New DataGridViewTextBoxColumn
            With colNameID
                .Name = "NameID"
                .HeaderText = "№"
                .DataPropertyName = "NameID"
                .ReadOnly = True
                .Visible = False
            End With
            Me.dgvNameList.Columns.Add(colNameID)

            Dim colNameStr As New DataGridViewTextBoxColumn
            With colNameStr
                .Name = "NameStr"
                .HeaderText = "名前"
                .DataPropertyName = "NameStr"
                ' The grid's editor limits each name to 50 characters.
                .MaxInputLength = 50
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End With
            Me.dgvNameList.Columns.Add(colNameStr)

            ' 並べ替えはしない（NameID 順のまま）
            For Each clmGridColumn As DataGridViewColumn In Me.dgvNameList.Columns
                clmGridColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Binding here, after the handler is restored, means later row changes are counted
            ' against the page limit.
            Me.dgvNameList.DataSource = dtNameSetting
            ' 件数が上限に達している一覧には新しい行を出さない（Mono のグリッドは RowValidating を起こさない）
            dgvNameList_RowValidating(dgvNameList, New DataGridViewCellCancelEventArgs(0, 0))
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Skips the rest of the wizard after a Yes answer. Nothing on the current page is saved, and
    ''' frmMain opens the same way as at OwnerSetEnd.
    ''' </summary>
    Private Sub cmdAllCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAllCancel.Click
        '２ボタン
        If MessageBox_Rhythm.Show("設定を省略してプログラムを起動します。" & vbCrLf & "よろしいですか？", MessageBoxButtons.YesNo, MessageBoxIconMode.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Visible = False
            frmMain.Show()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Handles both Next and Back. The current page is saved first in either direction, so going
    ''' back also writes the grid. The page changes only if saving raised no exception.
    ''' </summary>
    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click, cmdBack.Click
        Try
            ' Under Mono the form loses the focus when the button is clicked while a name is being
            ' typed in the grid (the grid's editor is hidden while it has the focus), and later
            ' clicks give it to no control; the clicked button takes it back.
            CType(sender, Button).Focus()
            Select Case dspStat
                Case EnumDef.DispStatus.OwnerDisp
                    Call EntryOwnerInfo()
                Case EnumDef.DispStatus.JobDisp, EnumDef.DispStatus.ReasonDisp, _
                        EnumDef.DispStatus.ChooseBikoDisp, EnumDef.DispStatus.BikoDisp1, _
                        EnumDef.DispStatus.BikoDisp2, EnumDef.DispStatus.BikoDisp3, _
                        EnumDef.DispStatus.BikoDisp4, EnumDef.DispStatus.BikoDisp5, _
                        EnumDef.DispStatus.RateDisp
                    ' テーブルに追加
                    Call EntryNameGridToDataBase()
            End Select

            ' Matches the sender against each button to pick the direction.
            Select Case True
                Case sender.Equals(cmdNext)
                    dspStat = DspStatMove(dspStat, True)
                Case sender.Equals(cmdBack)
                    dspStat = DspStatMove(dspStat, False)
            End Select
            Call DispSetting()
        Catch ex As ApplicationException
            MessageBox_Rhythm.Show(ex.Message, MessageBoxIconMode.Warning)
            ' TargetSite is the method that threw. The name check throws inside EntryOwnerInfo,
            ' but a bad birthday throws inside CheckBirthday, so only the missing-name case moves
            ' the focus to the name box.
            If ex.TargetSite.Name = "EntryOwnerInfo" Then
                txtOwnerName.Focus()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Works in one direction at a time. With a postal code and an empty street part, it fills the
    ''' address from the code. With an address and no code, it asks frmZipSearch for the code. When
    ''' the code and the street part are both filled, it does nothing.
    ''' </summary>
    Private Sub btnSearch_OwnerZipCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_OwnerZipCode.Click
        Dim Adr As Address

        If String.IsNullOrEmpty(txtOwnerZipCode.Text) = False AndAlso String.IsNullOrEmpty(txtOwnerAddress2.Text) = True Then
            '郵便番号から住所を取得する
            Adr = ConvertZipToAddress(Replace(txtOwnerZipCode.Text, "-", ""))

            ' An unknown code leaves every field as it was.
            If Not Adr Is Nothing Then
                cboOwnerAddress1.Text = Adr.Todofuken
                txtOwnerAddress2.Text = Adr.Address
                ' Setting Text from code does not set Modified, so it is forced here; otherwise
                ' EntryOwnerInfo would not save the filled address.
                Me.txtOwnerAddress2.Modified = True
            End If

        ElseIf String.IsNullOrEmpty(txtOwnerAddress2.Text) = False OrElse String.IsNullOrEmpty(cboOwnerAddress1.Text) = False Then
            '住所から郵便番号を取得する
            If String.IsNullOrEmpty(txtOwnerZipCode.Text) = True Then
                ' Opens the search dialog with the current prefecture and address. On OK, it takes
                ' back all three values, since the dialog may correct the prefecture or the
                ' address.
                With New frmZipSearch
                    .Owner = Me
                    .Pref = cboOwnerAddress1.Text
                    .Address = txtOwnerAddress2.Text
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        txtOwnerZipCode.Text = .ZipCode
                        txtOwnerAddress2.Text = .Address
                        cboOwnerAddress1.Text = .Pref
                        ' Set from code, so marked as edits for EntryOwnerInfo to write them.
                        txtOwnerZipCode.Modified = True
                        txtOwnerAddress2.Modified = True
                    End If
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns False when all three birthday parts are blank, and True when all three are filled
    ''' and form a real date. Any partly filled or impossible date throws an ApplicationException
    ''' for cmdNext_Click to show.
    ''' </summary>
    Private Function CheckBirthday() As Boolean
        If cboOwnerBirthday_Year.Text = "" And cboOwnerBirthday_Month.Text = "" And _
            cboOwnerBirthday_Day.Text = "" Then
            Return False
        End If
        If cboOwnerBirthday_Year.Text <> "" And cboOwnerBirthday_Month.Text <> "" And _
            cboOwnerBirthday_Day.Text <> "" Then
            Dim dtBirth As Date
            Dim AllBirth As String = cboOwnerBirthday_Year.Text & _
                                    "/" & cboOwnerBirthday_Month.Text & _
                                    "/" & cboOwnerBirthday_Day.Text

            ' Parses "year/month/day" with the current culture. For example, 2001/2/29 fails
            ' because 2001 is not a leap year, and day 31 in a 30-day month also fails.
            If Date.TryParse(AllBirth, dtBirth) = False Then
                Throw New ApplicationException("誕生日の入力が正しくありません。")
            End If
        Else
            Throw New ApplicationException("誕生日の入力が正しくありません。")
        End If
        Return True
    End Function
    ''' <summary>
    ''' Switches the answer grid to the item picked in the combo. It saves the previous item's grid
    ''' first, then loads the answers for the new item.
    ''' </summary>
    Private Sub cboItemSelect_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboItemSelect.SelectedIndexChanged
        ' Acts only when the selected value is a number, the NameID of the chosen item.
        If IsNumeric(cboItemSelect.SelectedValue) = True Then
            Select Case dspStat
                Case EnumDef.DispStatus.BikoDisp1, EnumDef.DispStatus.BikoDisp2, _
                        EnumDef.DispStatus.BikoDisp3, EnumDef.DispStatus.BikoDisp4, _
                        EnumDef.DispStatus.BikoDisp5
                    '現在の状態のデータをテーブルにセット
                    Call EntryNameGridToDataBase()
                    ' The item's NameID plus 20 is matched against the BikoDisp values, so each of
                    ' the five free items keeps its answers under its own division. An ID with no
                    ' match leaves dspStat on the current answer page.
                    Select Case CInt(cboItemSelect.SelectedValue) + 20
                        Case EnumDef.DispStatus.BikoDisp1
                            dspStat = EnumDef.DispStatus.BikoDisp1
                        Case EnumDef.DispStatus.BikoDisp2
                            dspStat = EnumDef.DispStatus.BikoDisp2
                        Case EnumDef.DispStatus.BikoDisp3
                            dspStat = EnumDef.DispStatus.BikoDisp3
                        Case EnumDef.DispStatus.BikoDisp4
                            dspStat = EnumDef.DispStatus.BikoDisp4
                        Case EnumDef.DispStatus.BikoDisp5
                            dspStat = EnumDef.DispStatus.BikoDisp5
                    End Select
                    Call DispGridFromDatabaseName()
                    lblMessage.Text = "お客様が設定したアンケート項目に対応する内容を設定して下さい。"
                    lblMessage2.Text = "最大３０項目まで"

                    dgvNameList.Focus()
                    ' Starts editing at once; the True argument selects the whole cell text.
                    dgvNameList.BeginEdit(True)

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Turns Japanese input on or off by the column entered, then hands the cell to the shared
    ''' AddNameRow helper along with this form's default-value and row-limit handlers.
    ''' </summary>
    Private Sub dgvNameList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNameList.CellEnter
        Dim dgv As DataGridView = CType(sender, DataGridView)

        Select Case dgv.Columns(e.ColumnIndex).Name
            Case "ItemName"
                dgv.ImeMode = Windows.Forms.ImeMode.On                              '入力項目名
            Case "Price"
                dgv.ImeMode = Windows.Forms.ImeMode.Disable                         '料金
            Case "NameStr", "StepPatternName", "TodoTitle"
                dgv.ImeMode = Windows.Forms.ImeMode.On                              '各項目名
        End Select
        AddNameRow(dgv, e, AddressOf dgvNameList_DefaultValuesNeeded, AddressOf dgvNameList_RowValidating)
    End Sub
    ''' <summary>
    ''' Gives a new row the next free NameID and the current page's NameDiv, so it lands in the list
    ''' being edited and sorts after the existing rows.
    ''' </summary>
    Private Sub dgvNameList_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvNameList.DefaultValuesNeeded
        Dim MaxNameID As Integer

        If dgvNameList.Rows.Count = 0 Then
            Exit Sub
        End If
        MaxNameID = 0
        ' Scans every row for the largest ID. For example, IDs 1, 2 and 5 give 6 to the new row,
        ' even though 3 and 4 are free.
        For i As Integer = 0 To dgvNameList.Rows.Count - 1
            If MaxNameID < dgvNameList.Rows.Item(i).Cells("NameID").Value Then
                MaxNameID = CInt(dgvNameList.Rows.Item(i).Cells("NameID").Value)
            End If
        Next
        e.Row.Cells("NameID").Value = (MaxNameID + 1)       'マスタID
        e.Row.Cells("NameDiv").Value = dspStat              '入力項目区分
    End Sub
    ''' <summary>
    ''' Enforces the per-page limit that lblMessage2 shows. RowCount includes the new-row
    ''' placeholder while adding is allowed. For example, with 5 items on the ChooseBikoDisp page,
    ''' RowCount is 6, which is over 5, so the row being left is held and adding is turned off.
    ''' DispGridFromDatabaseName turns adding back on when the page is reopened.
    ''' </summary>
    Private Sub dgvNameList_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvNameList.RowValidating
        Dim intLimit As Long
        Select Case dspStat
            Case EnumDef.DispStatus.JobDisp
                intLimit = 30
            Case EnumDef.DispStatus.ReasonDisp
                intLimit = 30
            Case EnumDef.DispStatus.ChooseBikoDisp
                intLimit = 5
            Case EnumDef.DispStatus.BikoDisp1, EnumDef.DispStatus.BikoDisp2, _
                    EnumDef.DispStatus.BikoDisp3, EnumDef.DispStatus.BikoDisp4, _
                    EnumDef.DispStatus.BikoDisp5
                intLimit = 30
            Case EnumDef.DispStatus.RateDisp
                intLimit = 10
        End Select

        If dgvNameList.RowCount > intLimit Then
            e.Cancel = True
            dgvNameList.AllowUserToAddRows = False
        End If
    End Sub
    ''' <summary>
    ''' Looks up the postal code in the ZipCode table and returns the first match. It returns
    ''' Nothing for a blank code or a code with no match.
    ''' </summary>
    Private Function ConvertZipToAddress(ByVal strZipCode As String) As Address
        Dim dtZipCode As RhythmDBDataSet.ZipCodeDataTable
        Dim adpZipCode As RhythmDBDataSetTableAdapters.ZipCodeTableAdapter
        Dim objAddress As Address = Nothing
        Dim intCnt As Integer

        '郵便番号の未入力をチェック
        If Trim(strZipCode) = "" Then
            Exit Function
        End If

        ' The wait cursor is set through Cursor.Current, which lasts only until the form handles
        ' messages again after the lookup.
        Cursor.Current = Cursors.WaitCursor
        '郵便番号から住所を検索する
        adpZipCode = New RhythmDBDataSetTableAdapters.ZipCodeTableAdapter
        dtZipCode = New RhythmDBDataSet.ZipCodeDataTable
        intCnt = adpZipCode.FillByZipCode(dtZipCode, strZipCode)
        If dtZipCode.Rows.Count <= 0 Then
            Exit Function
        End If

        objAddress = New Address
        objAddress.Todofuken = dtZipCode.Rows(0).Item("PrefName")
        ' City and town are joined without a separator to form the text for the second address
        ' box.
        objAddress.Address = dtZipCode.Rows(0).Item("CityName") & dtZipCode.Rows(0).Item("TownName")

        Return objAddress
    End Function
    ''' <summary>
    ''' Lets only the digits 0 to 9 and Backspace through; every other key is marked handled and
    ''' dropped. Through its Handles clause it also runs for key presses that reach the grid itself.
    ''' </summary>
    Private Sub dataGridViewTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvNameList.KeyPress
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
            e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub
    Private Sub dgvNameList_EditingControlShowing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvNameList.EditingControlShowing
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            Dim dgv As DataGridView = CType(sender, DataGridView)
            ' The grid reuses one editing text box for every cell. The filter is removed first, so
            ' it does not pile up or stay attached when moving from a Price cell to a name cell.
            Dim tb As DataGridViewTextBoxEditingControl = CType(e.Control, DataGridViewTextBoxEditingControl)

            '一旦、イベントハンドラを削除
            RemoveHandler tb.KeyPress, AddressOf dataGridViewTextBox_KeyPress

            '必要なときのみ、イベントハンドラを追加
            If dgv.CurrentCell.OwningColumn.Name = "Price" Then
                AddHandler tb.KeyPress, AddressOf dataGridViewTextBox_KeyPress
            End If
        End If
    End Sub
    Private Sub dgvNameList_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvNameList.CellValidating
        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' Applies only to name-type columns, and of those only NameStr exists in the grid this
        ' form builds.
        If dgv.Columns(e.ColumnIndex).Name = "NameStr" Or dgv.Columns(e.ColumnIndex).Name = "ItemName" Or dgv.Columns(e.ColumnIndex).Name = "TodoTitle" Or dgv.Columns(e.ColumnIndex).Name = "StepPatternName" Then
            If e.FormattedValue.ToString = "" AndAlso e.RowIndex <> dgv.NewRowIndex Then
                Dim rowView As System.Data.DataRowView = CType(dgv.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)
                ' A row that came from the database and has its name cleared is rolled back to its
                ' stored values instead of being saved empty. Rows added in this session are left
                ' for dgvNameList_RowValidated to discard.
                If Not rowView.Row.RowState = DataRowState.Detached And Not rowView.Row.RowState = DataRowState.Added Then

                    rowView.Row.CancelEdit()
                    ' Reloads the editor from the restored row, so the old name reappears in the
                    ' cell.
                    dgv.RefreshEdit()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Drops a row added in this session whose name was left empty, so it is neither shown nor
    ''' inserted by Update. The first name-type column found is the one checked.
    ''' </summary>
    Private Sub dgvNameList_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNameList.RowValidated
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim ColName As String
        ColName = ""
        For Each column As DataGridViewColumn In dgv.Columns
            If column.Name = "NameStr" Or column.Name = "ItemName" Or column.Name = "TodoTitle" Or column.Name = "StepPatternName" Then
                ColName = column.Name
                Exit For
            End If
        Next
        If ColName <> "" Then
            ' A DBNull value converts to an empty string, so an added row with no name typed also
            ' passes this test. The new-row placeholder is excluded.
            If (Not dgv.Item(ColName, e.RowIndex).Value Is Nothing) AndAlso dgv.Item(ColName, e.RowIndex).Value.ToString = "" AndAlso e.RowIndex <> dgv.NewRowIndex Then
                Dim rowView As System.Data.DataRowView = CType(dgv.Rows(e.RowIndex).DataBoundItem, System.Data.DataRowView)
                If rowView.Row.RowState = DataRowState.Added Then

                    ' Ends the row's pending edit before Delete; an Added row is then removed from
                    ' the table rather than kept as a deletion.
                    rowView.Row.EndEdit()
                    rowView.Row.Delete()
                End If
            End If
        End If

    End Sub
End Class
