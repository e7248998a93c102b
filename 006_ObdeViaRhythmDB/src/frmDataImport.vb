' Loads customer records from a Shift_JIS CSV file into a grid, flags every cell whose value would
' not fit the Customer table, and inserts the chosen rows one at a time through
' CustomerTableAdapter. Reading the file binds a new DataTable to dgvDataImport, which raises
' DataBindingComplete. That handler checks every row, including a database lookup for each
' customer number, and records each problem as cell ErrorText. CellValidating repeats the same
' checks for one cell after the user edits it. The import button then reads ErrorText to decide
' which rows and fields to write, and the auto-number and clear buttons rewrite the 顧客No column
' with the binding-complete handler detached.
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports ObdeVia.RhythmDB.RhythmDBDataSet
Imports System.Drawing
Imports ObdeVia.Rhythm.Shared
''' <summary>
''' The form keeps no fields of its own. The grid's bound DataTable, the ErrorText on its cells, and
''' the Delete and Result columns are the only state the handlers share, so any change to a column
''' name must be made in every handler that looks it up by that name.
''' </summary>
Public Class frmDataImport


#Region "フォームのロード"
    ' 機能: フォームのロード処理
    ' 引数: sender   - イベントの発生源
    '       e        - イベントのデータ
    ' 備考: 
    Private Sub frmDataImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs only when the form is shown with an owner. The form is centred on the owner
        ' with integer division: an owner at Left 100 and Width 800 with this form 400 wide gives
        ' Left = 100 + (800 - 400) \ 2 = 300. The form also takes the owner's icon, and its title
        ' is the owner's title with a suffix.
        If Not Me.Owner Is Nothing Then
            Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
            Me.Left = Owner.Left + (Owner.Width - Me.Width) \ 2
            Me.Top = Owner.Top + (Owner.Height - Me.Height) \ 2
            Me.Icon = Owner.Icon
            Me.Text = Owner.Text & " [データインポート]"
        End If
        ' The grid starts empty, and the four row buttons stay disabled until a file has been
        ' read, because each of them writes to the Delete or 顧客No column, which exist only after
        ' loading.
        Me.dgvDataImport.DataSource = Nothing
        Me.dgvDataImport.Columns.Clear()
        Me.btnAllCheck.Enabled = False
        Me.btnReleaseCheck.Enabled = False
        Me.btnAutoNumber.Enabled = False
        Me.btnClearCustomerNo.Enabled = False
    End Sub
#End Region

#Region "顧客情報ファイルの取り込み"
    ' 機能: 顧客情報ファイルの取り込み
    ' 引数: sender   - イベントの発生源
    '       e        - イベントのデータ
    ' 戻値: 
    ' 機能説明: 
    ' 備考: 
    Private Sub btnReadCsvFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadCsvFile.Click
        Try
            ' A new dialog is created on each click and starts in the user's documents folder.
            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            Dim ofdImportCsv As New OpenFileDialog()
            ofdImportCsv.FileName = ""
            ofdImportCsv.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            ofdImportCsv.Filter = "カンマ区切りテキストファイル(*.csv)|*.csv"
            ofdImportCsv.FilterIndex = 2
            ofdImportCsv.Title = "開くファイルを選択してください"
            ofdImportCsv.RestoreDirectory = True
            ofdImportCsv.CheckFileExists = True
            ofdImportCsv.CheckPathExists = True

            If (ofdImportCsv.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                Dim CsvFile As String = ofdImportCsv.FileName
                Dim ImportData As New DataTable
                ' Columns are cleared before the new table is bound, so the unbound Delete and
                ' Result columns added by an earlier load do not remain beside the new ones.
                Me.dgvDataImport.Columns.Clear()

                ' The twenty-three string columns are in a fixed order. CSV fields are placed into
                ' them by position, not by any header text, so the file's field order must match
                ' this list. These column names are also the keys every other handler uses with
                ' row.Cells.
                ImportData.Columns.Add("顧客No", Type.GetType("System.String"))
                ImportData.Columns.Add("顧客氏名", Type.GetType("System.String"))
                ImportData.Columns.Add("顧客カナ", Type.GetType("System.String"))
                ImportData.Columns.Add("生年月日", Type.GetType("System.String"))
                ImportData.Columns.Add("郵便番号", Type.GetType("System.String"))
                ImportData.Columns.Add("住所(県)", Type.GetType("System.String"))
                ImportData.Columns.Add("住所(県以外)", Type.GetType("System.String"))
                ImportData.Columns.Add("建物名", Type.GetType("System.String"))
                ImportData.Columns.Add("TEL", Type.GetType("System.String"))
                ImportData.Columns.Add("FAX", Type.GetType("System.String"))
                ImportData.Columns.Add("携帯TEL", Type.GetType("System.String"))
                ImportData.Columns.Add("メールアドレス１", Type.GetType("System.String"))
                ImportData.Columns.Add("メールアドレス２", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先名", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先郵便番号", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先住所(県)", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先住所(県以外)", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先建物名", Type.GetType("System.String"))
                ImportData.Columns.Add("部署", Type.GetType("System.String"))
                ImportData.Columns.Add("役職", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先TEL", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先FAX", Type.GetType("System.String"))
                ImportData.Columns.Add("勤務先URL", Type.GetType("System.String"))

                ' The file is decoded as Shift_JIS and split on commas. TextFieldParser also
                ' treats quoted fields as single values, so a comma inside quotes does not start a
                ' new column.
                Dim CsvFieald As Microsoft.VisualBasic.FileIO.TextFieldParser = New Microsoft.VisualBasic.FileIO.TextFieldParser _
                (CsvFile, System.Text.Encoding.GetEncoding("Shift_JIS"))

                Dim newRow As DataRow

                CsvFieald.TextFieldType = FileIO.FieldType.Delimited
                CsvFieald.SetDelimiters(",")

                Try
                    '１行目は列名なのでスキップ
                    If Me.chkTitleHeader.Checked = True Then
                        ' When the header option is ticked, the first record is read and thrown
                        ' away before the data loop starts.
                        CsvFieald.ReadFields()
                    End If

                    While Not CsvFieald.EndOfData
                        newRow = ImportData.NewRow
                        ' ItemArray fills the columns by position. A record with fewer than 23
                        ' fields leaves the remaining columns DBNull, and the loop below turns
                        ' those into empty strings. A record with more fields throws, which ends
                        ' the whole load in the outer Catch.
                        newRow.ItemArray = CsvFieald.ReadFields
                        'データセットにnullを保存できないため、空白を入れる
                        For cnt As Integer = 0 To ImportData.Columns.Count - 1
                            If newRow(cnt) Is DBNull.Value Then
                                newRow(cnt) = String.Empty
                            End If
                        Next
                        ImportData.Rows.Add(newRow)
                    End While
                Finally
                    ' Finally closes the file even when a malformed line or an over-long record
                    ' stops the reading. In that case the partly filled table is never bound,
                    ' because the exception skips the binding below.
                    CsvFieald.Close()
                End Try

                ' Binding raises DataBindingComplete, so every row is validated here, before the
                ' extra columns exist. That handler reads neither Delete nor Result.
                Me.dgvDataImport.DataSource = ImportData
                Me.dgvDataImport.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)

                'チェックボックスと行数の列を取り込み列の最後に追加、名称を変更
                Dim CheckColumn As New System.Windows.Forms.DataGridViewCheckBoxColumn()
                ' These unbound columns are added after binding. DisplayIndex 0 and 1 show them
                ' first even though they sit at the end of the column collection. A ticked Delete
                ' cell excludes the row, and btnImport_Click also ticks it after a successful
                ' insert.
                CheckColumn.Name = "Delete"
                CheckColumn.HeaderText = "除外"
                CheckColumn.DisplayIndex = 0
                CheckColumn.Width = 40
                CheckColumn.Visible = True
                Me.dgvDataImport.Columns.Add(CheckColumn)

                Dim ResultColumn As New System.Windows.Forms.DataGridViewTextBoxColumn()
                ResultColumn.Name = "Result"
                ResultColumn.HeaderText = "インポート結果"
                ResultColumn.DisplayIndex = 1
                ResultColumn.Width = 100
                ResultColumn.Visible = True
                ' Result is read-only in the grid and is filled only by btnImport_Click.
                ResultColumn.ReadOnly = True
                Me.dgvDataImport.Columns.Add(ResultColumn)

                Me.btnImport.Enabled = True

                Me.btnAllCheck.Enabled = True
                Me.btnReleaseCheck.Enabled = True
                Me.btnAutoNumber.Enabled = True
                Me.btnClearCustomerNo.Enabled = True
            End If
        Catch ex As Exception
            ' Any failure, including a record with too many fields, disables the row buttons and
            ' shows one general format message. By that point the grid's old columns may already
            ' have been cleared.
            Me.btnAllCheck.Enabled = False
            Me.btnReleaseCheck.Enabled = False
            Me.btnAutoNumber.Enabled = False
            Me.btnClearCustomerNo.Enabled = False
            MessageBox_Rhythm.Show( _
                 "インポート元のデータを読み込む際にエラーが発生しました。" & Chr(13) & Chr(10) & "フォーマットが正しくない可能性があります。", _
                 EnumDef.MessageBoxIconMode.ERR)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts each included row as a new Customer record, with one adapter Update per row, and
    ''' writes the outcome and a colour into the row's Result cell.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport.Click
        ' One CustomerTable collects every new row. After a successful Update the adapter accepts
        ' that row's changes, so each later Update sends only the row just added.
        Dim CustomerTable As New CustomerDataTable
        Dim NewCustomer As RhythmDBDataSet.CustomerRow
        Dim da As New RhythmDBDataSetTableAdapters.CustomerTableAdapter()
        ' Clearing CurrentCell ends any edit in progress, so a value still being typed is
        ' committed and validated before the rows are read.
        Me.dgvDataImport.CurrentCell = Nothing

        For Each row As DataGridViewRow In Me.dgvDataImport.Rows
            Try
                'インポート除外でなかったら
                If Not row.Cells("Delete").Value Then
                    'エラーテキストが空なら
                    If row.Cells("顧客No").ErrorText = "" Then
                        NewCustomer = CType(CustomerTable.NewRow, RhythmDBDataSet.CustomerRow)
                        With NewCustomer
                            ' The row is added to the table before its fields are filled, so if
                            ' any assignment or the Update throws, RejectChanges in the Catch
                            ' removes it. The customer number is narrowed before CInt, so a
                            ' full-width １２３ becomes 123. The kana is also narrowed before being
                            ' cut to 50 characters.
                            CustomerTable.Rows.Add(NewCustomer)
                            'データセットから紐付けしたデータに置き換え
                            'インポート処理
                            !CustomerNo = CInt(StrConv(CStr(row.Cells("顧客No").Value), VbStrConv.Narrow))
                            !CustomerName = Mid(CStr(row.Cells("顧客氏名").Value), 1, 50)
                            !CustomerKana = Mid(StrConv(CStr(row.Cells("顧客カナ").Value), VbStrConv.Narrow), 1, 50)
                            ' The birthday is stored only when it passed validation and is not
                            ' blank. Date.Parse uses the current culture, the same one
                            ' Date.TryParse used when the cell was checked, so a value that passed
                            ' validation parses here too.
                            If row.Cells("生年月日").ErrorText = "" Then
                                Dim birthday As String = row.Cells("生年月日").Value.ToString()

                                If Trim(birthday) <> "" Then
                                    !Birthday = Mid(Utility.DateToStr8(Date.Parse(birthday)), 1, 8)

                                    Dim inputDay As Date = Date.Parse(birthday)
                                    ' The zodiac sign is chosen from the month and day alone, as a
                                    ' zero-padded MMdd string. Because every value has four
                                    ' digits, comparing the strings gives calendar order: 5 April
                                    ' gives 0405, which lies between 0321 and 0420 and selects
                                    ' Aries. Capricorn needs two ranges, 1223–1231 and 0101–0120,
                                    ' because one string range cannot wrap past the end of the
                                    ' year.
                                    Dim compDay As String = inputDay.ToString("MMdd")

                                    '星座の設定
                                    If compDay >= Date.Parse("3/21").ToString("MMdd") AndAlso compDay <= Date.Parse("4/20").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Aries)
                                    ElseIf compDay >= Date.Parse("4/21").ToString("MMdd") AndAlso compDay <= Date.Parse("5/21").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Taure)
                                    ElseIf compDay >= Date.Parse("5/22").ToString("MMdd") AndAlso compDay <= Date.Parse("6/21").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Gemini)
                                    ElseIf compDay >= Date.Parse("6/22").ToString("MMdd") AndAlso compDay <= Date.Parse("7/22").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Cancer)
                                    ElseIf compDay >= Date.Parse("7/23").ToString("MMdd") AndAlso compDay <= Date.Parse("8/22").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Leo)
                                    ElseIf compDay >= Date.Parse("8/23").ToString("MMdd") AndAlso compDay <= Date.Parse("9/22").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Virgo)
                                    ElseIf compDay >= Date.Parse("9/23").ToString("MMdd") AndAlso compDay <= Date.Parse("10/23").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Libra)
                                    ElseIf compDay >= Date.Parse("10/24").ToString("MMdd") AndAlso compDay <= Date.Parse("11/22").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Scorpio)
                                    ElseIf compDay >= Date.Parse("11/23").ToString("MMdd") AndAlso compDay <= Date.Parse("12/22").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Sagittarius)
                                    ElseIf compDay >= Date.Parse("12/23").ToString("MMdd") AndAlso compDay <= Date.Parse("12/31").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Capricorn)
                                    ElseIf compDay >= Date.Parse("1/1").ToString("MMdd") AndAlso compDay <= Date.Parse("1/20").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Capricorn)
                                    ElseIf compDay >= Date.Parse("1/21").ToString("MMdd") AndAlso compDay <= Date.Parse("2/19").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Aquarius)
                                    ElseIf compDay >= Date.Parse("2/20").ToString("MMdd") AndAlso compDay <= Date.Parse("3/20").ToString("MMdd") Then
                                        !Horoscope = CByte(EnumDef.HoroscopeMode.Pisces)
                                    End If
                                End If
                            End If
                            ' A 7-character postal code with no half-width or full-width hyphen
                            ' gets a hyphen after its third character, so 1234567 becomes
                            ' 123-4567. Any other value is only narrowed and cut to 8 characters.
                            ' The length is measured before narrowing, so full-width digits count
                            ' the same as half-width ones.
                            If Len(row.Cells("郵便番号").Value) = 7 AndAlso _
                               row.Cells("郵便番号").Value.ToString.IndexOf("-") = -1 AndAlso _
                               row.Cells("郵便番号").Value.ToString.IndexOf("－") = -1 Then
                                !ZipCode = Mid(StrConv(CStr(row.Cells("郵便番号").Value), VbStrConv.Narrow), 1, 3) & "-" _
                                        & Mid(StrConv(CStr(row.Cells("郵便番号").Value), VbStrConv.Narrow), 4, 4)
                            Else
                                !ZipCode = Mid(StrConv(CStr(row.Cells("郵便番号").Value), VbStrConv.Narrow), 1, 8)
                            End If
                            ' The prefecture is written only when it matched the prefecture list
                            ' during validation; otherwise Address1 is left unset. The fields that
                            ' follow are cut with Mid to the limits the validation enforces: 255
                            ' for address lines, 15 for phone numbers, 100 for mail addresses and
                            ' 50 for names. Phone and mail values are narrowed before being cut.
                            If row.Cells("住所(県)").ErrorText = "" Then
                                !Address1 = Mid(CStr(row.Cells("住所(県)").Value), 1, 50)
                            End If
                            !Address2 = Mid(CStr(row.Cells("住所(県以外)").Value), 1, 255)
                            !Address3 = Mid(CStr(row.Cells("建物名").Value), 1, 255)
                            !TelNo = Mid(StrConv(CStr(row.Cells("TEL").Value), VbStrConv.Narrow), 1, 15)
                            !FaxNo = Mid(StrConv(CStr(row.Cells("FAX").Value), VbStrConv.Narrow), 1, 15)
                            !KeitaiNo = Mid(StrConv(CStr(row.Cells("携帯TEL").Value), VbStrConv.Narrow), 1, 15)
                            !MailAddress1 = Mid(StrConv(CStr(row.Cells("メールアドレス１").Value), VbStrConv.Narrow), 1, 100)
                            !MailAddress2 = Mid(StrConv(CStr(row.Cells("メールアドレス２").Value), VbStrConv.Narrow), 1, 100)
                            !OfficeName = Mid(CStr(row.Cells("勤務先名").Value), 1, 50)
                            ' The office postal code follows the same hyphen rule as the home one,
                            ' for example 1000001 becomes 100-0001.
                            If Len(row.Cells("勤務先郵便番号").Value) = 7 AndAlso _
                               row.Cells("勤務先郵便番号").Value.ToString.IndexOf("-") = -1 AndAlso _
                               row.Cells("勤務先郵便番号").Value.ToString.IndexOf("－") = -1 Then
                                !OfficeZipCode = Mid(StrConv(CStr(row.Cells("勤務先郵便番号").Value), VbStrConv.Narrow), 1, 3) & "-" _
                                        & Mid(StrConv(CStr(row.Cells("勤務先郵便番号").Value), VbStrConv.Narrow), 4, 4)
                            Else
                                !OfficeZipCode = Mid(StrConv(CStr(row.Cells("勤務先郵便番号").Value), VbStrConv.Narrow), 1, 8)
                            End If
                            ' As with Address1, a flagged office prefecture is not written. The
                            ' remaining office fields are cut the same way as above, and the
                            ' phone, fax and URL values are narrowed first.
                            If row.Cells("勤務先住所(県)").ErrorText = "" Then
                                !OfficeAddress1 = Mid(CStr(row.Cells("勤務先住所(県)").Value), 1, 50)
                            End If
                            !OfficeAddress2 = Mid(CStr(row.Cells("勤務先住所(県以外)").Value), 1, 255)
                            !OfficeAddress3 = Mid(CStr(row.Cells("勤務先建物名").Value), 1, 255)
                            !OfficeSection = Mid(CStr(row.Cells("部署").Value), 1, 50)
                            !OfficePost = Mid(CStr(row.Cells("役職").Value), 1, 50)
                            !OfficeTelNo = Mid(StrConv(CStr(row.Cells("勤務先TEL").Value), VbStrConv.Narrow), 1, 15)
                            !OfficeFaxNo = Mid(StrConv(CStr(row.Cells("勤務先FAX").Value), VbStrConv.Narrow), 1, 15)
                            !OfficeURL = Mid(StrConv(CStr(row.Cells("勤務先URL").Value), VbStrConv.Narrow), 1, 100)

                            ' Each row goes to the database on its own, so a failure affects only
                            ' this row, and rows inserted earlier in the loop stay inserted.
                            da.Update(CustomerTable)

                            row.Cells("Result").Value = "インポート成功"
                            row.Cells("Result").Style.BackColor = Color.Turquoise
                            ' Ticking Delete after a success makes a repeated click on the import
                            ' button skip this row instead of inserting it again.
                            row.Cells("Delete").Value = True
                        End With
                    Else
                        ' Sends a row with a flagged customer number to the shared failure
                        ' handling in the Catch.
                        Throw New Exception
                    End If
                Else
                    'インポート除外になっていたら、特に何もしない
                    row.Cells("Result").Value = "インポート対象外"
                    ' Silver marks excluded rows, turquoise marks successes and red marks
                    ' failures.
                    row.Cells("Result").Style.BackColor = Color.Silver
                End If
            Catch ex As Exception
                'エラーテキストがある場合、もしくはインポートに失敗した場合
                row.Cells("Result").Value = "インポート失敗"
                ' The Delete box stays unticked, so the row is tried again on the next import once
                ' it has been corrected. RejectChanges drops the unsaved added row so that the
                ' next row's Update does not send it again.
                row.Cells("Result").Style.BackColor = Color.Red
                '登録できなかった行を取り消す
                CustomerTable.RejectChanges()
                'Delete列にはチェックしない
            End Try
        Next
    End Sub
