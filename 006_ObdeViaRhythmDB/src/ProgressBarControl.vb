Option Explicit On

Imports Infragistics.UltraGauge.Resources

''' <summary>
''' 処理中ダイアログ（frmProgressBar のゲージ）を操作するクラス
''' </summary>
''' <remarks>
''' 呼出元はUIスレッドで処理を続けながら Value を更新するので、
''' Value・Title・Label の設定時にダイアログを再描画し、キャンセルボタンの押下を受け付ける。
''' </remarks>
Public Class ProgressBarControl

    ''' <summary>タイトルの初期値（呼出元は Title &amp;= " ～中" のように後ろに付け足す）</summary>
    Private Const cDefaultTitle As String = "RhythmDB"

    Private m_frmProgress As frmProgressBar
    Private m_intValue As Integer = 0
    Private m_strTitle As String = cDefaultTitle
    Private m_strLabel As String = ""
    ''' <summary>目盛りラベルの書式（非表示から戻すときのために退避）</summary>
    Private m_strScaleLabelFormat As String

    ' ===================================================================
    ' ■生成
    ' ===================================================================
    Public Sub New()
        m_frmProgress = New frmProgressBar
        m_strScaleLabelFormat = Me.GaugeScale.Labels.FormatString

        ' デザイナの仮の文言を初期値に置き換える
        Me.TitleAnnotation.Label.FormatString = m_strTitle
        Me.LabelAnnotation.Label.FormatString = m_strLabel
        Me.Needle.Value = m_intValue
    End Sub

    ' -------------------------------------------------------------------
    ' ■最前面に表示するかどうか
    ' -------------------------------------------------------------------
    Public Property TopMost() As Boolean
        Get
            Return m_frmProgress.TopMost
        End Get
        Set(ByVal value As Boolean)
            m_frmProgress.TopMost = value
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■進捗（0～100）　範囲外の値は 0／100 とする
    ' -------------------------------------------------------------------
    Public Property Value() As Integer
        Get
            Return m_intValue
        End Get
        Set(ByVal value As Integer)
            If value < 0 Then : value = 0 : End If
            If value > 100 Then : value = 100 : End If
            m_intValue = value
            Me.Needle.Value = value
            Me.RefreshDialog()
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■タイトル（ゲージ上部の表示）
    ' -------------------------------------------------------------------
    Public Property Title() As String
        Get
            Return m_strTitle
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then : value = "" : End If
            m_strTitle = value
            Me.TitleAnnotation.Label.FormatString = value
            Me.RefreshDialog()
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■ラベル（ゲージ中央の補足表示。残り時間など）
    ' -------------------------------------------------------------------
    Public Property Label() As String
        Get
            Return m_strLabel
        End Get
        Set(ByVal value As String)
            If value Is Nothing Then : value = "" : End If
            m_strLabel = value
            Me.LabelAnnotation.Label.FormatString = value
            Me.RefreshDialog()
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■キャンセルボタンが押されたかどうか
    ' -------------------------------------------------------------------
    Public ReadOnly Property Canceled() As Boolean
        Get
            Return m_frmProgress.Canceled
        End Get
    End Property

    ' -------------------------------------------------------------------
    ' ■目盛りの数値（０～１００％）を表示するかどうか
    '   進捗が割合で表せない処理では False にして、針の動きだけを見せる
    ' -------------------------------------------------------------------
    Public Property VisibleScaleLavel() As Boolean
        Get
            Return Not String.IsNullOrEmpty(Me.GaugeScale.Labels.FormatString)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.GaugeScale.Labels.FormatString = m_strScaleLabelFormat
            Else
                ' 書式を空にすると目盛りの数値は描画されない
                Me.GaugeScale.Labels.FormatString = ""
            End If
            Me.RefreshDialog()
        End Set
    End Property

    ' -------------------------------------------------------------------
    ' ■キャンセルボタンを表示するかどうか
    ' -------------------------------------------------------------------
    Public Property VisibleCancelButton() As Boolean
        Get
            Return m_frmProgress.btnCancel.Visible
        End Get
        Set(ByVal value As Boolean)
            m_frmProgress.btnCancel.Visible = value
            Me.RefreshDialog()
        End Set
    End Property

    ' ===================================================================
    ' ■表示（呼出元フォームの中央に表示する）
    ' ===================================================================
    Public Sub Show(ByVal owner As IWin32Window)
        Dim ctlOwner As Control = TryCast(owner, Control)
        If ctlOwner IsNot Nothing Then
            Dim rctOwner As Rectangle = ctlOwner.RectangleToScreen(ctlOwner.ClientRectangle)
            m_frmProgress.StartPosition = FormStartPosition.Manual
            m_frmProgress.Left = rctOwner.Left + (rctOwner.Width - m_frmProgress.Width) \ 2
            m_frmProgress.Top = rctOwner.Top + (rctOwner.Height - m_frmProgress.Height) \ 2
        Else
            m_frmProgress.StartPosition = FormStartPosition.CenterScreen
        End If

        m_frmProgress.Show(owner)
        Me.RefreshDialog()
    End Sub

    ' ===================================================================
    ' ■終了
    ' ===================================================================
    Public Sub Close()
        If Not m_frmProgress.IsDisposed Then
            m_frmProgress.Close()
            m_frmProgress.Dispose()
        End If
    End Sub

    ' ===================================================================
    ' ■内部処理
    ' ===================================================================
    ''' <summary>
    ''' 表示中ならダイアログを描き直し、キャンセルボタンの押下などを処理させる。
    ''' （呼出元はUIスレッドで処理を続けるため、ここで処理しないと画面が更新されない）
    ''' </summary>
    Private Sub RefreshDialog()
        If m_frmProgress.IsDisposed OrElse Not m_frmProgress.Visible Then
            Exit Sub
        End If
        m_frmProgress.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>ゲージの目盛り</summary>
    Private ReadOnly Property GaugeScale() As RadialGaugeScale
        Get
            Return CType(CType(m_frmProgress.UltraGauge1.Gauges(0), RadialGauge).Scales(0), RadialGaugeScale)
        End Get
    End Property

    ''' <summary>ゲージの針</summary>
    Private ReadOnly Property Needle() As RadialGaugeNeedle
        Get
            Return CType(Me.GaugeScale.Markers(0), RadialGaugeNeedle)
        End Get
    End Property

    ''' <summary>タイトル表示（BoxAnnotation1）</summary>
    Private ReadOnly Property TitleAnnotation() As BoxAnnotation
        Get
            Return CType(m_frmProgress.UltraGauge1.Annotations(0), BoxAnnotation)
        End Get
    End Property

    ''' <summary>ラベル表示（BoxAnnotation2）</summary>
    Private ReadOnly Property LabelAnnotation() As BoxAnnotation
        Get
            Return CType(m_frmProgress.UltraGauge1.Annotations(1), BoxAnnotation)
        End Get
    End Property
End Class
