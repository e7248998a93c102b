' Acts as the main window: it refuses to start unless Authentication passes, shows a splash
' screen, and builds its controls while change tracking is suppressed. Fields hold customer,
' control and note tables with their table adapters, plus flags that record unsaved edits. On
' closing, the open tab picks a confirmation routine whose answer can keep the form open, and
' ManageCompactDB then runs. Enter moves focus between controls as Tab does.
Option Strict Off
Option Explicit On

Imports ObdeVia.Rhythm.Shared

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        ' A failed Authentication check ends the whole process with exit code 0 before the splash
        ' screen or any designer control exists.
        If Me.Authentication = False Then
            Environment.Exit(0)
            Return
        End If

        m_frmSplash = New frmSplashScreen
        m_frmSplash.Show()
        m_frmSplash.Refresh()
        ' The flag stays True only while InitializeComponent assigns initial values, so change
        ' handlers do not mark the form as modified; clearing it afterwards lets later user edits
        ' set m_blnModify.
        m_blnNoModifyEvent = True

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        m_blnNoModifyEvent = False

        ' Mono gives every TextBox a built-in menu, shown ahead of its ContextMenuStrip; the boxes
        ' that use cnsCopyPaste drop it so that menu is the one shown.
        For Each ctl As Control In GetAllControls(Me)
            If ctl.ContextMenuStrip Is cnsCopyPaste Then ctl.ContextMenu = Nothing
        Next

    End Sub

#End Region

#Region "画面定数定義"

    Private m_dtAllCustomer As New RhythmDBDataSet.CustomerDataTable    'dtAllCustomerに全顧客データが格納される
    Private m_dtEditCustomer As New RhythmDBDataSet.CustomerDataTable   'dtEditCustomerは,dtAllCustomerを検索してヒットした人だけが格納される
    Private m_adpCustomer As New RhythmDBDataSetTableAdapters.CustomerTableAdapter

    Private m_adpControl As New RhythmDBDataSetTableAdapters.ControlTableAdapter
    Private m_dtControl As New RhythmDBDataSet.ControlDataTable

    ''' <summary>
    ''' VB bounds are upper indices, so this and the anniversary arrays each hold five controls,
    ''' indices 0 to 4.
    ''' </summary>
    Private m_btnMemberSearchV(4) As System.Windows.Forms.Button

    Private m_ColorNoteFont As Color = Color.Red
    Private m_ColorScheduleTodoBack As Color = Color.DarkOrange
    Private m_ColorCompleteTodoBack As Color = Color.RoyalBlue
    ''' <summary>
    ''' Set once to the current date when the form instance is created, not refreshed on later days.
    ''' </summary>
    Private m_dtmDispDate As Date = Today

    Private m_blnModify As Boolean = False          '値を変えたらTrueになり,「情報を更新する」ならFalseになる
    Private m_blnNoModifyEvent As Boolean = False   '値を変えてもm_blnModify=Trueにしない

#End Region

#Region "m_blnTestUse=Falseの時は,顧客データが一定件数(m_intTestModeMaxNum)を超えたら削除はできない"

    Private m_intTestModeMaxNum As Int32 = 30    'テスト版の時の最大顧客件数
    Private m_intCustomerNum As Int32 = 0        '現在の顧客件数を格納
    Private m_blnTestUse As Boolean = False      'Trueの場合は,批評会用のテスト版になる

#End Region

#Region "記念日関連の変数定義"

    Private m_ctlAnniversary_Year(4) As System.Windows.Forms.ComboBox
    Private m_ctlAnniversary_Month(4) As System.Windows.Forms.ComboBox
    Private m_ctlAnniversary_Day(4) As System.Windows.Forms.ComboBox

#End Region

#Region "記録整理関連の変数定義"

    Private m_adpCustomerNote As New RhythmDBDataSetTableAdapters.CustomerNoteTableAdapter
    Private m_dtCustomerNote As New RhythmDBDataSet.CustomerNoteDataTable

#End Region

#Region "TODO関連の変数定義"

    Private m_strTodoCurrentValue As String = ""    'TODOの現在の値を格納する
    Private m_intTodoCurrentRow As Integer = 0      'TODOの現在のアクティブRow
    Private m_intTodoCurrentCol As Integer = 0      'TODOの現在のアクティブCol

#End Region

#Region "交渉記録タブ関連の変数定義"

    ''' <summary>
    ''' -1 means no record has been shown yet, so the first index displayed always differs from it.
    ''' </summary>
    Private m_intLastNegoIndex As Integer = -1  '直前に表示した件数(Index)を格納する

#End Region

    Private Sub frmMain_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Enter
        'Formにカーソルがないと,F1を押しても[ヘルプ]ボタンの方を作動させてしまうため,
        'F1を押したときに,Formを作動させるために,Formを選択状態にする
        Me.Select()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Dim dlgResult As DialogResult = DialogResult.Cancel
            ' Only tabs 1, 2, 3 and 5 ask for confirmation; any other tab yields None, so the form
            ' closes without a prompt. For example, closing from tab 4 skips every confirmation
            ' routine.
            Select Case utcRhythmSales.SelectedTab.Index
                Case 1
                    dlgResult = ConfirmFinalReg1()
                Case 2
                    dlgResult = ConfirmFinalReg2()
                Case 3
                    dlgResult = ConfirmFinalReg3()
                Case 5
                    dlgResult = ConfirmFinalReg8()
                Case Else
                    dlgResult = DialogResult.None
            End Select

            ' Only a Cancel answer keeps the form open; any other answer lets closing go ahead.
            If dlgResult = DialogResult.Cancel Then
                e.Cancel = True
            End If

        Catch ex As ApplicationException
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.ExclamationForConfirm_YN)
            e.Cancel = True
        End Try

        ' Reached after both outcomes above, so it runs even when closing was cancelled.
        Me.ManageCompactDB()

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        'ヘルプの表示
        Dim filepath As String = My.Application.Info.DirectoryPath
        ' The help file is expected next to the executable, and its path is joined with a
        ' backslash separator.
        Help.ShowHelp(Me, filepath & "\RhythmDBHelp.chm")
    End Sub

    Private Sub btnForum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnForum.Click
        Const FORUM_PAGE As String = "http://forum.example/modules/d3forum/index.php?forum_id=1"

        OpenWithShell(FORUM_PAGE)

    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Shift+Enter moves focus backward because the forward argument is Not e.Shift; Ctrl+Enter
        ' and the txtRemarks box are excluded, so Enter keeps its usual behaviour there.
        If e.KeyCode = Keys.Enter AndAlso e.Control = False _
            AndAlso Me.ActiveControl.Name <> "txtRemarks" Then
            '改行キーを押してフォーカスがシフトするサイクルに参加
            Me.SelectNextControl(Me.ActiveControl, Not e.Shift, True, True, True)
        End If
    End Sub

End Class