#End Region

#Region "セル書式設定イベント"
    Private Sub dgvDataImport_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvDataImport.CellFormatting
    End Sub
#End Region

#Region "検証イベント発生"
    ' 機能: セル入力値の検証
    ' 引数: sender   - イベントの発生源
    '       e        - イベントのデータ
    ' 備考: 
    Private Sub dgvDataImport_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvDataImport.CellValidating
        ' Runs when the user leaves an edited cell. Each case sets or clears ErrorText for its own
        ' column only and never cancels the edit, so the user can move on and the flagged value
        ' stays visible. The rules mirror those in dgvDataImport_DataBindingComplete.
        Dim dgvTemp As System.Windows.Forms.DataGridView
        dgvTemp = DirectCast(sender, System.Windows.Forms.DataGridView)
        ' The adapter is created only so its connection string can be reused for the
        ' duplicate-number lookup.
        Dim da As New RhythmDBDataSetTableAdapters.CustomerTableAdapter()

        Select Case dgvTemp.Columns(e.ColumnIndex).Name
            Case "顧客No"
                ' A blank customer number counts as an error here. btnAutoNumber_Click is the way
                ' blank numbers get filled and their error text cleared.
                If e.FormattedValue Is DBNull.Value OrElse e.FormattedValue = "" Then
                    dgvTemp.Item("顧客No", e.RowIndex).ErrorText = "顧客№に正しい数値を入力してください。"
                Else
                    Dim number As Integer = 0
                    ' The value must parse as an Integer, so text, decimals and numbers outside
                    ' the Integer range all fail.
                    If Integer.TryParse(CStr(e.FormattedValue), number) = False Then
                        dgvTemp.Item("顧客No", e.RowIndex).ErrorText = "顧客№に正しい数値を入力してください。"
                    Else
                        'データベースを検索
                        Dim connection As New OleDb.OleDbConnection
                        ' A new connection is opened for each check to count Customer rows with
                        ' this number. OleDb binds the ? placeholder by position, so the parameter
                        ' name is only a label. Only stored customers are counted; numbers in
                        ' other grid rows are not compared.
                        connection.ConnectionString = da.Connection.ConnectionString

                        Dim command As New OleDb.OleDbCommand
                        command.Connection = connection
                        'コマンドを変数に格納
                        Dim commandStatement As String = "SELECT Count(Customer.CustomerNo) AS Cnt FROM Customer Where Customer.CustomerNo=?"
                        command.CommandText = commandStatement
                        command.Parameters.AddWithValue("@CustomerNo", number)

                        connection.Open()
                        Dim count As Object = command.ExecuteScalar
                        connection.Close()

                        ' count is an Object and is compared late-bound. A count of zero clears
                        ' any earlier error on this cell.
                        If count > 0 Then
                            dgvTemp.Item("顧客No", e.RowIndex).ErrorText = "入力された顧客№は既に使用されています。"
                        Else
                            dgvTemp.Item("顧客No", e.RowIndex).ErrorText = ""
                        End If
                    End If
                End If
            Case "顧客氏名"
                ' Len counts characters, not bytes, so a name of 50 full-width characters passes
                ' this check.
                If Len(e.FormattedValue) > 50 Then
                    dgvTemp.Item("顧客氏名", e.RowIndex).ErrorText = "顧客氏名は50文字以内で入力してください。"
                Else
                    dgvTemp.Item("顧客氏名", e.RowIndex).ErrorText = ""
                End If
            Case "顧客カナ"
                If Len(e.FormattedValue) > 50 Then
                    dgvTemp.Item("顧客カナ", e.RowIndex).ErrorText = "顧客カナは50文字以内で入力してください。"
                Else
                    dgvTemp.Item("顧客カナ", e.RowIndex).ErrorText = ""
                End If
            Case "生年月日"
                ' A blank birthday is allowed and leaves any earlier error text unchanged. A
                ' non-blank value must parse as a date in the current culture, for example
                ' 1990/4/5.
                If e.FormattedValue <> "" Then
                    Dim date_Renamed As String = CStr(e.FormattedValue)
                    Dim ret As Date
                    If Date.TryParse(date_Renamed, ret) = False Then
                        dgvTemp.Item("生年月日", e.RowIndex).ErrorText = "生年月日を正しく入力してください。"
                    Else
                        dgvTemp.Item("生年月日", e.RowIndex).ErrorText = ""
                    End If
                End If
            Case "郵便番号"
                ' Only half-width hyphens are removed before counting, so 123-4567 has 7
                ' characters and passes. A full-width hyphen still counts toward the limit here.
                If Len(Replace(e.FormattedValue, "-", "")) > 7 Then
                    dgvTemp.Item("郵便番号", e.RowIndex).ErrorText = "郵便番号を正しく入力してください。"
                Else
                    dgvTemp.Item("郵便番号", e.RowIndex).ErrorText = ""
                End If
            ' The prefecture must equal an entry returned by ComboList.GetPrefList(True) exactly.
            ' A value that also holds the rest of the address matches no entry and is flagged.
            Case "住所(県)"
                '都道府県以外が入った時点でエラーとする
                If Array.IndexOf(ComboList.GetPrefList(True), e.FormattedValue) < 0 Then
                    dgvTemp.Item("住所(県)", e.RowIndex).ErrorText = "住所(県)を正しく入力してください。" & Chr(13) & Chr(10) & _
                                                                "※都道府県まで入力して下さい。"
                Else
                    dgvTemp.Item("住所(県)", e.RowIndex).ErrorText = ""
                End If
            ' The address, building and office address fields share the 255-character limit that
            ' btnImport_Click cuts to.
            Case "住所(県以外)"
                If Len(e.FormattedValue) > 255 Then
                    dgvTemp.Item("住所(県以外)", e.RowIndex).ErrorText = "住所(県以外)は255文字以内で入力してください。"
                Else
                    dgvTemp.Item("住所(県以外)", e.RowIndex).ErrorText = ""
                End If
            Case "建物名"
                If Len(e.FormattedValue) > 255 Then
                    dgvTemp.Item("建物名", e.RowIndex).ErrorText = "建物名は255文字以内で入力してください。"
                Else
                    dgvTemp.Item("建物名", e.RowIndex).ErrorText = ""
                End If
            ' Phone and fax fields allow 15 characters, mail addresses and the URL allow 100, and
            ' names, department and post allow 50. These match the Mid cuts in btnImport_Click.
            Case "TEL"
                If Len(e.FormattedValue) > 15 Then
                    dgvTemp.Item("TEL", e.RowIndex).ErrorText = "電話番号は15文字以内で入力してください。"
                Else
                    dgvTemp.Item("TEL", e.RowIndex).ErrorText = ""
                End If
            Case "FAX"
                If Len(e.FormattedValue) > 15 Then
                    dgvTemp.Item("FAX", e.RowIndex).ErrorText = "ＦＡＸ番号は15文字以内で入力してください。"
                Else
                    dgvTemp.Item("FAX", e.RowIndex).ErrorText = ""
                End If
            Case "携帯TEL"
                If Len(e.FormattedValue) > 15 Then
                    dgvTemp.Item("携帯TEL", e.RowIndex).ErrorText = "携帯番号は15文字以内で入力してください。"
                Else
                    dgvTemp.Item("携帯TEL", e.RowIndex).ErrorText = ""
                End If
            Case "メールアドレス１"
                If Len(e.FormattedValue) > 100 Then
                    dgvTemp.Item("メールアドレス１", e.RowIndex).ErrorText = "メールアドレス１は100文字以内で入力してください。"
                Else
                    dgvTemp.Item("メールアドレス１", e.RowIndex).ErrorText = ""
                End If
            Case "メールアドレス２"
                If Len(e.FormattedValue) > 100 Then
                    dgvTemp.Item("メールアドレス２", e.RowIndex).ErrorText = "メールアドレス２は100文字以内で入力してください。"
                Else
                    dgvTemp.Item("メールアドレス２", e.RowIndex).ErrorText = ""
                End If
            Case "勤務先名"
                If Len(e.FormattedValue) > 50 Then
                    dgvTemp.Item("勤務先名", e.RowIndex).ErrorText = "勤務先名は50文字以内で入力してください。"
                Else
                    dgvTemp.Item("勤務先名", e.RowIndex).ErrorText = ""
                End If
            ' Uses the same rule as 郵便番号: half-width hyphens are removed, then more than 7
            ' characters is an error.
            Case "勤務先郵便番号"
                If Len(Replace(e.FormattedValue, "-", "")) > 7 Then
                    dgvTemp.Item("勤務先郵便番号", e.RowIndex).ErrorText = "郵便番号を正しく入力してください。"
                Else
                    dgvTemp.Item("勤務先郵便番号", e.RowIndex).ErrorText = ""
                End If
            ' Uses the same exact-match rule against the prefecture list as 住所(県).
            Case "勤務先住所(県)"
                '都道府県以外が入った時点でエラーとする
                If Array.IndexOf(ComboList.GetPrefList(True), e.FormattedValue) < 0 Then
                    dgvTemp.Item("勤務先住所(県)", e.RowIndex).ErrorText = "勤務先住所(県)を正しく入力してください。" & Chr(13) & Chr(10) & _
                                                                    "※都道府県まで入力して下さい。"
                Else
                    dgvTemp.Item("勤務先住所(県)", e.RowIndex).ErrorText = ""
                End If
            Case "勤務先住所(県以外)"
                If Len(e.FormattedValue) > 255 Then
                    dgvTemp.Item("勤務先住所(県以外)", e.RowIndex).ErrorText = "勤務先住所(県以外)は255文字以内で入力してください。"
                Else
                    dgvTemp.Item("勤務先住所(県以外)", e.RowIndex).ErrorText = ""
                End If
            Case "勤務先建物名"
                If Len(e.FormattedValue) > 255 Then
                    dgvTemp.Item("勤務先建物名", e.RowIndex).ErrorText = "勤務先建物名は255文字以内で入力してください。"
                Else
                    dgvTemp.Item("勤務先建物名", e.RowIndex).ErrorText = ""
                End If
            Case "部署"
                If Len(e.FormattedValue) > 50 Then
                    dgvTemp.Item("部署", e.RowIndex).ErrorText = "部署は50文字以内で入力してください。"
                Else
                    dgvTemp.Item("部署", e.RowIndex).ErrorText = ""
                End If
            Case "役職"
                If Len(e.FormattedValue) > 50 Then
                    dgvTemp.Item("役職", e.RowIndex).ErrorText = "役職は50文字以内で入力してください。"
                Else
                    dgvTemp.Item("役職", e.RowIndex).ErrorText = ""
                End If
            Case "勤務先TEL"
                If Len(e.FormattedValue) > 15 Then
                    dgvTemp.Item("勤務先TEL", e.RowIndex).ErrorText = "勤務先電話番号は15文字以内で入力してください。"
                Else
                    dgvTemp.Item("勤務先TEL", e.RowIndex).ErrorText = ""
                End If
            Case "勤務先FAX"
                If Len(e.FormattedValue) > 15 Then
                    dgvTemp.Item("勤務先FAX", e.RowIndex).ErrorText = "勤務先ＦＡＸ番号は15文字以内で入力してください。"
                Else
                    dgvTemp.Item("勤務先FAX", e.RowIndex).ErrorText = ""
                End If
            Case "勤務先URL"
                If Len(e.FormattedValue) > 100 Then
                    dgvTemp.Item("勤務先URL", e.RowIndex).ErrorText = "ＵＲＬは100文字以内で入力してください。"
                Else
                    dgvTemp.Item("勤務先URL", e.RowIndex).ErrorText = ""
                End If
        End Select
    End Sub
