' Shows, edits and saves the NameSetting rows of one category in the name-list grid, and backs the
' data directory up into a zip file. The grid's Tag holds the current display status. Row limits,
' column layout, delete handling and save dispatch all branch on that Tag, and new rows copy it
' into NameDiv. Any edit enables the save button. MasterSave, run from that button or before the
' category changes, asks first, writes the bound table through its adapter, then calls
' SetComboList_Master and ReferCustomer. The backup reads each file under the data directory into
' one archive with a progress window, and deletes the partial archive if it fails or is cancelled.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Imports Microsoft.Win32

Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Checksums

Imports ObdeVia.Rhythm.Shared
Imports ObdeVia.Rhythm.Shared.EnumDef

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " 名前設定関連 "

    ''' <summary>
    ''' Unsaved edits are offered for saving before the switch. If the user answers No, the edits
    ''' stay only in the old bound table, and the reload below replaces that table with a fresh one.
    ''' </summary>
    Private Sub cboItemSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboItemSelect.SelectedIndexChanged
        If btnMasterSave.Enabled = True Then
            MasterSave()
        End If

        ' A missing or non-numeric selection empties the grid. A numeric one reloads it only while
        ' an item-type list (item, count, date, text or times) is on show.
        If Me.cboItemSelect.SelectedValue IsNot Nothing AndAlso IsNumeric(Me.cboItemSelect.SelectedValue) Then

            Select Case Me.dgvNameList.Tag
                Case CType(DispStatus.DispItem, DispStatus), _
                     CType(DispStatus.DispCount, DispStatus), _
                     CType(DispStatus.DispDate, DispStatus), _
                     CType(DispStatus.DispText, DispStatus), _
                     CType(DispStatus.DispTimes, DispStatus)
                    DispEnquete()
            End Select
        Else
            ' RowValidating is detached while the columns are cleared, so leaving the current row
            ' as the grid empties doesn't run the row-limit check. It is reattached straight
            ' after.
            RemoveHandler Me.dgvNameList.RowValidating, AddressOf Me.dgvNameList_RowValidating
            Me.dgvNameList.Columns.Clear()
            AddHandler Me.dgvNameList.RowValidating, AddressOf Me.dgvNameList_RowValidating
        End If
    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles btnMasterSave.Click
        MasterSave()
    End Sub

    Private Sub dgvNameList_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNameList.CellClick
        Dim dgvwCurrent As DataGridView = DirectCast(sender, DataGridView)

        ' A column index of -1 is the row header, which has no column to look up.
        If e.ColumnIndex <> -1 Then
            ' Clicking the Delete check box counts as an edit. The tick itself is read only when
            ' saving.
            If dgvwCurrent.Columns.Item(e.ColumnIndex).Name = "Delete" Then
                Me.btnMasterSave.Enabled = True
            End If
        End If
    End Sub

    Private Sub dgvNameList_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNameList.CellEnter
        Dim dgvwCurrent As DataGridView = DirectCast(sender, DataGridView)
        AddNameRow(dgvwCurrent, e, AddressOf dgvNameList_DefaultValuesNeeded, AddressOf dgvNameList_RowValidating)
    End Sub

    Private Sub dgvNameList_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgvNameList.CellValueChanged
        Me.btnMasterSave.Enabled = True
    End Sub

    ''' <summary>
    ''' Gives a new row the next NameID, one above the largest in the grid, and the current category
    ''' from Tag. For example, IDs 1, 3 and 7 give 8. A grid with no IDs gives 1, because the search
    ''' starts at 0.
    ''' </summary>
    Private Sub dgvNameList_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvNameList.DefaultValuesNeeded
        If Me.dgvNameList.Rows.Count <> 0 Then
            Dim intTmp As Integer
            Dim j As Integer

            Dim oldDispStatus As Object = Me.dgvNameList.Tag
            intTmp = 0

            For j = 0 To Me.dgvNameList.Rows.Count - 1
                If intTmp < Me.dgvNameList.Rows(j).Cells("NameID").Value Then
                    intTmp = Me.dgvNameList.Rows(j).Cells("NameID").Value
                End If
            Next

            e.Row.Cells("NameID").Value = intTmp + 1
            e.Row.Cells("NameDiv").Value = Me.dgvNameList.Tag

        End If
    End Sub

    ''' <summary>
    ''' Caps the list length by display status: five rows for the questionnaire list, ten for
    ''' conditions and thirty for the other statuses listed.
    ''' </summary>
    Private Sub dgvNameList_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvNameList.RowValidating
        Dim MaxLine As Long

        'ステータスによって最大行数を設定
        If Me.dgvNameList.Tag = DispStatus.DispDB_Staff Then
            MaxLine = 30
        ElseIf Me.dgvNameList.Tag = DispStatus.DispDB_Media Then
            MaxLine = 30
        ElseIf Me.dgvNameList.Tag = DispStatus.DispEnquete Then
            MaxLine = 5
        ElseIf Me.dgvNameList.Tag = DispStatus.DispItem Then
            MaxLine = 30
        ElseIf Me.dgvNameList.Tag = DispStatus.DispCount Then
            MaxLine = 30
        ElseIf Me.dgvNameList.Tag = DispStatus.DispDate Then
            MaxLine = 30
        ElseIf Me.dgvNameList.Tag = DispStatus.DispText Then
            MaxLine = 30
        ElseIf Me.dgvNameList.Tag = DispStatus.DispTimes Then
            MaxLine = 30
        ElseIf Me.dgvNameList.Tag = DispStatus.DispCondition Then
            MaxLine = 10
        End If

        'レコード数がカウントを超えた場合は行追加を拒否する
        If Me.dgvNameList.RowCount > MaxLine Then
            e.Cancel = True
            dgvNameList.AllowUserToAddRows = False
        End If
    End Sub

    ''' <summary>
    ''' Blank names and blank prices are handled differently. A blank name on a row that came from
    ''' the database is reverted rather than refused. A blank price on any saved row is refused with
    ''' an error.
    ''' </summary>
    Private Sub dgvNameList_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvNameList.CellValidating
        Dim dgvwCurrent As DataGridView = DirectCast(sender, DataGridView)

        If dgvwCurrent.Columns.Item(e.ColumnIndex).Name = "NameStr" Then
            If e.FormattedValue.ToString = "" Then
                ' The grid's new row has no data row behind it yet, so it is left alone.
                If Not e.RowIndex = dgvwCurrent.NewRowIndex Then
                    Dim dv As DataRowView = DirectCast(dgvwCurrent.Rows(e.RowIndex).DataBoundItem, DataRowView)
                    ' Detached and Added rows have no original version to go back to. A blank name
                    ' on those rows is dealt with in RowValidated instead.
                    If dv.Row.RowState <> DataRowState.Detached And dv.Row.RowState <> DataRowState.Added Then
                        '新しい行の追加では無いので、
                        'データを元に戻す
                        dv.Row.CancelEdit()

                        'キャンセルは溜まるので、吐き出し
                        dgvwCurrent.RefreshEdit()
                    End If
                End If

            End If
        End If

        ' A blank price on any row but the new one sets Cancel, which keeps the focus in the cell.
        ' The ApplicationException carries the message.
        If dgvwCurrent.Columns.Item(e.ColumnIndex).Name = "Price" Then
            If e.FormattedValue.ToString = "" Then
                If Not e.RowIndex = dgvwCurrent.NewRowIndex Then
                    e.Cancel = True
                    Throw New ApplicationException("商品の価格は必須です。")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes a newly added row whose name was left blank. EndEdit closes its pending edit first.
    ''' Delete on a row in the Added state then drops it from the table outright, so the adapter
    ''' sends nothing for it.
    ''' </summary>
    Private Sub dgvNameList_RowValidated(sender As Object, e As DataGridViewCellEventArgs) Handles dgvNameList.RowValidated
        Dim dgvwCurrent As DataGridView = DirectCast(sender, DataGridView)

        ' A DBNull name counts as blank as well, since DBNull's ToString gives an empty string.
        ' Only Nothing is excluded.
        If Not dgvwCurrent.Item("NameStr", e.RowIndex).Value Is Nothing AndAlso dgvwCurrent.Item("NameStr", e.RowIndex).Value.ToString = "" Then
            If Not e.RowIndex = dgvwCurrent.NewRowIndex Then
                Dim dv As DataRowView = DirectCast(dgvwCurrent.Rows(e.RowIndex).DataBoundItem, DataRowView)
                If dv.Row.RowState = DataRowState.Added Then
                    dv.Row.EndEdit()
                    dv.Row.Delete()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses one text box editing control for every text cell. So the digit filter is
    ''' removed each time and added back only for the Price column. Without the removal it would
    ''' stay on in name cells or be attached several times over.
    ''' </summary>
    Private Sub dgvNameList_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvNameList.EditingControlShowing
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            Dim dgvwCurrent As DataGridView = DirectCast(sender, DataGridView)

            Dim tb As DataGridViewTextBoxEditingControl = DirectCast(e.Control, DataGridViewTextBoxEditingControl)
            RemoveHandler tb.KeyPress, AddressOf dataGridViewTextBox_KeyPress

            If dgvwCurrent.CurrentCell.OwningColumn.Name = "Price" Then
                AddHandler tb.KeyPress, AddressOf dataGridViewTextBox_KeyPress
            End If
        End If
    End Sub

    ''' <summary>
    ''' Throws away every key except 0 to 9 and backspace, so a price can be typed only as a whole
    ''' number. The same handler is also wired to the grid's own KeyPress.
    ''' </summary>
    Private Sub dataGridViewTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dgvNameList.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the name list for the selected item into the grid and resets the editing state.
    ''' </summary>
    Private Sub DispEnquete()
        Dim taEnquete As New RhythmDBDataSetTableAdapters.NameSettingTableAdapter
        Dim dtEnquete As New RhythmDBDataSet.NameSettingDataTable

        Try

            If Me.cboItemSelect.SelectedValue IsNot Nothing AndAlso IsNumeric(Me.cboItemSelect.SelectedValue) Then

                RemoveHandler Me.dgvNameList.RowValidating, AddressOf Me.dgvNameList_RowValidating
                Me.dgvNameList.Columns.Clear()
                AddHandler Me.dgvNameList.RowValidating, AddressOf Me.dgvNameList_RowValidating

                ' Adding rows is turned back on here, because RowValidating may have turned it off
                ' for the previous list.
                Me.dgvNameList.AllowUserToAddRows = True
                Me.dgvNameList.AutoGenerateColumns = False

                ' The category read from the table is the selected value plus 20, and that same
                ' number becomes the grid's Tag. For example, a selected value of 3 loads category
                ' 23 and tags the grid 23, so new rows get NameDiv 23.
                taEnquete.FillByNameDiv(dtEnquete, CType(Me.cboItemSelect.SelectedValue + 20, Byte))
                Me.dgvNameList.Tag = Me.cboItemSelect.SelectedValue + 20
                Me.dgvNameList.DataSource = dtEnquete
                ' Columns are built after the data source is set, using the item layout with its
                ' Delete column.
                dgvNameList_Init(DispStatus.DispItem)
                ' A list shown full offers no new row: the size rule, which RowValidating applies on
                ' leaving a row where the grid raises it (Mono's does not), runs as the list is shown.
                dgvNameList_RowValidating(dgvNameList, New DataGridViewCellCancelEventArgs(0, 0))

                Me.dgvNameList.EditMode = DataGridViewEditMode.EditOnEnter

                ' The button is disabled last, so the load itself leaves nothing to save.
                Me.btnMasterSave.Enabled = False
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Commits pending edits and deletes the rows ticked for deletion. The questionnaire list is
    ''' skipped here, as it has no Delete column. The table is then passed through DropBlankNames,
    ''' and the adapter's Update sends the inserts, changes and deletes.
    ''' </summary>
    Private Sub EntryNameGridToDataBase()
        Dim taNameSetting As New RhythmDBDataSetTableAdapters.NameSettingTableAdapter

        Try

            ' Commits the value still open in an editor, so it reaches the data row before the
            ' save.
            dgvNameList.EndEdit()
            ' Leaving the current cell keeps Mono's grid from moving it onto the new row (and so adding
            ' a row) while rows are deleted below.
            dgvNameList.CurrentCell = Nothing

            If Not dgvNameList.Tag = DispStatus.DispEnquete Then

                '削除指定レコードの削除
                dgvNameList.ClearSelection()
                ' Ticked rows are turned into a selection. Clearing the selection first keeps rows
                ' the user had only highlighted from being deleted.
                For Each dr As DataGridViewRow In dgvNameList.Rows
                    If CBool(dr.Cells("Delete").Value) Then
                        dr.Selected = True
                    End If
                Next

                For Each dgvrSelected As DataGridViewRow In Me.dgvNameList.SelectedRows
                    ' The new row has no data row to delete.
                    If dgvrSelected.IsNewRow = False Then
                        ' Deleting the DataRowView marks the row as deleted in the table, so the
                        ' Update below removes it from the database.
                        DirectCast(dgvrSelected.DataBoundItem, DataRowView).Delete()
                    End If
                Next
            End If

            If Not Me.dgvNameList.DataSource Is Nothing Then
                ' The data source must be a NameSettingDataTable, as DispEnquete sets it.
                Dim dtTmpNameSetting As RhythmDBDataSet.NameSettingDataTable = DirectCast(Me.dgvNameList.DataSource, RhythmDBDataSet.NameSettingDataTable)
                DropBlankNames(dtTmpNameSetting)
                taNameSetting.Update(dtTmpNameSetting)
            End If


        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Asks before saving. On Yes, the grid is saved and focus returns to the button of the list on
    ''' show. The save button is then disabled, and the master lists and the customer being edited
    ''' are reloaded. On No, nothing changes and the button stays enabled.
    ''' </summary>
    Private Sub MasterSave()
        If MessageBox_Rhythm.Show(MessageBoxTextMode.CheckSave) = Windows.Forms.DialogResult.Yes Then
            Select Case Me.dgvNameList.Tag
                Case DispStatus.DispDB_Staff
                    EntryNameGridToDataBase()
                    Me.btnSelectOccupation.Focus()

                Case DispStatus.DispDB_Media
                    EntryNameGridToDataBase()
                    Me.btnSelectMedia.Focus()

                Case DispStatus.DispEnquete
                    EntryNameGridToDataBase()
                    Me.btnSelectEnqueteItem.Focus()

                Case CType(DispStatus.DispItem, DispStatus), _
                     CType(DispStatus.DispCount, DispStatus), _
                     CType(DispStatus.DispDate, DispStatus), _
                     CType(DispStatus.DispText, DispStatus), _
                     CType(DispStatus.DispTimes, DispStatus)
                    EntryNameGridToDataBase()
                    Me.btnSelectEnqueteDetail.Focus()

                Case DispStatus.DispCondition
                    EntryNameGridToDataBase()
                    Me.btnSelectCondition.Focus()

            End Select
            ' A Tag that matches no case saves nothing, but still reaches this reset.
            Me.btnMasterSave.Enabled = False
            SetComboList_Master()
            ' The customer is reread by the CustomerID in the first row of m_dtEditCustomer, and
            ' only when that table has a row.
            If m_dtEditCustomer.Rows.Count > 0 Then
                ReferCustomer(CInt(m_dtEditCustomer.Rows(0)("CustomerID")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid's columns for a display status. Staff, media, condition and item lists get a
    ''' Delete check box ahead of the name, while the questionnaire list shows only the name.
    ''' NameDiv and NameID are bound but hidden in both layouts. Any other status, including the
    ''' default DispAll, adds no columns but still runs the sizing and scrollbar steps.
    ''' </summary>
    Private Sub dgvNameList_Init(Optional enmStatus As DispStatus = DispStatus.DispAll)
        Try
            Select Case enmStatus
                Case DispStatus.DispDB_Staff, DispStatus.DispDB_Media, DispStatus.DispCondition, DispStatus.DispItem
                    Dim NewCheckBoxColumn As New DataGridViewCheckBoxColumn
                    With NewCheckBoxColumn
                        .HeaderText = "削除"
                        .Name = "Delete"
                        .FlatStyle = FlatStyle.Standard
                        .DisplayIndex = 0
                    End With

                    Dim NewTextBoxColumnNameDiv As New DataGridViewTextBoxColumn
                    With NewTextBoxColumnNameDiv
                        .Name = "NameDiv"
                        .DataPropertyName = "Namediv"
                        .DisplayIndex = 1
                    End With

                    Dim NewTextBoxColumnNameID As New DataGridViewTextBoxColumn
                    With NewTextBoxColumnNameID
                        .Name = "NameID"
                        .HeaderText = "№"
                        .DataPropertyName = "NameID"
                        .DisplayIndex = 2
                        ' NameID is filled by DefaultValuesNeeded, so it can't be typed in.
                        .ReadOnly = True
                    End With

                    Dim NewTextBoxColumn As New DataGridViewTextBoxColumn
                    With NewTextBoxColumn
                        .Name = "NameStr"
                        .HeaderText = "名前"
                        .DataPropertyName = "NameStr"
                        ' Names are capped at 50 characters as they are typed.
                        .MaxInputLength = 50
                        .DisplayIndex = 3
                    End With

                    NewTextBoxColumnNameDiv.Visible = False
                    NewTextBoxColumnNameID.Visible = False

                    Me.dgvNameList.Columns.Add(NewCheckBoxColumn)
                    Me.dgvNameList.Columns.Add(NewTextBoxColumnNameDiv)
                    Me.dgvNameList.Columns.Add(NewTextBoxColumnNameID)
                    Me.dgvNameList.Columns.Add(NewTextBoxColumn)

                Case DispStatus.DispEnquete
                    Dim NewTextBoxColumn As New DataGridViewTextBoxColumn
                    With NewTextBoxColumn
                        .Name = "NameStr"
                        .HeaderText = "名前"
                        .DataPropertyName = "NameStr"
                        .MaxInputLength = 50
                        .DisplayIndex = 0
                    End With

                    Dim NewTextBoxColumnNameDiv As New DataGridViewTextBoxColumn
                    With NewTextBoxColumnNameDiv
                        .Name = "NameDiv"
                        .DataPropertyName = "Namediv"
                        .DisplayIndex = 1
                    End With

                    Dim NewTextBoxColumnNameID As New DataGridViewTextBoxColumn
                    With NewTextBoxColumnNameID
                        .Name = "NameID"
                        .DataPropertyName = "NameID"
                        .DisplayIndex = 2
                    End With

                    Me.dgvNameList.Columns.Add(NewTextBoxColumn)
                    Me.dgvNameList.Columns.Add(NewTextBoxColumnNameDiv)
                    Me.dgvNameList.Columns.Add(NewTextBoxColumnNameID)

                    NewTextBoxColumnNameDiv.Visible = False
                    NewTextBoxColumnNameID.Visible = False
            End Select

            ' Sizing looks up the Delete and NameStr columns by name, so it runs after they are
            ' added.
            Call dgvNameList_SizeChange(enmStatus)

            Dim VS As VScrollBar
            ' SetGridScrollbar is given the first VScrollBar found among the grid's child
            ' controls.
            For Each ctl As Control In Me.dgvNameList.Controls
                If ctl.GetType Is GetType(VScrollBar) Then
                    VS = DirectCast(ctl, VScrollBar)
                    SetGridScrollbar(VS, "NameStr")
                    Exit For
                End If
            Next

            For Each clmGridColumn As DataGridViewColumn In Me.dgvNameList.Columns
                clmGridColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Fits the name column to the grid's inner width, less the 60-pixel Delete column where there
    ''' is one. For example, a 300-pixel grid with a 3D border of width 2, when IsThemeActive is
    ''' false, leaves 300 − (2×2+1) = 295. A staff list then gets 60 for Delete and 235 for NameStr.
    ''' </summary>
    Private Sub dgvNameList_SizeChange(Optional enmStatus As DispStatus = DispStatus.DispDB_Staff)
        Try
            Dim SizeW As Integer

            SizeW = Me.dgvNameList.Width
            If Me.dgvNameList.BorderStyle = BorderStyle.Fixed3D And Not IsThemeActive() Then
                SizeW -= SystemInformation.Border3DSize.Width * 2 + 1
            Else
                SizeW -= SystemInformation.BorderSize.Width * 2 + 1
            End If

            ' With no columns yet, the lookups by name below would find nothing, so nothing is
            ' sized.
            If Me.dgvNameList.ColumnCount > 0 Then
                Select Case enmStatus
                    Case DispStatus.DispDB_Staff, DispStatus.DispDB_Media, DispStatus.DispCondition, DispStatus.DispItem
                        Me.dgvNameList.Columns("Delete").Width = 60
                        SizeW -= 60
                        Me.dgvNameList.Columns("NameStr").Width = SizeW

                    Case DispStatus.DispEnquete
                        Me.dgvNameList.Columns("NameStr").Width = SizeW
                End Select

                Dim VS As VScrollBar
                For Each ctl As Control In Me.dgvNameList.Controls
                    If ctl.GetType Is GetType(VScrollBar) Then
                        VS = DirectCast(ctl, VScrollBar)
                        SetGridScrollbar(VS, "NameStr")
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

#End Region

#Region " バックアップ・リストア処理 "
    ''' <summary>
    ''' Writes every file under the data directory into a zip file the user picks, showing progress
    ''' against the directory's total size. On any error, including a cancel from the progress
    ''' window, the partial archive is deleted and the message is shown.
    ''' </summary>
    Private Sub btnDataBackup_Click(sender As Object, e As EventArgs) Handles btnDataBackup.Click
        Const BUFFER_SIZE As Int32 = 8192
        Dim sfdBackup As New SaveFileDialog()

        sfdBackup.FileName = ""
        sfdBackup.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        sfdBackup.Filter = "圧縮ファイル(*.zip)|*.zip"
        sfdBackup.FilterIndex = 2
        sfdBackup.Title = "保存先のファイルを選択してください"
        sfdBackup.RestoreDirectory = True
        sfdBackup.OverwritePrompt = True
        sfdBackup.CheckPathExists = True
        If sfdBackup.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strBackupFileName As String = sfdBackup.FileName
            Dim strDataDirPath As String = DataPath.GetDataDirPath

            Dim crcZip As Crc32 = New Crc32()
            Dim fszBackupFile As New FileStream(strBackupFileName, FileMode.Create, FileAccess.Write, FileShare.Write)
            Dim oszBackup As ZipOutputStream = New ZipOutputStream(fszBackupFile)
            ' Level 1 favours speed over a smaller archive.
            oszBackup.SetLevel(1)

            Dim diData As New DirectoryInfo(strDataDirPath)
            ' This total is the divisor for the progress percentage.
            Dim intSize As Long = GetDirectorySize(diData)
            Dim pbBackup As New ProgressBarControl

            '///表示順の最適化//
            pbBackup.TopMost = False
            pbBackup.Value = 0
            pbBackup.Title &= " データバックアップ中"
            pbBackup.Show(Me)

            Dim intSizeSum As Long = 0

            ' Files in all subfolders are included.
            For Each strFile As String In Directory.GetFiles(strDataDirPath, "*", SearchOption.AllDirectories)
                Dim strZipEntry As String

                ' The entry name is the full path minus the system drive (SystemDrive), with backslashes turned
                ' into the forward slashes zip entries use. For example, C:\Data\a.mdb becomes
                ' Data/a.mdb.
                strZipEntry = strFile.Remove(0, Environment.GetEnvironmentVariable("SystemDrive").Length).TrimStart(Path.DirectorySeparatorChar)
                strZipEntry = strZipEntry.Replace("\", "/")

                Dim ze As New ZipEntry(strZipEntry)
                Dim inRead As FileStream = Nothing
                Dim buf As Byte() = New Byte(BUFFER_SIZE - 1) {}
                Dim readLen As Integer

                Try
                    inRead = New FileStream(strFile, FileMode.Open, FileAccess.Read, FileShare.Read)
                    oszBackup.PutNextEntry(ze)

                    Dim percent As Integer
                    While True
                        ' The cancel is checked before every 8192-byte read. Its exception goes
                        ' through the same cleanup as a read error.
                        If pbBackup.Canceled Then
                            Throw New ApplicationException("データのバックアップをユーザの要求により中止しました。")
                        End If

                        ' Progress is bytes done over the total, and the bar moves only on even
                        ' percentages. For example, 3,000 of 10,000 bytes gives 30 and is shown,
                        ' while 3,100 gives 31 and is not.
                        percent = CInt(intSizeSum / intSize * 100)
                        If percent Mod 2 = 0 Then
                            pbBackup.Value = percent
                        End If

                        readLen = inRead.Read(buf, 0, buf.Length)
                        If readLen <= 0 Then Exit While

                        intSizeSum += readLen
                        ' The entry's size is the length of the whole file, not the bytes read so
                        ' far.
                        ze.Size = inRead.Length
                        oszBackup.Write(buf, 0, readLen)
                    End While
                    inRead.Close()
                Catch ex As Exception
                    ' The file and zip streams are closed before the partial zip is deleted for
                    ' good, bypassing the recycle bin.
                    pbBackup.Close()
                    If inRead IsNot Nothing Then inRead.Close()
                    oszBackup.Close()
                    fszBackupFile.Close()

                    My.Computer.FileSystem.DeleteFile(strBackupFileName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    MessageBox_Rhythm.Show(ex.Message, MessageBoxIconMode.Critical)
                    Exit Sub
                End Try
            Next

            ' Closing the zip stream writes the archive's central directory, which a zip reader
            ' needs.
            pbBackup.Close()
            oszBackup.Close()
            fszBackupFile.Close()

            MessageBox_Rhythm.Show("バックアップが", MessageBoxTextMode.CompleteBackup)
        End If
    End Sub
#End Region

End Class
