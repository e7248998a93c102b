''' <summary>
''' 起動中に表示するスプラッシュ画面（frmMainが表示と破棄を行う）
''' </summary>
Public Class frmSplashScreen

End Class
