Imports System.Drawing
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

''' <summary>
'''		AddressLabelReport の概要の説明です。
''' </summary>
Partial Public Class AddressLabelReport
	Inherits ActiveReport3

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
           Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(AddressLabelReport))
           Me.Detail = New DataDynamics.ActiveReports.Detail
           Me.txtMemberName = New DataDynamics.ActiveReports.TextBox
           Me.txtZipCode = New DataDynamics.ActiveReports.TextBox
           Me.txtAddress = New DataDynamics.ActiveReports.TextBox
           Me.txtOffice = New DataDynamics.ActiveReports.TextBox
           Me.txtPost = New DataDynamics.ActiveReports.TextBox
           CType(Me.txtMemberName, System.ComponentModel.ISupportInitialize).BeginInit()
           CType(Me.txtZipCode, System.ComponentModel.ISupportInitialize).BeginInit()
           CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
           CType(Me.txtOffice, System.ComponentModel.ISupportInitialize).BeginInit()
           CType(Me.txtPost, System.ComponentModel.ISupportInitialize).BeginInit()
           CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
           '
           'Detail
           '
           Me.Detail.ColumnCount = 2
           Me.Detail.ColumnDirection = DataDynamics.ActiveReports.ColumnDirection.AcrossDown
           Me.Detail.ColumnSpacing = 0.0!
           Me.Detail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtMemberName, Me.txtZipCode, Me.txtAddress, Me.txtOffice, Me.txtPost})
           Me.Detail.Height = 2.0!
           Me.Detail.Name = "Detail"
           '
           'txtMemberName
           '
           Me.txtMemberName.Border.BottomColor = System.Drawing.Color.Black
           Me.txtMemberName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtMemberName.Border.LeftColor = System.Drawing.Color.Black
           Me.txtMemberName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtMemberName.Border.RightColor = System.Drawing.Color.Black
           Me.txtMemberName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtMemberName.Border.TopColor = System.Drawing.Color.Black
           Me.txtMemberName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtMemberName.CanGrow = False
           Me.txtMemberName.DataField = "CustomerName"
           Me.txtMemberName.Height = 0.2460631!
           Me.txtMemberName.Left = 0.4675197!
           Me.txtMemberName.Name = "txtMemberName"
           Me.txtMemberName.Style = "font-size: 14.25pt; "
           Me.txtMemberName.Tag = ""
           Me.txtMemberName.Text = "真実　太郎　様"
           Me.txtMemberName.Top = 1.500984!
           Me.txtMemberName.Width = 2.731299!
           '
           'txtZipCode
           '
           Me.txtZipCode.Border.BottomColor = System.Drawing.Color.Black
           Me.txtZipCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtZipCode.Border.LeftColor = System.Drawing.Color.Black
           Me.txtZipCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtZipCode.Border.RightColor = System.Drawing.Color.Black
           Me.txtZipCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtZipCode.Border.TopColor = System.Drawing.Color.Black
           Me.txtZipCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtZipCode.CanGrow = False
           Me.txtZipCode.DataField = "PrintZipCode"
           Me.txtZipCode.Height = 0.1968504!
           Me.txtZipCode.Left = 0.1968504!
           Me.txtZipCode.Name = "txtZipCode"
           Me.txtZipCode.Style = "font-size: 12pt; "
           Me.txtZipCode.Text = "999-9999"
           Me.txtZipCode.Top = 0.1722441!
           Me.txtZipCode.Width = 1.254921!
           '
           'txtAddress
           '
           Me.txtAddress.Border.BottomColor = System.Drawing.Color.Black
           Me.txtAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtAddress.Border.LeftColor = System.Drawing.Color.Black
           Me.txtAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtAddress.Border.RightColor = System.Drawing.Color.Black
           Me.txtAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtAddress.Border.TopColor = System.Drawing.Color.Black
           Me.txtAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtAddress.CanGrow = False
           Me.txtAddress.DataField = "PrintAddress"
           Me.txtAddress.Height = 0.3690945!
           Me.txtAddress.Left = 0.1968504!
           Me.txtAddress.Name = "txtAddress"
           Me.txtAddress.Style = "font-size: 12pt; "
           Me.txtAddress.Text = "鹿児島県薩摩川内市もにょっと字ぷにぷにぷにとね"
           Me.txtAddress.Top = 0.5167323!
           Me.txtAddress.Width = 3.026575!
           '
           'txtOffice
           '
           Me.txtOffice.Border.BottomColor = System.Drawing.Color.Black
           Me.txtOffice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtOffice.Border.LeftColor = System.Drawing.Color.Black
           Me.txtOffice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtOffice.Border.RightColor = System.Drawing.Color.Black
           Me.txtOffice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtOffice.Border.TopColor = System.Drawing.Color.Black
           Me.txtOffice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtOffice.CanGrow = False
           Me.txtOffice.DataField = "PrintOfficeName"
           Me.txtOffice.Height = 0.1968504!
           Me.txtOffice.Left = 0.1968504!
           Me.txtOffice.Name = "txtOffice"
           Me.txtOffice.Style = "font-size: 12pt; "
           Me.txtOffice.Text = "サンプル商事株式会社"
           Me.txtOffice.Top = 1.008858!
           Me.txtOffice.Width = 3.026575!
           '
           'txtPost
           '
           Me.txtPost.Border.BottomColor = System.Drawing.Color.Black
           Me.txtPost.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtPost.Border.LeftColor = System.Drawing.Color.Black
           Me.txtPost.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtPost.Border.RightColor = System.Drawing.Color.Black
           Me.txtPost.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtPost.Border.TopColor = System.Drawing.Color.Black
           Me.txtPost.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
           Me.txtPost.CanGrow = False
           Me.txtPost.DataField = "PrintOfficeSection"
           Me.txtPost.Height = 0.1968504!
           Me.txtPost.Left = 0.3444882!
           Me.txtPost.Name = "txtPost"
           Me.txtPost.Style = "font-size: 12pt; "
           Me.txtPost.Text = "企画営業部"
           Me.txtPost.Top = 1.230315!
           Me.txtPost.Width = 2.878937!
           '
           'AddressLabelReport
           '
           Me.MasterReport = False
           Me.PageSettings.DefaultPaperSize = False
           Me.PageSettings.Margins.Bottom = 0.8464568!
           Me.PageSettings.Margins.Left = 0.733937!
           Me.PageSettings.Margins.Right = 0.7322835!
           Me.PageSettings.Margins.Top = 0.833937!
           Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Portrait
           Me.PageSettings.PaperHeight = 11.69291!
           Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
           Me.PageSettings.PaperWidth = 8.267716!
           Me.PrintWidth = 6.80315!
           Me.Sections.Add(Me.Detail)
           Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; " & _
                       "color: Black; font-family: MS UI Gothic; ddo-char-set: 128; ", "Normal"))
           Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
           Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold; ", "Heading2", "Normal"))
           Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
           CType(Me.txtMemberName, System.ComponentModel.ISupportInitialize).EndInit()
           CType(Me.txtZipCode, System.ComponentModel.ISupportInitialize).EndInit()
           CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
           CType(Me.txtOffice, System.ComponentModel.ISupportInitialize).EndInit()
           CType(Me.txtPost, System.ComponentModel.ISupportInitialize).EndInit()
           CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
       Friend WithEvents txtMemberName As DataDynamics.ActiveReports.TextBox
       Friend WithEvents txtZipCode As DataDynamics.ActiveReports.TextBox
       Friend WithEvents txtAddress As DataDynamics.ActiveReports.TextBox
       Friend WithEvents txtOffice As DataDynamics.ActiveReports.TextBox
       Private WithEvents Detail As DataDynamics.ActiveReports.Detail
       Friend WithEvents txtPost As DataDynamics.ActiveReports.TextBox

#End Region

   End Class
