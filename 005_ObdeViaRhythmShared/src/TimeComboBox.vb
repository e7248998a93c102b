' Wraps a combo box for picking a time of day written as H:mm, listing slots at a fixed minute
' step, and keeps the last valid entry in m_BeforeValue. Reading Value reparses the current text
' through Check, so typed text becomes the value. Typed text that does not parse is rejected in
' Validating, which restores the last good time and keeps focus. ValueChanged is raised after each
' successful validation.
Imports System.ComponentModel

Public Class TimeComboBox

    <Description("Valueプロパティが変更されたときに発生するイベント。"), Category("プロパティ変更")> _
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

#Region " 列挙子定義 "
    ''' 時間範囲リテラル
    Public Enum TimeSpan_Enum
        FiveMinute = 5          '5分単位
        TenMinute = 10          '10分単位
        FifteenMinute = 15      '15分単位
        TwentyMinute = 20       '20分単位
        TwentyFiveMinute = 25   '25分単位
        ThirtyMinute = 30       '30分単位
        SixtyMinute = 60        '60分単位
    End Enum
#End Region

#Region " 変数定義 "
    Private m_ComboTimeSpan As TimeSpan_Enum = TimeSpan_Enum.ThirtyMinute
    ''' <summary>
    ''' Holds the last time that parsed, which is the fallback restored when typed text is invalid.
    ''' It stays at DateTime's default, shown as 0:00, until something parses.
    ''' </summary>
    Private m_BeforeValue As DateTime
#End Region

#Region " プロパティ定義 "
    Public Property Value() As DateTime
        Get
            Check()
            Return m_BeforeValue
        End Get
        Set(ByVal Value As DateTime)
            ' Only the text is set here; m_BeforeValue catches up the next time Check or the
            ' selection handler parses it.
            Me.combo.Text = Value.Hour.ToString("0") + ":" + Value.Minute.ToString("00")
        End Set
    End Property

    Public Property ComboTimeSpan() As TimeSpan_Enum
        Get
            Return m_ComboTimeSpan
        End Get
        Set(ByVal Value As TimeSpan_Enum)
            m_ComboTimeSpan = Value
            InitComboList()
        End Set
    End Property

    Public Property DropDownStyle() As ComboBoxStyle
        Get
            Return Me.combo.DropDownStyle
        End Get
        Set(ByVal value As ComboBoxStyle)
            Me.combo.DropDownStyle = value
        End Set
    End Property
#End Region


    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitComboList()
        ' This is the number of slots per day minus one. For a step of 30, 1440 / 30 - 1 = 47
        ' gives 48 entries ending at 23:30. For a step of 25, the quotient 57.6 rounds to 58 on
        ' conversion, giving entries up to 23:45.
        Dim maxtime As Integer = ((60 * 24) / m_ComboTimeSpan) - 1
        Dim List(maxtime) As String
        For i As Integer = 0 To maxtime
            Dim AllMin As Integer = (i * m_ComboTimeSpan)
            Dim hour As Integer = Math.Floor(AllMin / 60)
            Dim minutes As Integer = (AllMin Mod 60)

            List(i) = hour.ToString("0") + ":" + minutes.ToString("00")
        Next
        Me.combo.Items.Clear()
        Me.combo.Items.AddRange(List)
    End Sub

    Private Sub combo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo.SelectedIndexChanged
        Dim ret As DateTime
        If DateTime.TryParse(combo.Text, ret) Then
            m_BeforeValue = ret
        End If
    End Sub

    Private Sub combo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles combo.Validated
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    Private Sub combo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles combo.Validating
        ' Check runs only for text that is not a list item, because AndAlso skips it otherwise.
        If combo.SelectedIndex < 0 AndAlso Check() = False Then
            '誤った時刻の形式を入力
            MessageBox.Show("時間の入力の形式が間違っています。" + Chr(13) + Chr(10) + "正しい時間の形式で入力してください。", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            combo.Text = m_BeforeValue.Hour.ToString("0") + ":" + m_BeforeValue.Minute.ToString("00")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' 入力チェック
    ''' </summary>
    Private Function Check() As Boolean
        '入力チェック
        Dim dates As DateTime
        ' A successful parse also rewrites the text as H:mm, so "09:05" becomes "9:05".
        If DateTime.TryParse(combo.Text, dates) Then
            m_BeforeValue = dates
            combo.Text = dates.Hour.ToString("0") + ":" + dates.Minute.ToString("00")
            Return True
        Else
            Return False
        End If
    End Function

End Class
