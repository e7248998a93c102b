' Shows a modal checklist of extraction conditions and returns the chosen IDs and labels to the
' caller. The constructor copies the supplied ComboItem list into a three-column DataTable and
' pre-ticks entries whose Id is in the given selection. Load binds that table to the grid,
' configures its columns and disables the OK button until the user clicks a cell or uses the
' check-all or clear-all buttons. The OK button runs EntryItem, which fills SelectItemList and
' SelectItemString, sets DialogResult to OK and closes, so callers should read the two properties
' only after that result.
Imports ObdeVia.RhythmDB.Shared.ControlUtil

Public Class frmDataExtractCondition

#Region "プロパティ"
    Private m_blnFormLoad As Boolean = False
    Private m_blnFormClosing As Boolean = False
    Private m_SelectItemList() As Integer
    Private m_SelectItemString As String
    Public ReadOnly Property SelectItemList() As Integer()
        Get
            Return m_SelectItemList
        End Get
    End Property
    Public ReadOnly Property SelectItemString() As String
        Get
            Return m_SelectItemString
        End Get
    End Property
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' condName is prefixed to the label text set by the designer, so InitializeComponent must run
    ''' first.
    ''' </summary>
    Public Sub New(ByVal condName As String, ByVal condList As ArrayList, ByVal selectItemList() As Integer)

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        lblInfo.Text = condName & " " & lblInfo.Text

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        InitDataTable(condList, selectItemList)
    End Sub
#End Region

#Region "初期処理"
    Private Sub InitDataTable(ByVal condList As ArrayList, ByVal selectItemList() As Integer)

        m_tbl = New DataTable

        Dim checkColumn As DataColumn
        checkColumn = New DataColumn("Check", Type.GetType("System.Boolean"))
        m_tbl.Columns.Add(checkColumn)

        Dim itemColumn As DataColumn
        itemColumn = New DataColumn("Moji", Type.GetType("System.String"))
        m_tbl.Columns.Add(itemColumn)

        Dim idColumn As DataColumn
        idColumn = New DataColumn("Id", Type.GetType("System.Int32"))
        m_tbl.Columns.Add(idColumn)

        ' Items whose Moji is null or empty are skipped, so they never appear and can never be
        ' returned.
        For Each condItem As ComboItem In condList
            If String.IsNullOrEmpty(condItem.Moji) Then
                Continue For
            End If

            Dim row As DataRow = m_tbl.NewRow()
            row.Item("Moji") = condItem.Moji
            row.Item("Id") = condItem.Id
            ' Array.IndexOf compares boxed values, so Id is converted to Integer to match the
            ' Int32 elements. A Nothing selection leaves every row unchecked.
            If selectItemList IsNot Nothing _
                    AndAlso Array.IndexOf(selectItemList, CInt(condItem.Id)) <> -1 Then
                row.Item("Check") = True
            Else
                row.Item("Check") = False
            End If
            m_tbl.Rows.Add(row)
        Next

    End Sub
#End Region

#Region "InitDataGridView データグリッドビューの初期処理"
    Private m_tbl As DataTable
    ''' <summary>
    ''' Must run after DataSource is set, because the grid's columns are generated from the table's
    ''' column names that are looked up here.
    ''' </summary>
    Private Sub InitDataGridView()

        dgvCond.Columns("Check").DisplayIndex = 0
        dgvCond.Columns("Check").Width = 20

        dgvCond.Columns("Moji").ReadOnly = True
        dgvCond.Columns("Id").Visible = False
        dgvCond.Columns("Id").ReadOnly = True

    End Sub
#End Region

