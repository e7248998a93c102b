' Two Tab7 button handlers start the same way: each calls GetExtractData, stops quietly when it
' returns Nothing, and then reshapes the rows for output. The extract handler adds text columns
' that turn coded values into labels and join address parts. It then binds the table to the grid
' of a frmDataExtract, hides every generated column, and shows only the fields whose check boxes
' on this form are ticked, in a fixed order, before opening that form as a modal dialog. The label
' handler keeps only rows whose DMSendDiv is 1 or 2 and builds print fields from either the home
' or the office address. It runs an AddressLabelReport over them and shows the result as a
' maximized child of an MDIParent window, reusing an open one or creating a new one.
Imports Infragistics.Win
Imports ObdeVia.Rhythm.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Tab7 " '○


#Region " 抽出 " '○

    ''' <summary>
    ''' Besides the columns it adds, the grid setup below looks up columns named 年齢, 状態, 職業, 媒体,
    ''' MediaDetail and アンケート1 to アンケート5, as well as the source fields. The table from
    ''' GetExtractData must carry all of them, because a missing name makes Columns(name) return
    ''' Nothing and the property set throws.
    ''' </summary>
    Private Sub btnTab7Extract_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                            Handles btnTab7Extract.Click

        Dim dt As DataTable = GetExtractData()
        ' A Nothing result shows no message here. An empty table falls through to the "no matching
        ' data" message in the Else branch.
        If dt Is Nothing Then Exit Sub

        If dt.Rows.Count > 0 Then
            System.Console.WriteLine()
            ' The five string columns hold display text, so the raw codes and address parts stay
            ' untouched. They are added before binding so that the grid generates columns for them
            ' too.
            dt.Columns.Add("性別", Type.GetType("System.String"))
            dt.Columns.Add("星座", Type.GetType("System.String"))
            dt.Columns.Add("血液型", Type.GetType("System.String"))
            dt.Columns.Add("住所(県以外)", Type.GetType("System.String"))
            dt.Columns.Add("勤務先住所", Type.GetType("System.String"))

            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1

                If dt.Rows(i)("Sex") IsNot DBNull.Value Then
                    ' Sex, Horoscope and BloodType hold integer codes that GetEnumLiteral turns
                    ' into labels. A DBNull code leaves the label cell DBNull, so it shows empty.
                    dt.Rows(i)("性別") = GetEnumLiteral.GetSex(CInt(dt.Rows(i)("Sex")))
                End If
                If dt.Rows(i)("Birthday") IsNot DBNull.Value Then

                    ' Birthday is read as eight characters (year, month, day) and rewritten in
                    ' place with slashes, so 19850312 becomes 1985/03/12. Text shorter than eight
                    ' characters makes Substring throw, and the column's type must accept the
                    ' slashed string.
                    dt.Rows(i)("Birthday") = dt.Rows(i)("Birthday").ToString.Substring(0, 4) & "/" & _
                                            dt.Rows(i)("Birthday").ToString.Substring(4, 2) & "/" & _
                                            dt.Rows(i)("Birthday").ToString.Substring(6, 2)

                End If
                If dt.Rows(i)("Horoscope") IsNot DBNull.Value Then
                    dt.Rows(i)("星座") = GetEnumLiteral.GetHoroscope(CInt(dt.Rows(i)("Horoscope")))
                End If
                If dt.Rows(i)("BloodType") IsNot DBNull.Value Then
                    dt.Rows(i)("血液型") = GetEnumLiteral.GetBloodType(CInt(dt.Rows(i)("BloodType")))
                End If
                If dt.Rows(i)("Address2") IsNot DBNull.Value Then
                    ' The non-prefecture address is Address2 followed directly by Address3 with no
                    ' separator. Address1 stays in its own column, shown under the 県 header.
                    dt.Rows(i)("住所(県以外)") = dt.Rows(i)("Address2")
                End If
                If dt.Rows(i)("Address3") IsNot DBNull.Value Then
                    dt.Rows(i)("住所(県以外)") = dt.Rows(i)("住所(県以外)") & dt.Rows(i)("Address3")
                End If
                ' The office address column likewise leaves out OfficeAddress1, shown as 県(勤).
                If dt.Rows(i)("OfficeAddress2") IsNot DBNull.Value Then
                    dt.Rows(i)("勤務先住所") = dt.Rows(i)("OfficeAddress2")
                End If
                If dt.Rows(i)("OfficeAddress3") IsNot DBNull.Value Then
                    dt.Rows(i)("勤務先住所") = dt.Rows(i)("勤務先住所") & dt.Rows(i)("OfficeAddress3")
                End If

            Next

            'データの設定
            Dim frm As New frmDataExtract
            ' Binding creates a column for every data column. The loop below then hides them all,
            ' so a field shows only if a block further down turns it on.
            ' The grid's window exists before binding: Mono drops generated columns when it is created.
            Dim hwndExtract As IntPtr = frm.dgvExtract.Handle
            ' Binding while AutoGenerateColumns is still on creates one grid column per table
            ' column, named after it. Every Columns("...") lookup below depends on those names.
            frm.dgvExtract.DataSource = dt

            Dim col As DataGridViewColumn
            ' Only the generated columns exist at this point. The link and check-box columns added
            ' afterwards keep their default visibility and editability, and each of them is later
            ' set from a check box.
            For Each col In frm.dgvExtract.Columns
                col.Visible = False
                col.ReadOnly = True
                ' Wrapping lets long values, such as the 250-pixel address and remarks columns,
                ' break onto several lines inside a cell.
                col.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Next

            'リンク列の追加
            frm.dgvExtract.AutoGenerateColumns = False
            ' The mail addresses are shown again as link columns bound through DataPropertyName to
            ' the hidden source columns. Reading ColumnName through dt.Columns makes a missing
            ' source column throw here, instead of leaving an empty link column.
            Dim colPcMail As New DataGridViewLinkColumn
            colPcMail.Name = "PcMail"
            colPcMail.DataPropertyName = dt.Columns("MailAddress1").ColumnName
            ' Automatic sort mode lets a header click sort the link column. Without it, link
            ' columns cannot be sorted.
            colPcMail.SortMode = DataGridViewColumnSortMode.Automatic
            frm.dgvExtract.Columns.Add(colPcMail)
            colPcMail.VisitedLinkColor = Color.DeepPink

            Dim colMobMail As New DataGridViewLinkColumn
            colMobMail.Name = "MobMail"
            colMobMail.DataPropertyName = dt.Columns("MailAddress2").ColumnName
            colMobMail.SortMode = DataGridViewColumnSortMode.Automatic
            frm.dgvExtract.Columns.Add(colMobMail)
            colMobMail.VisitedLinkColor = Color.DeepPink

            'チェックボックス列の追加
            Dim colPcMailCheck As New DataGridViewCheckBoxColumn
            ' The two check-box columns are unbound, so their ticks live only in the grid rows and
            ' are never written to dt.
            colPcMailCheck.Name = "PcMailCheck"
            frm.dgvExtract.Columns.Add(colPcMailCheck)

            Dim colMobMailCheck As New DataGridViewCheckBoxColumn
            colMobMailCheck.Name = "MobMailCheck"
            frm.dgvExtract.Columns.Add(colMobMailCheck)

            ' The office URL becomes a sortable link column the same way as the two mail
            ' addresses.
            Dim colURL As New DataGridViewLinkColumn
            colURL.Name = "URL"
            colURL.DataPropertyName = dt.Columns("OfficeURL").ColumnName
            colURL.SortMode = DataGridViewColumnSortMode.Automatic
            frm.dgvExtract.Columns.Add(colURL)
            colURL.VisitedLinkColor = Color.DeepPink

            ' index starts at -1, and every block below passes it to Utility.IntIncrement to get
            ' that column's DisplayIndex. The sequence of the blocks therefore orders the columns,
            ' and moving a block moves its column.
            Dim index As Integer = -1
            '顧客No
            frm.dgvExtract.Columns("CustomerNo").Visible = chkCustomerNo.Checked
            ' Each block copies its check box's Checked into Visible and its Text into HeaderText,
            ' so the heading on screen matches the option the user ticked.
            frm.dgvExtract.Columns("CustomerNo").HeaderText = chkCustomerNo.Text
            frm.dgvExtract.Columns("CustomerNo").Width = 70
            frm.dgvExtract.Columns("CustomerNo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            frm.dgvExtract.Columns("CustomerNo").DisplayIndex = Utility.IntIncrement(index)

            '顧客名
            frm.dgvExtract.Columns("CustomerName").Visible = chkCustomerName.Checked
            frm.dgvExtract.Columns("CustomerName").HeaderText = chkCustomerName.Text
            frm.dgvExtract.Columns("CustomerName").DisplayIndex = Utility.IntIncrement(index)

            '顧客名《フリガナ》
            frm.dgvExtract.Columns("CustomerKana").Visible = chkCustomerKana.Checked
            frm.dgvExtract.Columns("CustomerKana").HeaderText = chkCustomerKana.Text
            frm.dgvExtract.Columns("CustomerKana").DisplayIndex = Utility.IntIncrement(index)

            '性別
            frm.dgvExtract.Columns("性別").Visible = chkSex.Checked
            frm.dgvExtract.Columns("性別").HeaderText = chkSex.Text
            frm.dgvExtract.Columns("性別").Width = 35
            frm.dgvExtract.Columns("性別").DisplayIndex = Utility.IntIncrement(index)

            '生年月日
            frm.dgvExtract.Columns("Birthday").Visible = chkBirthday.Checked
            frm.dgvExtract.Columns("Birthday").HeaderText = chkBirthday.Text
            frm.dgvExtract.Columns("Birthday").Width = 70
            frm.dgvExtract.Columns("Birthday").DisplayIndex = Utility.IntIncrement(index)

            '年齢
            frm.dgvExtract.Columns("年齢").Visible = chkAge.Checked
            frm.dgvExtract.Columns("年齢").HeaderText = chkAge.Text
            frm.dgvExtract.Columns("年齢").Width = 28
            frm.dgvExtract.Columns("年齢").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            frm.dgvExtract.Columns("年齢").DisplayIndex = Utility.IntIncrement(index)

            '星座
            frm.dgvExtract.Columns("星座").Visible = chkHoroScope.Checked
            frm.dgvExtract.Columns("星座").HeaderText = chkHoroScope.Text
            frm.dgvExtract.Columns("星座").Width = 50
            frm.dgvExtract.Columns("星座").DisplayIndex = Utility.IntIncrement(index)

            '血液型
            frm.dgvExtract.Columns("血液型").Visible = chkBloodType.Checked
            frm.dgvExtract.Columns("血液型").HeaderText = chkBloodType.Text
            frm.dgvExtract.Columns("血液型").Width = 45
            frm.dgvExtract.Columns("血液型").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            frm.dgvExtract.Columns("血液型").DisplayIndex = Utility.IntIncrement(index)

            '〒
            frm.dgvExtract.Columns("ZipCode").Visible = chkZipCode.Checked
            frm.dgvExtract.Columns("ZipCode").HeaderText = chkZipCode.Text
            frm.dgvExtract.Columns("ZipCode").Width = 60
            frm.dgvExtract.Columns("ZipCode").DisplayIndex = Utility.IntIncrement(index)

            '住所県
            frm.dgvExtract.Columns("Address1").Visible = chkAddressPref.Checked
            ' Unlike most blocks, the prefecture header is fixed text instead of the check box's
            ' label.
            frm.dgvExtract.Columns("Address1").HeaderText = "県"
            frm.dgvExtract.Columns("Address1").Width = 45
            frm.dgvExtract.Columns("Address1").DisplayIndex = Utility.IntIncrement(index)

            '住所
            frm.dgvExtract.Columns("住所(県以外)").Visible = chkAddr.Checked
            frm.dgvExtract.Columns("住所(県以外)").HeaderText = chkAddr.Text
            frm.dgvExtract.Columns("住所(県以外)").Width = 250
            frm.dgvExtract.Columns("住所(県以外)").DisplayIndex = Utility.IntIncrement(index)

            'TEL
            frm.dgvExtract.Columns("TelNo").Visible = chkTel.Checked
            frm.dgvExtract.Columns("TelNo").HeaderText = chkTel.Text
            frm.dgvExtract.Columns("TelNo").Width = 90
            frm.dgvExtract.Columns("TelNo").DisplayIndex = Utility.IntIncrement(index)

            'FAX
            frm.dgvExtract.Columns("FaxNo").Visible = chkFax.Checked
            frm.dgvExtract.Columns("FaxNo").HeaderText = chkFax.Text
            frm.dgvExtract.Columns("FaxNo").Width = 90
            frm.dgvExtract.Columns("FaxNo").DisplayIndex = Utility.IntIncrement(index)

            '携帯電話
            frm.dgvExtract.Columns("KeitaiNo").Visible = chkKeitaiTel.Checked
            frm.dgvExtract.Columns("KeitaiNo").HeaderText = chkKeitaiTel.Text
            frm.dgvExtract.Columns("KeitaiNo").Width = 90
            frm.dgvExtract.Columns("KeitaiNo").DisplayIndex = Utility.IntIncrement(index)

            'パソコン
            frm.dgvExtract.Columns("PcMail").Visible = chkPCMailAddress.Checked
            frm.dgvExtract.Columns("PcMail").HeaderText = chkPCMailAddress.Text
            frm.dgvExtract.Columns("PcMail").Width = 170
            frm.dgvExtract.Columns("PcMail").DisplayIndex = Utility.IntIncrement(index)
            '[変更]
            'C-PROTO-004 (162)
            frm.dgvExtract.Columns("PcMailCheck").Visible = chkPCMailAddress.Checked
            ' PcMailCheck follows the same check box as the PcMail link, so the bulk-send column
            ' for mail 1 appears only next to that address. Its header is fixed text.
            frm.dgvExtract.Columns("PcMailCheck").HeaderText = "メール1に一括送信"
            frm.dgvExtract.Columns("PcMailCheck").Width = 50
            frm.dgvExtract.Columns("PcMailCheck").DisplayIndex = Utility.IntIncrement(index)
            '[変更]ここまで


            '携帯
            frm.dgvExtract.Columns("MobMail").Visible = chkKeitaiMailAddr.Checked
            frm.dgvExtract.Columns("MobMail").HeaderText = chkKeitaiMailAddr.Text
            frm.dgvExtract.Columns("MobMail").Width = 170
            frm.dgvExtract.Columns("MobMail").DisplayIndex = Utility.IntIncrement(index)
            '[追加]
            'C-PROTO-004 (162)
            frm.dgvExtract.Columns("MobMailCheck").Visible = chkKeitaiMailAddr.Checked
            frm.dgvExtract.Columns("MobMailCheck").HeaderText = "メール2に一括送信"
            frm.dgvExtract.Columns("MobMailCheck").Width = 50
            frm.dgvExtract.Columns("MobMailCheck").DisplayIndex = Utility.IntIncrement(index)
            ' Only this check column is made editable explicitly. The loop that set columns
            ' read-only ran before either check column existed.
            frm.dgvExtract.Columns("MobMailCheck").ReadOnly = False
            '[追加]ここまで

            '備考
            frm.dgvExtract.Columns("Remarks").Visible = chkRemarks.Checked
            frm.dgvExtract.Columns("Remarks").HeaderText = chkRemarks.Text
            frm.dgvExtract.Columns("Remarks").Width = 250
            frm.dgvExtract.Columns("Remarks").DisplayIndex = Utility.IntIncrement(index)

            '勤務先〒
            frm.dgvExtract.Columns("OfficeZipCode").Visible = chkOfficeZipCode.Checked
            frm.dgvExtract.Columns("OfficeZipCode").HeaderText = chkOfficeZipCode.Text
            frm.dgvExtract.Columns("OfficeZipCode").Width = 70
            frm.dgvExtract.Columns("OfficeZipCode").DisplayIndex = Utility.IntIncrement(index)

            '勤務先住所県
            frm.dgvExtract.Columns("OfficeAddress1").Visible = chkOfficeAddrPref.Checked
            frm.dgvExtract.Columns("OfficeAddress1").HeaderText = "県(勤)"
            frm.dgvExtract.Columns("OfficeAddress1").Width = 45
            frm.dgvExtract.Columns("OfficeAddress1").DisplayIndex = Utility.IntIncrement(index)

            '勤務先住所
            '[変更]
            'C-PROTO-005 (162)
            frm.dgvExtract.Columns("勤務先住所").Visible = chkOfficeAddr.Checked
            frm.dgvExtract.Columns("勤務先住所").HeaderText = chkOfficeAddr.Text
            frm.dgvExtract.Columns("勤務先住所").Width = 250
            frm.dgvExtract.Columns("勤務先住所").DisplayIndex = Utility.IntIncrement(index)

            'OfficeTelNo
            frm.dgvExtract.Columns("OfficeTelNo").Visible = chkOfficeTel.Checked
            frm.dgvExtract.Columns("OfficeTelNo").HeaderText = chkOfficeTel.Text
            frm.dgvExtract.Columns("OfficeTelNo").Width = 90
            frm.dgvExtract.Columns("OfficeTelNo").DisplayIndex = Utility.IntIncrement(index)

            'OfficeFaxNo
            frm.dgvExtract.Columns("OfficeFaxNo").Visible = chkOfficeFax.Checked
            frm.dgvExtract.Columns("OfficeFaxNo").HeaderText = chkOfficeFax.Text
            frm.dgvExtract.Columns("OfficeFaxNo").Width = 90
            frm.dgvExtract.Columns("OfficeFaxNo").DisplayIndex = Utility.IntIncrement(index)

            '勤務先名
            frm.dgvExtract.Columns("OfficeName").Visible = chkOffice.Checked
            frm.dgvExtract.Columns("OfficeName").HeaderText = chkOffice.Text
            frm.dgvExtract.Columns("OfficeName").Width = 150
            frm.dgvExtract.Columns("OfficeName").DisplayIndex = Utility.IntIncrement(index)

            '勤務先部署
            frm.dgvExtract.Columns("OfficeSection").Visible = chkSection.Checked
            frm.dgvExtract.Columns("OfficeSection").HeaderText = chkSection.Text
            frm.dgvExtract.Columns("OfficeSection").Width = 120
            frm.dgvExtract.Columns("OfficeSection").DisplayIndex = Utility.IntIncrement(index)

            '勤務先役職
            frm.dgvExtract.Columns("OfficePost").Visible = chkPost.Checked
            frm.dgvExtract.Columns("OfficePost").HeaderText = chkPost.Text
            frm.dgvExtract.Columns("OfficePost").Width = 60
            frm.dgvExtract.Columns("OfficePost").DisplayIndex = Utility.IntIncrement(index)

            'URL
            frm.dgvExtract.Columns("URL").Visible = chkURL.Checked
            frm.dgvExtract.Columns("URL").HeaderText = chkURL.Text
            frm.dgvExtract.Columns("URL").Width = 180
            frm.dgvExtract.Columns("URL").DisplayIndex = Utility.IntIncrement(index)

            '状態
            frm.dgvExtract.Columns("状態").Visible = chkStatus.Checked
            frm.dgvExtract.Columns("状態").HeaderText = chkStatus.Text
            frm.dgvExtract.Columns("状態").Width = 100
            frm.dgvExtract.Columns("状態").DisplayIndex = Utility.IntIncrement(index)

            '職業
            frm.dgvExtract.Columns("職業").Visible = chkOccupation.Checked
            frm.dgvExtract.Columns("職業").HeaderText = chkOccupation.Text
            frm.dgvExtract.Columns("職業").Width = 120
            frm.dgvExtract.Columns("職業").DisplayIndex = Utility.IntIncrement(index)

            '媒体
            frm.dgvExtract.Columns("媒体").Visible = chkMedia.Checked
            frm.dgvExtract.Columns("媒体").HeaderText = chkMedia.Text
            frm.dgvExtract.Columns("媒体").Width = 120
            frm.dgvExtract.Columns("媒体").DisplayIndex = Utility.IntIncrement(index)

            '媒体詳細
            frm.dgvExtract.Columns("MediaDetail").Visible = chkMediaDetail.Checked
            frm.dgvExtract.Columns("MediaDetail").HeaderText = chkMediaDetail.Text
            frm.dgvExtract.Columns("MediaDetail").Width = 120
            frm.dgvExtract.Columns("MediaDetail").DisplayIndex = Utility.IntIncrement(index)

            'アンケート1
            frm.dgvExtract.Columns("アンケート1").Visible = chkEnquete1.Checked
            frm.dgvExtract.Columns("アンケート1").HeaderText = chkEnquete1.Text
            frm.dgvExtract.Columns("アンケート1").Width = 150
            frm.dgvExtract.Columns("アンケート1").DisplayIndex = Utility.IntIncrement(index)

            'アンケート2
            frm.dgvExtract.Columns("アンケート2").Visible = chkEnquete2.Checked
            frm.dgvExtract.Columns("アンケート2").HeaderText = chkEnquete2.Text
            frm.dgvExtract.Columns("アンケート2").Width = 150
            frm.dgvExtract.Columns("アンケート2").DisplayIndex = Utility.IntIncrement(index)

            'アンケート3
            frm.dgvExtract.Columns("アンケート3").Visible = chkEnquete3.Checked
            frm.dgvExtract.Columns("アンケート3").HeaderText = chkEnquete3.Text
            frm.dgvExtract.Columns("アンケート3").Width = 150
            frm.dgvExtract.Columns("アンケート3").DisplayIndex = Utility.IntIncrement(index)

            'アンケート4
            frm.dgvExtract.Columns("アンケート4").Visible = chkEnquete4.Checked
            frm.dgvExtract.Columns("アンケート4").HeaderText = chkEnquete4.Text
            frm.dgvExtract.Columns("アンケート4").Width = 150
            frm.dgvExtract.Columns("アンケート4").DisplayIndex = Utility.IntIncrement(index)

            'アンケート5
            frm.dgvExtract.Columns("アンケート5").Visible = chkEnquete5.Checked
            frm.dgvExtract.Columns("アンケート5").HeaderText = chkEnquete5.Text
            frm.dgvExtract.Columns("アンケート5").Width = 150
            frm.dgvExtract.Columns("アンケート5").DisplayIndex = Utility.IntIncrement(index)


            '表示対象列が一つも無い場合はエラー

            Dim checked As Boolean = False
            ' Every generated column was hidden earlier, so this search finds only columns turned
            ' on by a ticked check box, including the link and check-box columns.
            For Each col In frm.dgvExtract.Columns
                If col.Visible = True Then
                    checked = True
                    Exit For
                End If
            Next

            If checked = False Then
                ' With nothing to show, the form is disposed without ever being displayed, and the
                ' handler returns.
                MessageBox_Rhythm.Show("表示する項目が", EnumDef.MessageBoxTextMode.DidNotSelectAnyItem)
                frm.Dispose()
                Exit Sub
            End If

            ' ShowDialog blocks until the user closes the dialog, so the Dispose after it runs
            ' only once the dialog is gone.
            frm.ShowDialog(Me)
            frm.Dispose()

        Else
            '該当データがありません
            MessageBox_Rhythm.Show("条件に一致する", _
            EnumDef.MessageBoxTextMode.AppearanceOfThereWasn)
        End If



    End Sub

#End Region

#Region " 宛名ラベル・はがき印刷 " '○


    ''' <summary>
    ''' Unlike the extract grid, the label report opens in a non-modal MDI child window and this
    ''' handler returns at once.
    ''' </summary>
    Private Sub btnPrintLabelAndPostCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles btnPrintLabel.Click

        Dim dt As DataTable = GetExtractData()
        If dt Is Nothing Then Exit Sub

        Dim dv As DataView
        Dim stringToday As String = String.Empty

        ' The variable holds the name of the column that chooses the destination. It is used in
        ' the filter and in both branch tests below.
        stringToday = "DMSendDiv"

        dv = New DataView
        dv.Table = dt
        ' The filter keeps rows whose DMSendDiv is 1 or 2 and drops DBNull and any other value.
        ' ToTable copies those rows into a new table, so the added columns and the name suffix
        ' never touch the table GetExtractData returned.
        dv.RowFilter = stringToday & "=1 or " & stringToday & "=2"
        dt = dv.ToTable

        If dt.Rows.Count > 0 Then
            ' Separate print columns give the report one zip code and one address per row,
            ' whichever destination was chosen.
            dt.Columns.Add("PrintZipCode", Type.GetType("System.String"))
            dt.Columns.Add("PrintAddress", Type.GetType("System.String"))
            dt.Columns.Add("PrintOfficeName", Type.GetType("System.String"))
            dt.Columns.Add("PrintOfficeSection", Type.GetType("System.String"))

            Dim i As Integer

            For i = 0 To dt.Rows.Count - 1

                '顧客名に「様」を追加
                If dt.Rows(i)("CustomerName") IsNot DBNull.Value Then
                    ' The honorific is appended only in the copy, and a DBNull name stays DBNull.
                    dt.Rows(i)("CustomerName") = dt.Rows(i)("CustomerName") & " 様"
                End If

                ' The filter has already removed DBNull, so this late-bound comparison always sees
                ' a value. A row whose DMSendDiv matches neither EnumDef.SendTo value keeps only
                ' the suffixed name and gets empty print fields.
                If dt.Rows(i)(stringToday) = EnumDef.SendTo.SendToHome Then
                    '顧客住所設定
                    '郵便番号
                    If dt.Rows(i)("ZipCode") IsNot DBNull.Value Then
                        ' StrConv with VbStrConv.Wide turns half-width characters into full-width
                        ' ones, so 123-4567 becomes １２３－４５６７.
                        dt.Rows(i)("PrintZipCode") = StrConv( _
                                          CStr(dt.Rows(i)("ZipCode")), _
                                          VbStrConv.Wide)
                    End If
                    '住所1
                    If dt.Rows(i)("Address1") IsNot DBNull.Value Then
                        dt.Rows(i)("PrintAddress") = dt.Rows(i)("Address1")
                    End If
                    '住所2
                    If dt.Rows(i)("Address2") IsNot DBNull.Value Then
                        ' The address parts are joined with no separator, and each later part is
                        ' appended only when it is present.
                        dt.Rows(i)("PrintAddress") = dt.Rows(i)("PrintAddress") & dt.Rows(i)("Address2")
                    End If
                    '住所3
                    If dt.Rows(i)("Address3") IsNot DBNull.Value Then
                        dt.Rows(i)("PrintAddress") = dt.Rows(i)("PrintAddress") & dt.Rows(i)("Address3")
                    End If
                ElseIf dt.Rows(i)(stringToday) = EnumDef.SendTo.SendToOffice Then
                    '勤務先住所設定
                    '勤務先郵便番号
                    If dt.Rows(i)("OfficeZipCode") IsNot DBNull.Value Then
                        dt.Rows(i)("PrintZipCode") = StrConv( _
                                          CStr(dt.Rows(i)("OfficeZipCode")), _
                                          VbStrConv.Wide)
                    End If
                    '勤務先住所1
                    If dt.Rows(i)("OfficeAddress1") IsNot DBNull.Value Then
                        ' Office rows print the office address and also fill PrintOfficeName and
                        ' PrintOfficeSection. Both stay empty for home rows.
                        dt.Rows(i)("PrintAddress") = dt.Rows(i)("OfficeAddress1")
                    End If
                    '勤務先住所2
                    If dt.Rows(i)("OfficeAddress2") IsNot DBNull.Value Then
                        dt.Rows(i)("PrintAddress") = dt.Rows(i)("PrintAddress") & _
                                            dt.Rows(i)("OfficeAddress2")
                    End If
                    '勤務先住所3
                    If dt.Rows(i)("OfficeAddress3") IsNot DBNull.Value Then
                        dt.Rows(i)("PrintAddress") = dt.Rows(i)("PrintAddress") & _
                                            dt.Rows(i)("OfficeAddress3")
                    End If
                    '勤務先名
                    If dt.Rows(i)("OfficeName") IsNot DBNull.Value Then
                        dt.Rows(i)("PrintOfficeName") = dt.Rows(i)("OfficeName")
                    End If
                    If dt.Rows(i)("OfficeSection") IsNot DBNull.Value Then
                        dt.Rows(i)("PrintOfficeSection") = dt.Rows(i)("OfficeSection")
                    End If
                End If
            Next i

            ' A new viewer form and report are created on every click, so each print opens its own
            ' report window.
            Dim frm As New frmReport
            Dim rpt As New AddressLabelReport

            ' The report takes the finished table as its data and is run. Its Document is then
            ' handed to the viewer, so every print field must be filled before Run.
            rpt.DataSource = dt
            rpt.Run()
            frm.Text = "宛名ラベル"
            frm.Viewer.Document = rpt.Document

            'MDI親（MDIを子ウィンドウ用のメインフレームとして提示）
            Dim mdiParentForm As MDIParent = Nothing
            Dim bMDIParentExist As Boolean = False
            ' The existing frame is found by form Name among the application's open forms. If a
            ' form with that name is not an MDIParent, TryCast yields Nothing and the report
            ' window opens without a parent.
            For Each f As Form In My.Application.OpenForms
                If f.Name = "MDIParent" Then
                    bMDIParentExist = True
                    mdiParentForm = TryCast(f, MDIParent)
                    Exit For
                End If
            Next
            ' When no frame exists, one is created, titled with the product name, maximized, shown
            ' and kept on top. Later label prints reuse it through the search above.
            If bMDIParentExist = False Then
                mdiParentForm = New MDIParent
                mdiParentForm.Text = GetEnumLiteral.ProdcutName(EnumDef.ProductName.Rhythm)
                mdiParentForm.WindowState = FormWindowState.Maximized
                mdiParentForm.Show()
                mdiParentForm.TopMost = True
            End If

            '子ウィンドウ（レポート表示ビューア）
            frm.MdiParent = mdiParentForm
            ' The report window is shown modeless and is not disposed here, so the handler returns
            ' while the report stays open inside the frame.
            frm.WindowState = FormWindowState.Maximized
            frm.Show()


        Else
            '該当データがありません
            MessageBox_Rhythm.Show("条件に一致する", _
            EnumDef.MessageBoxTextMode.AppearanceOfThereWasn)
        End If

    End Sub

#End Region

#End Region

End Class
