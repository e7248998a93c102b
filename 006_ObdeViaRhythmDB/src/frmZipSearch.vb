Option Explicit On

Imports System.Data.OleDb
Imports ObdeVia.Rhythm.Shared

''' <summary>
''' 郵便番号検索ダイアログ（住所 → 郵便番号）
''' </summary>
''' <remarks>
''' 呼出元が都道府県（Pref）と住所（Address）を渡して ShowDialog する。
''' 候補を１件選んで「決定」した場合のみ DialogResult.OK を返し、
''' 郵便番号（ZipCode：999-9999形式）と市区町村＋町域（Address）を返す。
''' </remarks>
Public Class frmZipSearch

    ''' <summary>町域名の代わりに郵便番号データに入っている文言（町域なしとして扱う）</summary>
    Private Shared ReadOnly cNoTownNames() As String = {"以下に掲載がない場合", "の次に番地がくる場合"}

    Private m_strPref As String = ""
    Private m_strAddress As String = ""
    Private m_strZipCode As String = ""

    ' -------------------------------------------------------------------
    ' ■都道府県（入力：検索条件　出力：選択した候補の都道府県）
    ' -------------------------------------------------------------------
    Public Property Pref() As String
        Get
            Return m_strPref
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                m_strPref = ""
            Else
                m_strPref = value
            End If
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■住所（入力：検索条件　出力：選択した候補の市区町村＋町域）
    ' -------------------------------------------------------------------
    Public Property Address() As String
        Get
            Return m_strAddress
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then
                m_strAddress = ""
            Else
                m_strAddress = value
            End If
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■郵便番号（出力：選択した候補の郵便番号　999-9999形式）
    ' -------------------------------------------------------------------
    Public ReadOnly Property ZipCode() As String
        Get
            Return m_strZipCode
        End Get
    End Property

    ' ===================================================================
    ' ■起動
    ' ===================================================================
    Private Sub frmZipSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 親フォームに対して位置を調整
        If Not Me.Owner Is Nothing Then
            Dim frmParent As Form = Me.Owner
            ' コントロールの位置を移動する(中央に変更)
            Me.StartPosition = FormStartPosition.Manual
            Me.Left = frmParent.Left + (frmParent.Width - Me.Width) \ 2
            Me.Top = frmParent.Top + (frmParent.Height - Me.Height) \ 2
            ' 親フォームが小さい場合でも画面からはみ出さないようにする
            Dim rctScreen As Rectangle = Screen.FromControl(frmParent).WorkingArea
            Me.Left = Math.Max(rctScreen.Left, Math.Min(Me.Left, rctScreen.Right - Me.Width))
            Me.Top = Math.Max(rctScreen.Top, Math.Min(Me.Top, rctScreen.Bottom - Me.Height))
            Me.Icon = frmParent.Icon
            Me.Text = frmParent.Text & " [郵便番号検索]"
        End If

        ' 列はデザイナで定義済み（DataTable の列から自動生成しない）
        Me.dgvZipList.AutoGenerateColumns = False

        ' 都道府県リスト
        Me.cboPref.Items.Clear()
        Me.cboPref.Items.AddRange(ComboList.GetPrefList(True))

        ' 呼出元から渡された検索条件を表示
        Me.cboPref.Text = Me.m_strPref
        Me.txtAddress.Text = Me.m_strAddress

        ' 候補を選ぶまでは決定できない
        Me.btnOK.Enabled = False
    End Sub

    ' ===================================================================
    ' ■表示後：条件が渡されていればすぐに検索する
    ' ===================================================================
    Private Sub frmZipSearch_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.cboPref.Text.Trim <> "" OrElse NormalizeAddress(Me.txtAddress.Text) <> "" Then
            Call Me.DispSearchResult()
        Else
            Me.txtAddress.Focus()
        End If
    End Sub

    ' ===================================================================
    ' ■検索ボタン
    ' ===================================================================
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Call Me.DispSearchResult()
    End Sub

    ' ===================================================================
    ' ■決定ボタン
    ' ===================================================================
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call Me.DecideZipCode()
    End Sub

    ' ===================================================================
    ' ■候補のダブルクリックで決定
    ' ===================================================================
    Private Sub dgvZipList_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvZipList.CellDoubleClick
        ' 列ヘッダのダブルクリックは無視する
        If e.RowIndex >= 0 Then
            Call Me.DecideZipCode()
        End If
    End Sub

    ' ===================================================================
    ' ■検索して結果を一覧に表示
    ' ===================================================================
    Private Sub DispSearchResult()
        Dim strPref As String = Me.cboPref.Text.Trim
        Dim dtResult As DataTable

        ' 条件なしで全国分を表示しない
        If strPref = "" AndAlso NormalizeAddress(Me.txtAddress.Text) = "" Then
            MessageBox_Rhythm.Show("都道府県または住所を入力して下さい。", EnumDef.MessageBoxIconMode.Warning)
            Me.txtAddress.Focus()
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor
        Try
            dtResult = Me.SearchZipCode(strPref, Me.txtAddress.Text)
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.Error)
            Exit Sub
        End Try
        Cursor.Current = Cursors.Default

        Me.dgvZipList.DataSource = dtResult
        Me.btnOK.Enabled = (dtResult.Rows.Count > 0)

        If dtResult.Rows.Count = 0 Then
            ' 該当なし
            MessageBox_Rhythm.Show("該当する郵便番号が見つかりませんでした。", EnumDef.MessageBoxIconMode.Information)
            Me.txtAddress.Focus()
        Else
            ' 先頭の候補を選択状態にする
            Me.dgvZipList.CurrentCell = Me.dgvZipList.Rows(0).Cells(Me.colZipCode.Index)
            Me.dgvZipList.Focus()
        End If
    End Sub

    ' ===================================================================
    ' ■郵便番号テーブルの検索
    '   都道府県はSQLのパラメータで絞り込み、住所（市区町村＋町域）は取得後に照合する。
    '   （文字列連結演算子がデータベースにより異なるため、連結した列の照合はSQLで行わない）
    ' ===================================================================
    Private Function SearchZipCode(ByVal strPref As String, ByVal strAddress As String) As DataTable
        Dim dtZipCode As New DataTable
        Dim strSql As String
        Dim cnDB As New OleDbConnection(New RhythmDBDataSetTableAdapters.ZipCodeTableAdapter().Connection.ConnectionString)
        Dim cmdDB As New OleDbCommand

        strSql = "SELECT ZipCode, PrefName, CityName, TownName FROM ZipCode"
        cmdDB.Connection = cnDB
        If strPref <> "" Then
            ' 入力値はSQL文に連結せず、パラメータで渡す
            strSql &= " WHERE PrefName = ?"
            cmdDB.Parameters.Add(New OleDbParameter("PrefName", OleDbType.VarWChar) With {.Value = strPref})
        End If
        strSql &= " ORDER BY ZipCode"
        cmdDB.CommandText = strSql

        cnDB.Open()
        Try
            Dim adpZipCode As New OleDbDataAdapter(cmdDB)
            adpZipCode.Fill(dtZipCode)
        Finally
            cnDB.Close()
        End Try

        ' 一覧表示用のテーブル
        Dim dtResult As New DataTable("ZipSearch")
        dtResult.Columns.Add("ZipCode", GetType(String))     '郵便番号（999-9999）
        dtResult.Columns.Add("Address", GetType(String))     '表示用住所（都道府県＋市区町村＋町域）
        dtResult.Columns.Add("PrefName", GetType(String))    '都道府県
        dtResult.Columns.Add("CityTown", GetType(String))    '返却用住所（市区町村＋町域）

        Dim strKeyAddress As String = NormalizeAddress(strAddress)
        ' 町域名が複数行に分かれている行などで同じ候補が重複しないようにする
        Dim hsAdded As New HashSet(Of String)
        ' 照合用に行ごとの住所（市区町村＋町域）を作っておく
        Dim lstRows As New List(Of String())     '{郵便番号, 都道府県, 市区町村＋町域, 照合用}

        For Each rowZip As DataRow In dtZipCode.Rows
            Dim strCityTown As String = ToText(rowZip("CityName")) & TownNameForAddress(ToText(rowZip("TownName")))
            lstRows.Add(New String() {FormatZipCode(ToText(rowZip("ZipCode"))), ToText(rowZip("PrefName")), _
                                      strCityTown, NormalizeAddress(strCityTown)})
        Next

        ' 住所未入力　：都道府県内すべて
        ' 入力あり　　：市区町村＋町域に入力値を含む、または入力値が市区町村＋町域で始まる（番地付き）
        ' 該当なしの時：入力値の末尾を１文字ずつ削って（２文字まで）含むものを探す
        '               （例：「中央区大通西５丁目」→「中央区大通西」で「札幌市中央区大通西」が該当）
        Dim intKeyLength As Integer = strKeyAddress.Length
        Do
            Dim strKeyPart As String = strKeyAddress.Substring(0, intKeyLength)
            For Each aryRow As String() In lstRows
                Dim strKey As String = aryRow(3)
                If strKeyPart = "" OrElse strKey.Contains(strKeyPart) OrElse _
                   (intKeyLength = strKeyAddress.Length AndAlso strKey <> "" AndAlso strKeyAddress.StartsWith(strKey)) Then
                    If hsAdded.Add(aryRow(0) & vbTab & aryRow(1) & aryRow(2)) Then
                        dtResult.Rows.Add(aryRow(0), aryRow(1) & aryRow(2), aryRow(1), aryRow(2))
                    End If
                End If
            Next
            intKeyLength -= 1
        Loop While dtResult.Rows.Count = 0 AndAlso intKeyLength >= 2

        Return dtResult
    End Function

    ' ===================================================================
    ' ■選択中の候補で決定
    ' ===================================================================
    Private Sub DecideZipCode()
        If Me.dgvZipList.CurrentRow Is Nothing Then
            MessageBox_Rhythm.Show("郵便番号を選択して下さい。", EnumDef.MessageBoxIconMode.Information)
            Exit Sub
        End If

        Dim rowView As DataRowView = TryCast(Me.dgvZipList.CurrentRow.DataBoundItem, DataRowView)
        If rowView Is Nothing Then
            Exit Sub
        End If

        Me.m_strZipCode = ToText(rowView("ZipCode"))
        Me.m_strPref = ToText(rowView("PrefName"))
        Me.m_strAddress = ToText(rowView("CityTown"))

        ' モーダル表示中なので、DialogResult の設定でダイアログが閉じる
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ' ===================================================================
    ' ■内部関数
    ' ===================================================================
    ''' <summary>DBNull を空文字にして文字列を返す</summary>
    Private Shared Function ToText(ByVal objValue As Object) As String
        If objValue Is Nothing OrElse objValue Is DBNull.Value Then
            Return ""
        End If
        Return CStr(objValue).Trim
    End Function

    ''' <summary>照合用に空白（半角・全角）を除く</summary>
    Private Shared Function NormalizeAddress(ByVal strAddress As String) As String
        If strAddress Is Nothing Then
            Return ""
        End If
        Return strAddress.Replace(" ", "").Replace("　", "").Trim
    End Function

    ''' <summary>
    ''' 郵便番号データの町域名を住所として使える形にする。
    ''' 「以下に掲載がない場合」などは町域なし、括弧書き（「（１～１９丁目）」等）は除く。
    ''' 複数行に分かれた括弧書きの途中・末尾の行も括弧部分を除く。
    ''' </summary>
    Private Shared Function TownNameForAddress(ByVal strTownName As String) As String
        For Each strNoTown As String In cNoTownNames
            If strTownName.EndsWith(strNoTown) Then
                Return ""
            End If
        Next

        Dim intPos As Integer
        ' 閉じ括弧だけの行（前の行からの続き）は閉じ括弧までを除く
        intPos = strTownName.IndexOf("）")
        If intPos >= 0 AndAlso strTownName.IndexOf("（") < 0 Then
            strTownName = strTownName.Substring(intPos + 1)
        End If
        ' 開き括弧以降を除く
        intPos = strTownName.IndexOf("（")
        If intPos >= 0 Then
            strTownName = strTownName.Substring(0, intPos)
        End If

        Return strTownName.Trim
    End Function

    ''' <summary>７桁の郵便番号を 999-9999 形式にする（それ以外はそのまま）</summary>
    Private Shared Function FormatZipCode(ByVal strZipCode As String) As String
        Dim strDigits As String = strZipCode.Replace("-", "")
        If strDigits.Length = 7 AndAlso IsNumeric(strDigits) Then
            Return strDigits.Substring(0, 3) & "-" & strDigits.Substring(3)
        End If
        Return strZipCode
    End Function
End Class
