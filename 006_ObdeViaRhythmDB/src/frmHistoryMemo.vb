' Edits one history memo: its date, subject, body text and an optional linked file path. The
' caller sets the four properties before showing the form. Load copies them into the controls, and
' EntryItem writes the checked control values back into the same fields and sets DialogResult to
' OK, so the caller reads the properties afterwards. The Enabled state of btnEntryItem acts as the
' unsaved-changes flag: change events turn it on, and both the return button and FormClosing check
' it before asking whether to save. lnkFile.Tag holds a Boolean that says whether a file is
' attached, and it drives the link click, the browse/delete button and the file icon.
Option Explicit On

Imports System.IO
Imports System.Diagnostics
Imports ObdeVia.Rhythm.Shared.EnumDef
Imports ObdeVia.Rhythm.Shared.BaseClass

''' <summary>
''' 履歴メモ登録・編集フォーム
''' </summary>
''' <remarks></remarks>
Public Class frmHistoryMemo
    Private Const cAddFileMsg As String = "ここをクリックすると関連ファイルを登録できます。"
    Private Const cToolLinkMsg As String = "ファイルを開きます。"
    Private Const cNotAddFileMsg As String = "(未登録)"

    ''' <summary>
    ''' These fields carry values in from the caller through the properties and back out after
    ''' EntryItem overwrites them with the edited values.
    ''' </summary>
    Private m_dtmHistoryDate As Date
    Private m_strSubject As String
    Private m_strBody As String
    Private m_strFilePath As String

    ''' <summary>
    ''' m_blnFormLoad is True only while Load fills the controls, so their change events do not mark
    ''' the memo as edited. m_blnFormClosing is set once a close path has already dealt with saving,
    ''' so FormClosing does not ask again.
    ''' </summary>
    Private m_blnFormLoad As Boolean = False
    Private m_blnFormClosing As Boolean = False

    ' -------------------------------------------------------------------
    ' ■履歴日付
    ' -------------------------------------------------------------------
    Public Property HistoryDate() As Date
        Get
            Return m_dtmHistoryDate
        End Get
        Set(ByVal value As Date)
            ' A Date cannot be null, so Nothing here means the default Date value; a caller that
            ' passes it gets today's date instead.
            If value = Nothing Then
                Me.m_dtmHistoryDate = Date.Today
            Else
                Me.m_dtmHistoryDate = value
            End If
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■件名
    ' -------------------------------------------------------------------
    Public Property Subject() As String
        Get
            Return m_strSubject
        End Get
        Set(ByVal value As String)
            m_strSubject = value
        End Set
    End Property
    ' -------------------------------------------------------------------
    ' ■メモ本文
    ' -------------------------------------------------------------------
    Public Property Body() As String
        Get
            Return m_strBody
        End Get
        Set(ByVal value As String)
            m_strBody = value
        End Set
    End Property
    ' -------------------------------------------------------------------
    ' ■関連ファイル
    ' -------------------------------------------------------------------
    Public Property FilePath() As String
        Get
            Return m_strFilePath
        End Get
        Set(ByVal value As String)
            m_strFilePath = value
        End Set
    End Property

    ' ===================================================================
    ' ■フォームの終了
    ' ===================================================================
    Private Sub frmHistoryMemo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only if no button path has already handled closing and there are
        ' pending edits. Yes/OK saves, and a failed check cancels the close so the user can
        ' correct it. Cancel keeps the form open, and any other answer lets it close without
        ' saving.
        If Not Me.m_blnFormClosing AndAlso Me.btnEntryItem.Enabled = True Then
            Select Case MessageBox_Rhythm.Show(MessageBoxTextMode.SaveChangeConfirm)
                Case Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.OK
                    If Not Me.EntryItem() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Else
            End Select
        End If
    End Sub

    ' ===================================================================
    ' ■起動
    ' ===================================================================
    Private Sub frmHistoryMemo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.m_blnFormLoad = True

        ' 親フォームに対して位置を調整 
        If Not Me.Owner Is Nothing Then
            Dim frmParent As Form = Me.Owner
            ' コントロールの位置を移動する(中央に変更) 
            Me.StartPosition = FormStartPosition.Manual
            ' Centres the form on its owner using integer division; for example, owner Left 100
            ' and Width 800 with a form Width 400 gives 100 + (800 - 400) \ 2 = 300.
            Me.Left = frmParent.Left + (frmParent.Width - Me.Width) \ 2
            Me.Top = frmParent.Top + (frmParent.Height - Me.Height) \ 2
            Me.Icon = frmParent.Icon
            Me.Text = frmParent.Text & " [履歴メモ編集]"
        End If

        Me.udtHistoryDate.Value = Me.m_dtmHistoryDate
        Me.txtSubject.Text = Me.m_strSubject
        Me.txtBody.Text = Me.m_strBody
        ' Tag is set before Text on purpose: assigning Text raises lnkFile.TextChanged, whose
        ' handler reads Tag and m_strFilePath to choose the icon.
        If String.IsNullOrEmpty(Me.m_strFilePath) Then
            Me.lnkFile.Tag = False
            Me.lnkFile.Text = Me.cNotAddFileMsg
            Me.pctMemoFile.Visible = False
            ToolTip.SetToolTip(Me.lnkFile, Me.cAddFileMsg)
        Else
            Me.lnkFile.Tag = True
            Me.lnkFile.Text = System.IO.Path.GetFileName(Me.m_strFilePath)
            Me.pctMemoFile.Visible = True
            ToolTip.SetToolTip(Me.lnkFile, Me.m_strFilePath & Me.cToolLinkMsg)
        End If

        Me.RefFileTextChange()
        ' Disabled last, so the form opens with no pending changes whatever events the control
        ' assignments above raised.
        Me.btnEntryItem.Enabled = False
        Me.m_blnFormLoad = False
    End Sub

    ' ===================================================================
    ' ■関連ファイル参照ボタン押下
    ' ===================================================================
    Private Sub btnRefFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefFile.Click
        ' Tag holds a Boolean but is typed Object, so this test relies on late-bound conversion.
        ' With no file attached the button browses; with a file attached it offers to remove the
        ' link.
        If Not Me.lnkFile.Tag Then
            '通常のファイルダイアログ
            Dim ofdFile As OpenFileDialog = New OpenFileDialog
            Dim dgrResult As Windows.Forms.DialogResult

            With ofdFile
                '初期表示するファイル名
                .FileName = ""
                '初期表示させるディレクトリの指定
                .InitialDirectory = "::{450D8FBA-AD25-11D0-98A8-0800361B1103}" 'マイドキュメントを指定
                'フィルタ文字列
                .Filter = "全てのファイル(*)|*"
                'ダイアログボックスのタイトル
                .Title = "メモに関連するファイルを選択"
                'ダイアログを閉じる前に、ディレクトリを復元する
                .RestoreDirectory = True

                dgrResult = ofdFile.ShowDialog()
            End With

            If dgrResult = Windows.Forms.DialogResult.OK Then
                ' The path and Tag are updated before the link text, so the TextChanged handler
                ' sees the new file when it extracts the icon and enables the register button.
                Me.m_strFilePath = ofdFile.FileName
                Dim FileName As String = System.IO.Path.GetFileName(ofdFile.FileName)
                Me.lnkFile.Tag = True
                Me.lnkFile.Text = System.IO.Path.GetFileName(ofdFile.FileName)
                ToolTip.SetToolTip(Me.lnkFile, Me.m_strFilePath & Me.cToolLinkMsg)
                Me.RefFileTextChange()
            End If
        Else
            ' Removing only clears the link; the file itself is not touched. Resetting the text
            ' raises TextChanged, which hides the icon and marks the memo as changed.
            If MessageBox_Rhythm.Show("関連ファイルへのリンク", MessageBoxTextMode.DeleteConfirm) = Windows.Forms.DialogResult.Yes Then
                Me.m_strFilePath = Nothing
                Me.lnkFile.Tag = False
                Me.lnkFile.Text = Me.cNotAddFileMsg
                ToolTip.SetToolTip(Me.lnkFile, Me.cAddFileMsg)
                Me.RefFileTextChange()
            End If
        End If
    End Sub

    ' ===================================================================
    ' ■関連ファイル開く
    ' ===================================================================
    Private Sub lnkFile_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFile.LinkClicked
        ' With no file attached, clicking the link behaves like the browse button; the Nothing
        ' argument is not read by that handler.
        If Not Me.lnkFile.Tag Then
            Me.btnRefFile_Click(sender, Nothing)
        Else
            Dim strFilePath As String = Me.m_strFilePath
            ' ファイルの有無を調べる
            If File.Exists(strFilePath) Then
                Try
                    ' WordやExcelなどの関連する実行ファイルが開く
                    System.Diagnostics.Process.Start(strFilePath)
                Catch ex As Exception
                    MessageBox_Rhythm.Show(ex.Message, MessageBoxIconMode.Error)
                End Try
            Else
                MessageBox_Rhythm.Show("開こうとした", MessageBoxTextMode.FileOpenError)
            End If
        End If
    End Sub

    ' ===================================================================
    ' ■登録ボタン
    ' ===================================================================
    Private Sub btnEntryItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntryItem.Click
        ' The form closes only after the checks pass; the flag stops FormClosing from asking to
        ' save a second time.
        If EntryItem() Then
            Me.m_blnFormClosing = True
            Me.Close()
        End If
    End Sub

    ' ===================================================================
    ' ■戻るボタン
    ' ===================================================================
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        '変更されている場合、確認メッセージを表示する
        If Me.btnEntryItem.Enabled = True Then
            ' Yes/OK saves and stays open if the checks fail. No falls through and closes without
            ' saving. Cancel returns to editing.
            Select Case MessageBox_Rhythm.Show(MessageBoxTextMode.SaveChangeConfirm)
                Case Windows.Forms.DialogResult.Yes, Windows.Forms.DialogResult.OK
                    '「はい」なら現在の入力内容で登録処理
                    If Not EntryItem() Then
                        Exit Sub
                    End If
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        Me.m_blnFormClosing = True
        Me.Close()
    End Sub

    ' ===================================================================
    ' ■入力テキストボックスの内容が変わると登録ボタン有効化
    ' ===================================================================
    Private Sub txtBody_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSubject.ModifiedChanged, txtBody.ModifiedChanged
        ' Unlike the date/link handler this one is not guarded by m_blnFormLoad; it fires when the
        ' text boxes' Modified flag changes through user editing.
        btnEntryItem.Enabled = True
    End Sub

    ' ===================================================================
    ' ■日付・関連ファイルの内容が変わると登録ボタン有効化
    ' ===================================================================
    Private Sub udtHistoryDatelnkFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udtHistoryDate.TextChanged, lnkFile.TextChanged
        ' This handler is shared by the date control and the link label; changes raised during
        ' Load are ignored so opening the form does not count as an edit.
        If Not Me.m_blnFormLoad Then
            Me.btnEntryItem.Enabled = True
        End If

        ' 関連ファイル表示
        If TypeOf sender Is LinkLabel Then
            If Me.lnkFile.Tag = False Then
                Me.pctMemoFile.Visible = False
                Me.pctMemoFile.Image = My.Resources.ファイルオープン
            Else
                ' The previous image is disposed only after the new one is in place, releasing its
                ' resources. ExtractAssociatedIcon throws for a missing or invalid path, in which
                ' case the generic file-open resource image is shown instead.
                Dim OldImage As Image = Me.pctMemoFile.Image
                Try
                    Using FileIcon As Icon = Icon.ExtractAssociatedIcon(Me.m_strFilePath)
                        Me.pctMemoFile.Image = FileIcon.ToBitmap
                    End Using
                Catch ex As Exception
                    Me.pctMemoFile.Image = My.Resources.ファイルオープン
                End Try
                If OldImage IsNot Nothing Then OldImage.Dispose()
                Me.pctMemoFile.Visible = True
            End If
        End If
    End Sub

    ' ===================================================================
    ' ■「参照」「削除」ラベルを付け替え
    ' ===================================================================
    Private Sub RefFileTextChange()
        ' Called after every Tag change so the button caption matches what a click will do: browse
        ' when nothing is attached, delete when a file is.
        If Not Me.lnkFile.Tag Then
            Me.btnRefFile.Text = "参照"
        Else
            Me.btnRefFile.Text = "削除"
        End If
    End Sub

    ' ===================================================================
    ' ■登録処理
    ' ===================================================================
    Private Function EntryItem() As Boolean
        ' A subject made only of whitespace counts as empty. The length check uses the untrimmed
        ' text, so 48 characters plus 3 trailing spaces (51) is rejected even though the stored
        ' subject would be 48.
        If String.IsNullOrEmpty(txtSubject.Text.Trim) Then
            MessageBox_Rhythm.Show("件名は", MessageBoxTextMode.Necessary)
            Return False
        ElseIf Me.txtSubject.Text.Length > 50 Then
            '件名が50文字を超えている場合エラーを表示する
            MessageBox_Rhythm.Show("件名が50", MessageBoxTextMode.MaxLength)
            Return False
        End If
        ' DialogResult OK tells the caller the values were accepted, and the flag keeps
        ' FormClosing from prompting again.
        Me.m_blnFormClosing = True
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.m_dtmHistoryDate = CDate(Me.udtHistoryDate.Value)
        ' The subject is stored trimmed but the body is stored as typed. An empty body or file
        ' path becomes Nothing, so the caller never receives an empty string for either.
        Me.m_strSubject = txtSubject.Text.Trim
        If String.IsNullOrEmpty(txtBody.Text) Then
            Me.m_strBody = Nothing
        Else
            Me.m_strBody = txtBody.Text
        End If
        If String.IsNullOrEmpty(Me.m_strFilePath) Then
            Me.m_strFilePath = Nothing
        End If

        Return True
    End Function
End Class