#End Region

#Region "戻る"
    ' 機能: 戻る
    ' 引数: sender   - イベントの発生源
    '       e        - イベントのデータ
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        ' Closes the form. The grid's rows are kept nowhere else, so any rows not yet imported are
        ' lost.
        Me.Close()
    End Sub
#End Region

#Region "レイアウトサンプル"
    ' 機能: レイアウトサンプル
    ' 引数: sender   - イベントの発生源
    '       e        - イベントのデータ
    Private Sub btnSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSample.Click
        'レイアウトサンプルファイル
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\Layout.csv")
    End Sub
#End Region

#Region "全チェック・解除"
    ''' <summary>
    ''' Ticks Delete on every row, so the next import marks every row as not imported.
    ''' btnReleaseCheck_Click does the reverse.
    ''' </summary>
    Private Sub btnAllCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCheck.Click
        For Each row As DataGridViewRow In Me.dgvDataImport.Rows
            row.Cells("Delete").Value = True
        Next
    End Sub

    ''' <summary>
    ''' Unticks every row, including rows that were already imported and ticked by btnImport_Click,
    ''' which makes them eligible for import again.
    ''' </summary>
    Private Sub btnReleaseCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReleaseCheck.Click
        For Each row As DataGridViewRow In Me.dgvDataImport.Rows
            row.Cells("Delete").Value = False
        Next
    End Sub
