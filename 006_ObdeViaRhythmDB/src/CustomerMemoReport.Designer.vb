''' <summary>
'''		CustomerMemoReport の概要の説明です。
'''		共通ヘッダ・フッタは BaseReport のものを使い、顧客名・期間と明細（履歴メモ）の項目を追加する。
''' </summary>
Partial Public Class CustomerMemoReport
    Inherits ObdeVia.Rhythm.Shared.BaseReport

    Public Sub New()
        MyBase.New()

        'ActiveReports デザイナ サポートに必要です。
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

#Region "ActiveReports デザイナで生成されたコード"

    'メモ: ActiveReports Designer はこのプロシージャを変更する場合があります。
    ' コード エディタを使用してコードを修正することをお勧めします。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtCustomer = New DataDynamics.ActiveReports.TextBox
        Me.txtDateScope = New DataDynamics.ActiveReports.TextBox
        Me.txtHeadActDate = New DataDynamics.ActiveReports.TextBox
        Me.txtHeadNoteTitle = New DataDynamics.ActiveReports.TextBox
        Me.txtHeadNoteDetail = New DataDynamics.ActiveReports.TextBox
        Me.txtActDate = New DataDynamics.ActiveReports.TextBox
        Me.txtNoteTitle = New DataDynamics.ActiveReports.TextBox
        Me.txtNoteDetail = New DataDynamics.ActiveReports.TextBox
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateScope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeadActDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeadNoteTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeadNoteDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoteTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNoteDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader / Detail（BaseReport のセクションに項目を追加する）
        '
        For Each secReport As DataDynamics.ActiveReports.Section In Me.Sections
            If Me.HeaderSection Is Nothing AndAlso TypeOf secReport Is DataDynamics.ActiveReports.PageHeader Then
                Me.HeaderSection = CType(secReport, DataDynamics.ActiveReports.PageHeader)
            ElseIf Me.DetailSection Is Nothing AndAlso TypeOf secReport Is DataDynamics.ActiveReports.Detail Then
                Me.DetailSection = CType(secReport, DataDynamics.ActiveReports.Detail)
            End If
        Next
        Me.HeaderSection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtCustomer, Me.txtDateScope, Me.txtHeadActDate, Me.txtHeadNoteTitle, Me.txtHeadNoteDetail})
        Me.HeaderSection.Height = 0.9375!
        Me.DetailSection.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtActDate, Me.txtNoteTitle, Me.txtNoteDetail})
        Me.DetailSection.Height = 0.25!
        '
        'txtCustomer
        '
        Me.txtCustomer.Border.BottomColor = System.Drawing.Color.Black
        Me.txtCustomer.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.LeftColor = System.Drawing.Color.Black
        Me.txtCustomer.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.RightColor = System.Drawing.Color.Black
        Me.txtCustomer.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.Border.TopColor = System.Drawing.Color.Black
        Me.txtCustomer.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCustomer.CanGrow = False
        Me.txtCustomer.Height = 0.1875!
        Me.txtCustomer.Left = 0.25!
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Style = "font-weight: bold; font-size: 11.25pt; "
        Me.txtCustomer.Text = "顧客名　真実　太郎 様"
        Me.txtCustomer.Top = 0.4375!
        Me.txtCustomer.Width = 3.5!
        '
        'txtDateScope
        '
        Me.txtDateScope.Border.BottomColor = System.Drawing.Color.Black
        Me.txtDateScope.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateScope.Border.LeftColor = System.Drawing.Color.Black
        Me.txtDateScope.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateScope.Border.RightColor = System.Drawing.Color.Black
        Me.txtDateScope.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateScope.Border.TopColor = System.Drawing.Color.Black
        Me.txtDateScope.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDateScope.CanGrow = False
        Me.txtDateScope.Height = 0.1875!
        Me.txtDateScope.Left = 3.8125!
        Me.txtDateScope.Name = "txtDateScope"
        Me.txtDateScope.Style = "text-align: right; "
        Me.txtDateScope.Text = "2010/03/01～2010/03/31"
        Me.txtDateScope.Top = 0.4375!
        Me.txtDateScope.Width = 2.0625!
        '
        'txtHeadActDate
        '
        Me.txtHeadActDate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHeadActDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtHeadActDate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHeadActDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadActDate.Border.RightColor = System.Drawing.Color.Black
        Me.txtHeadActDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadActDate.Border.TopColor = System.Drawing.Color.Black
        Me.txtHeadActDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadActDate.CanGrow = False
        Me.txtHeadActDate.Height = 0.1875!
        Me.txtHeadActDate.Left = 0.0!
        Me.txtHeadActDate.Name = "txtHeadActDate"
        Me.txtHeadActDate.Style = "font-weight: bold; "
        Me.txtHeadActDate.Text = "日付"
        Me.txtHeadActDate.Top = 0.6875!
        Me.txtHeadActDate.Width = 0.875!
        '
        'txtHeadNoteTitle
        '
        Me.txtHeadNoteTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHeadNoteTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtHeadNoteTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHeadNoteTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadNoteTitle.Border.RightColor = System.Drawing.Color.Black
        Me.txtHeadNoteTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadNoteTitle.Border.TopColor = System.Drawing.Color.Black
        Me.txtHeadNoteTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadNoteTitle.CanGrow = False
        Me.txtHeadNoteTitle.Height = 0.1875!
        Me.txtHeadNoteTitle.Left = 0.9375!
        Me.txtHeadNoteTitle.Name = "txtHeadNoteTitle"
        Me.txtHeadNoteTitle.Style = "font-weight: bold; "
        Me.txtHeadNoteTitle.Text = "件名"
        Me.txtHeadNoteTitle.Top = 0.6875!
        Me.txtHeadNoteTitle.Width = 1.6875!
        '
        'txtHeadNoteDetail
        '
        Me.txtHeadNoteDetail.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHeadNoteDetail.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
        Me.txtHeadNoteDetail.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHeadNoteDetail.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadNoteDetail.Border.RightColor = System.Drawing.Color.Black
        Me.txtHeadNoteDetail.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadNoteDetail.Border.TopColor = System.Drawing.Color.Black
        Me.txtHeadNoteDetail.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadNoteDetail.CanGrow = False
        Me.txtHeadNoteDetail.Height = 0.1875!
        Me.txtHeadNoteDetail.Left = 2.6875!
        Me.txtHeadNoteDetail.Name = "txtHeadNoteDetail"
        Me.txtHeadNoteDetail.Style = "font-weight: bold; "
        Me.txtHeadNoteDetail.Text = "内容"
        Me.txtHeadNoteDetail.Top = 0.6875!
        Me.txtHeadNoteDetail.Width = 3.3125!
        '
        'txtActDate
        '
        Me.txtActDate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtActDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtActDate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtActDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtActDate.Border.RightColor = System.Drawing.Color.Black
        Me.txtActDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtActDate.Border.TopColor = System.Drawing.Color.Black
        Me.txtActDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtActDate.CanGrow = False
        Me.txtActDate.DataField = "ActDate"
        Me.txtActDate.Height = 0.1875!
        Me.txtActDate.Left = 0.0!
        Me.txtActDate.Name = "txtActDate"
        Me.txtActDate.Style = ""
        Me.txtActDate.Text = "2010/03/12"
        Me.txtActDate.Top = 0.03125!
        Me.txtActDate.Width = 0.875!
        '
        'txtNoteTitle
        '
        Me.txtNoteTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNoteTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNoteTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteTitle.Border.RightColor = System.Drawing.Color.Black
        Me.txtNoteTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteTitle.Border.TopColor = System.Drawing.Color.Black
        Me.txtNoteTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteTitle.CanGrow = True
        Me.txtNoteTitle.DataField = "NoteTitle"
        Me.txtNoteTitle.Height = 0.1875!
        Me.txtNoteTitle.Left = 0.9375!
        Me.txtNoteTitle.Name = "txtNoteTitle"
        Me.txtNoteTitle.Style = ""
        Me.txtNoteTitle.Text = "件名"
        Me.txtNoteTitle.Top = 0.03125!
        Me.txtNoteTitle.Width = 1.6875!
        '
        'txtNoteDetail
        '
        Me.txtNoteDetail.Border.BottomColor = System.Drawing.Color.Black
        Me.txtNoteDetail.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteDetail.Border.LeftColor = System.Drawing.Color.Black
        Me.txtNoteDetail.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteDetail.Border.RightColor = System.Drawing.Color.Black
        Me.txtNoteDetail.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteDetail.Border.TopColor = System.Drawing.Color.Black
        Me.txtNoteDetail.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNoteDetail.CanGrow = True
        Me.txtNoteDetail.DataField = "NoteDetail"
        Me.txtNoteDetail.Height = 0.1875!
        Me.txtNoteDetail.Left = 2.6875!
        Me.txtNoteDetail.Name = "txtNoteDetail"
        Me.txtNoteDetail.Style = ""
        Me.txtNoteDetail.Text = "メモ内容"
        Me.txtNoteDetail.Top = 0.03125!
        Me.txtNoteDetail.Width = 3.3125!
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateScope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeadActDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeadNoteTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeadNoteDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoteTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNoteDetail, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

    Private HeaderSection As DataDynamics.ActiveReports.PageHeader
    Private WithEvents DetailSection As DataDynamics.ActiveReports.Detail
    Public WithEvents txtCustomer As DataDynamics.ActiveReports.TextBox
    Public WithEvents txtDateScope As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeadActDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeadNoteTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeadNoteDetail As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtActDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNoteTitle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNoteDetail As DataDynamics.ActiveReports.TextBox
End Class