#Region "画面データ取得"
    Private Sub EntryItem()

        ' Commits a checkbox edit still in progress so its value reaches the DataTable before the
        ' rows are read.
        dgvCond.EndEdit()

        m_SelectItemString = String.Empty

        Dim selectList As New List(Of Integer)
        ' Worked example: rows ticked as A (Id 1) and C (Id 3) give SelectItemList {1, 3} and
        ' SelectItemString "A,C". With nothing ticked, the results are an empty array and an empty
        ' string.
        For Each row As DataRow In m_tbl.Rows
            Dim bolCheck As Boolean = False
            If Boolean.TryParse(row.Item("Check").ToString, bolCheck) Then
                If bolCheck Then
                    Dim id As Integer
                    If Integer.TryParse(row.Item("Id"), id) Then
                        selectList.Add(id)
                        m_SelectItemString &= row.Item("Moji").ToString & ","
                    End If
                End If
            End If
        Next

        ' Drops the trailing comma that the loop appends after every label.
        If m_SelectItemString.Length > 0 Then
            m_SelectItemString = m_SelectItemString.Remove(m_SelectItemString.Length - 1)
        End If
        m_SelectItemList = selectList.ToArray

    End Sub
#End Region

#Region "フォームのイベント処理"

    ''' <summary>
    ''' 画面ロード
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmDataExtractCondition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' While this flag is set, grid click events do not enable the OK button, so binding and
        ' setup in Load leave it disabled.
        m_blnFormLoad = True

        ' オーナーが存在したら、オーナーの中央に設定
        If Owner IsNot Nothing Then
            Me.StartPosition = FormStartPosition.Manual

            ' Centres the dialog on its owner. Example: an owner with Left 100 and Width 800 and a
            ' dialog Width of 400 gives Left = 100 + (800 - 400) \ 2 = 300.
            Me.Left = Owner.Left + (Owner.Width - Me.Width) \ 2
            Me.Top = Owner.Top + (Owner.Height - Me.Height) \ 2

            Me.Icon = Owner.Icon
            Me.Text = Owner.Text & " [抽出条件設定]"

            Dim frm As frmMain = TryCast(Owner, frmMain)
            If frm IsNot Nothing Then

                ' The group box takes its appearance from the main form's tab control only when
                ' the owner is frmMain.
                Me.UltraGroupBox1.Appearance = frm.utcRhythmSales.ClientAreaAppearance
                Me.UltraGroupBox1.Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal

            End If
        End If

        ' Gridの設定
        dgvCond.DataSource = m_tbl

        InitDataGridView()

        btnEntryItem.Enabled = False

        m_blnFormLoad = False

    End Sub

    ''' <summary>
    ''' 閉じるイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmHistoryMemo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

#End Region

#Region "ボタンイベント"

    Private Sub btnEntryItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntryItem.Click

        ' 画面フィールドを変数にセット
        EntryItem()

        m_blnFormClosing = True
        DialogResult = Windows.Forms.DialogResult.OK

        ' 終了
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without setting DialogResult and without calling EntryItem, so the selection
    ''' properties are not filled.
    ''' </summary>
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        m_blnFormClosing = True
        Me.Close()
    End Sub

#End Region

#Region "データグリッドのイベント"
    ''' <summary>
    ''' Bound to CellClick, so clicking any cell after load enables OK, including the read-only
    ''' label column.
    ''' </summary>
    Private Sub dgvCond_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCond.CellClick
        If m_blnFormLoad Then
            Exit Sub
        End If

        btnEntryItem.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' The check-all and clear-all buttons write to the bound table directly, so the grid reflects
    ''' the change, and they enable OK themselves.
    ''' </summary>
    Private Sub btnAllCheck_Click(sender As Object, e As EventArgs) Handles btnAllCheck.Click
        For Each row As DataRow In m_tbl.Rows
            row.Item("Check") = True
        Next
        btnEntryItem.Enabled = True
    End Sub

    Private Sub btnReleaseCheck_Click(sender As Object, e As EventArgs) Handles btnReleaseCheck.Click
        For Each row As DataRow In m_tbl.Rows
            row.Item("Check") = False
        Next
        btnEntryItem.Enabled = True
    End Sub
End Class
