''' <summary>
''' Progress dialog that records a cancel request for the running process to poll, without stopping
''' or closing anything itself.
''' </summary>
Public Class frmProgressBar

    ''' <summary>キャンセルボタンが押されたかどうか</summary>
    Private m_blnCanceled As Boolean = False

    ' -------------------------------------------------------------------
    ' ■キャンセル要求（ProgressBarControl.Canceled から参照する）
    ' -------------------------------------------------------------------
    Public ReadOnly Property Canceled() As Boolean
        Get
            ' The value is False until the cancel button is clicked, then stays True, because
            ' nothing in this class sets it back.
            Return m_blnCanceled
        End Get
    End Property

    ' ===================================================================
    ' ■キャンセルボタン押下
    '   処理の中止は呼出元が Canceled を見て行う。ここでは要求を記録するだけ。
    ' ===================================================================
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The form stays open after this, so the caller must keep polling Canceled to notice the
        ' request.
        m_blnCanceled = True
        ' 二重に押されないようにする
        btnCancel.Enabled = False
    End Sub

End Class
