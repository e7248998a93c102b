''' <summary>
''' レポート表示ビューア（MDIParentの子ウィンドウとして表示する）
''' </summary>
Public Class frmReport

End Class