#End Region

#Region "表示時検証"
    'データ表示時に検証する
    Private Sub dgvDataImport_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvDataImport.DataBindingComplete
        ' Runs after the CSV table is bound and checks every row at once, setting ErrorText on
        ' each cell that breaks a rule. Apart from the birthday, no cell's error is cleared here.
        ' Because the grid was just rebuilt, a valid cell simply has no error text.
        Dim dgvTemp As System.Windows.Forms.DataGridView
        dgvTemp = DirectCast(sender, System.Windows.Forms.DataGridView)
        Dim da As New RhythmDBDataSetTableAdapters.CustomerTableAdapter()

        ' Each row with a numeric customer number costs one database query, so a file of 500 such
        ' rows makes 500 round trips while binding.
        For Each row As DataGridViewRow In dgvTemp.Rows
            '最初に顧客№の検証
            If row.Cells("顧客No").Value Is DBNull.Value OrElse row.Cells("顧客No").Value = "" Then
                row.Cells("顧客No").ErrorText = "顧客№に正しい数値を入力してください。"
            Else
                Dim number As Integer = 0
                If Integer.TryParse(CStr(row.Cells("顧客No").Value), number) = False Then
                    row.Cells("顧客No").ErrorText = "顧客№に正しい数値を入力してください。"
                Else
                    'データベースを検索
                    Dim connection As New OleDb.OleDbConnection
                    ' This is the same duplicate count as in CellValidating, on its own connection
                    ' opened and closed for each row.
                    connection.ConnectionString = da.Connection.ConnectionString

                    Dim command As New OleDb.OleDbCommand
                    command.Connection = connection
                    'コマンドを変数に格納
                    Dim commandStatement As String = "SELECT Count(Customer.CustomerNo) AS Cnt FROM Customer Where Customer.CustomerNo=?"
                    command.CommandText = commandStatement
                    command.Parameters.AddWithValue("@CustomerNo", number)

                    connection.Open()
                    Dim count As Object = command.ExecuteScalar
                    connection.Close()

                    If count > 0 Then
                        row.Cells("顧客No").ErrorText = "入力された顧客№は既に使用されています。"
                    End If
                End If
            End If

            '文字数制限
            If Len(row.Cells("顧客氏名").Value) > 50 Then
                row.Cells("顧客氏名").ErrorText = "顧客氏名は50文字以内で入力してください。"
            End If
            If Len(row.Cells("顧客カナ").Value) > 50 Then
                row.Cells("顧客カナ").ErrorText = "顧客カナは50文字以内で入力してください。"
            End If

            '生年月日の検証
            If row.Cells("生年月日").Value.ToString <> "" Then
                Dim date_Renamed As String = row.Cells("生年月日").Value.ToString
                Dim ret As Date
                If Date.TryParse(date_Renamed, ret) = False Then
                    row.Cells("生年月日").ErrorText = "生年月日を正しく入力してください。"
                Else
                    row.Cells("生年月日").ErrorText = ""
                End If
            End If

            ' Unlike CellValidating, the value is narrowed first, so a full-width hyphen becomes a
            ' half-width one and is removed before counting. For example, １２３－４５６７ counts as 7 and
            ' passes.
            If Len(Replace(StrConv(CStr(row.Cells("郵便番号").Value), VbStrConv.Narrow), "-", "")) > 7 Then
                row.Cells("郵便番号").ErrorText = "郵便番号を正しく入力してください。"
            End If
            '都道府県以外が入った時点でエラーとする
            If Array.IndexOf(ComboList.GetPrefList(True), row.Cells("住所(県)").Value) < 0 Then
                ' Reached when the prefecture matches no entry of the list exactly.
                ' btnImport_Click then leaves Address1 unset for this row.
                row.Cells("住所(県)").ErrorText = "住所(県)を正しく入力してください。" & Chr(13) & Chr(10) & _
                                                                    "※都道府県まで入力して下さい。"
            End If
            If Len(row.Cells("住所(県以外)").Value) > 255 Then
                row.Cells("住所(県以外)").ErrorText = "住所(県以外)は255文字以内で入力してください。"
            End If
            If Len(row.Cells("建物名").Value) > 255 Then
                row.Cells("建物名").ErrorText = "建物名は255文字以内で入力してください。"
            End If
            If Len(row.Cells("TEL").Value) > 15 Then
                row.Cells("TEL").ErrorText = "電話番号は15文字以内で入力してください。"
            End If
            If Len(row.Cells("FAX").Value) > 15 Then
                row.Cells("FAX").ErrorText = "ＦＡＸ番号は15文字以内で入力してください。"
            End If
            If Len(row.Cells("携帯TEL").Value) > 15 Then
                row.Cells("携帯TEL").ErrorText = "携帯番号は15文字以内で入力してください。"
            End If
            If Len(row.Cells("メールアドレス１").Value) > 100 Then
                row.Cells("メールアドレス１").ErrorText = "メールアドレス１は100文字以内で入力してください。"
            End If
            If Len(row.Cells("メールアドレス２").Value) > 100 Then
                row.Cells("メールアドレス２").ErrorText = "メールアドレス２は100文字以内で入力してください。"
            End If

            If Len(row.Cells("勤務先名").Value) > 50 Then
                row.Cells("勤務先名").ErrorText = "勤務先名は50文字以内で入力してください。"
            End If
            ' The office postal code uses the same narrowed count as the home postal code.
            If Len(Replace(StrConv(CStr(row.Cells("勤務先郵便番号").Value), VbStrConv.Narrow), "-", "")) > 7 Then
                row.Cells("勤務先郵便番号").ErrorText = "郵便番号を正しく入力してください。"
            End If
            '都道府県以外が入った時点でエラーとする
            If Array.IndexOf(ComboList.GetPrefList(True), row.Cells("勤務先住所(県)").Value) < 0 Then
                ' A flagged office prefecture is likewise skipped by btnImport_Click, which leaves
                ' OfficeAddress1 unset.
                row.Cells("勤務先住所(県)").ErrorText = "勤務先住所(県)を正しく入力してください。" & Chr(13) & Chr(10) & _
                                                                    "※都道府県まで入力して下さい。"
            End If
            If Len(row.Cells("勤務先住所(県以外)").Value) > 255 Then
                row.Cells("勤務先住所(県以外)").ErrorText = "勤務先住所(県以外)は255文字以内で入力してください。"
            End If
            If Len(row.Cells("勤務先建物名").Value) > 255 Then
                row.Cells("勤務先建物名").ErrorText = "勤務先建物名は255文字以内で入力してください。"
            End If
            If Len(row.Cells("部署").Value) > 50 Then
                row.Cells("部署").ErrorText = "部署は50文字以内で入力してください。"
            End If
            If Len(row.Cells("役職").Value) > 50 Then
                row.Cells("役職").ErrorText = "役職は50文字以内で入力してください。"
            End If
            If Len(row.Cells("勤務先TEL").Value) > 15 Then
                row.Cells("勤務先TEL").ErrorText = "勤務先電話番号は15文字以内で入力してください。"
            End If
            If Len(row.Cells("勤務先FAX").Value) > 15 Then
                row.Cells("勤務先FAX").ErrorText = "勤務先ＦＡＸ番号は15文字以内で入力してください。"
            End If
            If Len(row.Cells("勤務先URL").Value) > 100 Then
                row.Cells("勤務先URL").ErrorText = "ＵＲＬは100文字以内で入力してください。"
            End If
        Next
    End Sub
