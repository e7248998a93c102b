''' <summary>
''' レポート表示ビューア(frmReport)を子ウィンドウとして並べる親フレーム
''' </summary>
Public Class MDIParent

End Class
