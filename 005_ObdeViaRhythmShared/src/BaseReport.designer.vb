<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class BaseReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter As DataDynamics.ActiveReports.PageFooter

    'メモ: 以下のプロシージャは Active Reports 設計ツールで必要です。
    '変更するには設計ツールを使用してください。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BaseReport))
        Me.PageHeader = New DataDynamics.ActiveReports.PageHeader
        Me.txtHeadTitle = New DataDynamics.ActiveReports.TextBox
        Me.txtHeadDate = New DataDynamics.ActiveReports.TextBox
        Me.txtHeadCompanyName = New DataDynamics.ActiveReports.TextBox
        Me.Detail = New DataDynamics.ActiveReports.Detail
        Me.PageFooter = New DataDynamics.ActiveReports.PageFooter
        Me.infFootPage = New DataDynamics.ActiveReports.ReportInfo
        Me.infFootOutputDate = New DataDynamics.ActiveReports.ReportInfo
        Me.ExportPDF = New DataDynamics.ActiveReports.Export.Pdf.PdfExport
        Me.ExportHTML = New DataDynamics.ActiveReports.Export.Html.HtmlExport
        Me.ExportXLS = New DataDynamics.ActiveReports.Export.Xls.XlsExport
        CType(Me.txtHeadTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeadDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeadCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.infFootPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.infFootOutputDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtHeadTitle, Me.txtHeadDate, Me.txtHeadCompanyName})
        Me.PageHeader.Height = 0.4375!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtHeadTitle
        '
        Me.txtHeadTitle.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHeadTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadTitle.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHeadTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadTitle.Border.RightColor = System.Drawing.Color.Black
        Me.txtHeadTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadTitle.Border.TopColor = System.Drawing.Color.Black
        Me.txtHeadTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadTitle.Height = 0.1875!
        Me.txtHeadTitle.Left = 0.25!
        Me.txtHeadTitle.Name = "txtHeadTitle"
        Me.txtHeadTitle.Style = "text-align: center; font-weight: bold; font-size: 14.25pt; font-family: ＭＳ ゴシッ" & _
            "ク; "
        Me.txtHeadTitle.Text = "txtHeadTitle"
        Me.txtHeadTitle.Top = 0.0!
        Me.txtHeadTitle.Width = 5.5!
        '
        'txtHeadDate
        '
        Me.txtHeadDate.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHeadDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadDate.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHeadDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadDate.Border.RightColor = System.Drawing.Color.Black
        Me.txtHeadDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadDate.Border.TopColor = System.Drawing.Color.Black
        Me.txtHeadDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadDate.Height = 0.1875!
        Me.txtHeadDate.Left = 0.25!
        Me.txtHeadDate.Name = "txtHeadDate"
        Me.txtHeadDate.Style = ""
        Me.txtHeadDate.Text = "txtHeadDate"
        Me.txtHeadDate.Top = 0.1875!
        Me.txtHeadDate.Width = 1.375!
        '
        'txtHeadCompanyName
        '
        Me.txtHeadCompanyName.Border.BottomColor = System.Drawing.Color.Black
        Me.txtHeadCompanyName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadCompanyName.Border.LeftColor = System.Drawing.Color.Black
        Me.txtHeadCompanyName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadCompanyName.Border.RightColor = System.Drawing.Color.Black
        Me.txtHeadCompanyName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadCompanyName.Border.TopColor = System.Drawing.Color.Black
        Me.txtHeadCompanyName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtHeadCompanyName.Height = 0.1875!
        Me.txtHeadCompanyName.Left = 3.8125!
        Me.txtHeadCompanyName.Name = "txtHeadCompanyName"
        Me.txtHeadCompanyName.Style = "text-align: right; "
        Me.txtHeadCompanyName.Text = "txtHeadCompanyName"
        Me.txtHeadCompanyName.Top = 0.1875!
        Me.txtHeadCompanyName.Width = 2.0625!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Height = 2.0!
        Me.Detail.Name = "Detail"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.infFootPage, Me.infFootOutputDate})
        Me.PageFooter.Height = 0.25!
        Me.PageFooter.Name = "PageFooter"
        '
        'infFootPage
        '
        Me.infFootPage.Border.BottomColor = System.Drawing.Color.Black
        Me.infFootPage.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootPage.Border.LeftColor = System.Drawing.Color.Black
        Me.infFootPage.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootPage.Border.RightColor = System.Drawing.Color.Black
        Me.infFootPage.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootPage.Border.TopColor = System.Drawing.Color.Black
        Me.infFootPage.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootPage.FormatString = " {PageNumber} / {PageCount}"
        Me.infFootPage.Height = 0.125!
        Me.infFootPage.Left = 2.125!
        Me.infFootPage.Name = "infFootPage"
        Me.infFootPage.Style = "text-align: center; "
        Me.infFootPage.Top = 0.0625!
        Me.infFootPage.Width = 1.3125!
        '
        'infFootOutputDate
        '
        Me.infFootOutputDate.Border.BottomColor = System.Drawing.Color.Black
        Me.infFootOutputDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootOutputDate.Border.LeftColor = System.Drawing.Color.Black
        Me.infFootOutputDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootOutputDate.Border.RightColor = System.Drawing.Color.Black
        Me.infFootOutputDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootOutputDate.Border.TopColor = System.Drawing.Color.Black
        Me.infFootOutputDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.infFootOutputDate.FormatString = "{RunDateTime:}"
        Me.infFootOutputDate.Height = 0.125!
        Me.infFootOutputDate.Left = 4.1875!
        Me.infFootOutputDate.Name = "infFootOutputDate"
        Me.infFootOutputDate.Style = "text-align: right; "
        Me.infFootOutputDate.Top = 0.0625!
        Me.infFootOutputDate.Width = 1.6875!
        '
        'ExportXLS
        '
        Me.ExportXLS.Tweak = 0
        '
        'BaseReport
        '
        Me.MasterReport = True
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 6.0!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; c" & _
                    "olor: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
        CType(Me.txtHeadTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeadDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeadCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.infFootPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.infFootOutputDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents infFootPage As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents infFootOutputDate As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents ExportPDF As DataDynamics.ActiveReports.Export.Pdf.PdfExport
    Friend WithEvents ExportHTML As DataDynamics.ActiveReports.Export.Html.HtmlExport
    Friend WithEvents ExportXLS As DataDynamics.ActiveReports.Export.Xls.XlsExport
    Public WithEvents txtHeadTitle As DataDynamics.ActiveReports.TextBox
    Public WithEvents txtHeadDate As DataDynamics.ActiveReports.TextBox
    Public WithEvents txtHeadCompanyName As DataDynamics.ActiveReports.TextBox
End Class