#End Region

#Region "顧客№自動採番"
    ''' <summary>
    ''' Fills the blank customer numbers with consecutive values that start just above the highest
    ''' number already stored.
    ''' </summary>
    Private Sub btnAutoNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoNumber.Click
        Dim da As New RhythmDBDataSetTableAdapters.CustomerTableAdapter()

        '既に顧客№が割り振られている行がある場合、処理を中止する
        For Each row As DataGridViewRow In Me.dgvDataImport.Rows
            If row.Cells("顧客No").Value IsNot DBNull.Value Then
                If row.Cells("顧客No").Value = "" Then
                Else
                    MessageBox_Rhythm.Show( _
                 "顧客№が他の行で既に設定されています。" & Chr(13) & Chr(10) & _
                 "重複を避けるため、自動採番はできません。", _
                 EnumDef.MessageBoxIconMode.WARNING)
                    Exit Sub
                End If
            End If
        Next

        'データベースを検索
        Dim connection As New OleDb.OleDbConnection
        ' The query returns the highest CustomerNo as a single value. MAX over an empty table
        ' returns DBNull, which the next step handles.
        connection.ConnectionString = da.Connection.ConnectionString

        Dim command As New OleDb.OleDbCommand
        command.Connection = connection
        'コマンドを変数に格納
        Dim commandStatement As String = "SELECT Max(Customer.CustomerNo) AS MaxNo FROM(Customer) ORDER BY Max(Customer.CustomerNo) DESC"
        command.CommandText = commandStatement

        connection.Open()
        Dim count As Object = command.ExecuteScalar
        connection.Close()

        'データベース内にデータがない場合、連番初期値を「1」にする
        If count Is DBNull.Value Then
            ' An empty table starts numbering at 1; otherwise numbering starts at the maximum plus
            ' one. For example, a stored maximum of 120 with three grid rows gives 121, 122 and
            ' 123.
            count = 1
        Else
            count += 1
        End If

        ' The binding-complete handler is detached while numbers are written, so its whole-grid
        ' check, with one query per row, cannot run in the middle of this loop. It is attached
        ' again at the end.
        RemoveHandler dgvDataImport.DataBindingComplete, AddressOf dgvDataImport_DataBindingComplete

        ' Clearing CurrentCell commits any pending edit before the number cells are overwritten.
        Me.dgvDataImport.CurrentCell = Nothing
        '数値ＩＮＴ型の最大値が「-2147483648 ～ 2147483647」のため、
        '最大値に達しないことを保証するためオーバーフロー検証する必要はナシ

        For Each row As DataGridViewRow In Me.dgvDataImport.Rows
            If row.Cells("顧客No").Value Is DBNull.Value OrElse row.Cells("顧客No").Value = "" Then
                '採番して空白のセルに表示
                row.Cells("顧客No").Value = count
                ' Assigned numbers come from the stored maximum, so any earlier error on the cell
                ' is cleared, and they are not checked against the database again.
                row.Cells("顧客No").ErrorText = ""
                count += 1
            End If
        Next

        AddHandler dgvDataImport.DataBindingComplete, AddressOf dgvDataImport_DataBindingComplete
    End Sub
#End Region

#Region "顧客№全クリア"
    ''' <summary>
    ''' Blanks every customer number so that btnAutoNumber_Click is allowed to run. The cells keep
    ''' their current error text until numbering clears it.
    ''' </summary>
    Private Sub btnClearCustomerNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCustomerNo.Click
        ' Detached for the same reason as in btnAutoNumber_Click, and attached again after the
        ' loop.
        RemoveHandler dgvDataImport.DataBindingComplete, AddressOf dgvDataImport_DataBindingComplete
        For Each row As DataGridViewRow In Me.dgvDataImport.Rows
            row.Cells("顧客No").Value = ""
        Next
        AddHandler dgvDataImport.DataBindingComplete, AddressOf dgvDataImport_DataBindingComplete
    End Sub
#End Region



End Class
