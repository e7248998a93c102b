''' <summary>
''' Shows a message and a progress bar whose style the caller sets, and displays the cancel button
''' only when the caller asks for it.
''' </summary>
Friend Class frmProgressDialog

    Public Sub New(ByVal infoText As String, ByVal style As System.Windows.Forms.ProgressBarStyle, ByVal blnCancel As Boolean)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ProgressBar1.Style = style
        Me.Label1.Text = infoText
        Me.btnCancel.Visible = blnCancel

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

End Class
