''' <summary>
'''		CustomerMemoReport の概要の説明です。
'''		顧客の履歴メモ（CustomerNote）を一覧で印刷する。
''' </summary>
Partial Public Class CustomerMemoReport

    ''' <summary>
    ''' 明細の書式設定：実施日（yyyymmdd の文字列）を yyyy/mm/dd で表示する。
    ''' ８桁の数字でない値はそのまま表示する。
    ''' </summary>
    Private Sub DetailSection_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailSection.Format
        Dim strActDate As String = Me.txtActDate.Text
        If Not strActDate Is Nothing AndAlso strActDate.Length = 8 AndAlso IsNumeric(strActDate) Then
            Me.txtActDate.Text = strActDate.Substring(0, 4) & "/" & strActDate.Substring(4, 2) & "/" & strActDate.Substring(6, 2)
        End If
    End Sub

End Class
