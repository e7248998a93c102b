' Wraps the imgRetouch editing control as a dialog: a caller may preset ImageFile, and after
' closing reads ImageFile back as the edited image on OK or Nothing on Cancel.
Imports System.Drawing.Imaging

Public Class frmImageRetouch

    Private m_btmImage As Bitmap

    Public Property ImageFile() As Bitmap
        Get
            Return m_btmImage
        End Get
        Set(ByVal value As Bitmap)
            m_btmImage = value
        End Set
    End Property

    Private Sub frmImageRetouch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With no owner form, the designer's icon and title are kept.
        If (Me.Owner IsNot Nothing) Then
            Me.Icon = Me.Owner.Icon
            Me.Text = Me.Owner.Text & " [画像編集]"
        End If

        If (ImageFile IsNot Nothing) Then
            imgRetouch.OriginImage = ImageFile
        Else
            'ファイル選択表示
            If (imgRetouch.OpenImageFile() <> True) Then
                ' If opening a file does not succeed, the form closes at once and ImageFile stays
                ' Nothing.
                Me.Close()
            End If
        End If

    End Sub

    Private Sub imgRetouch_NewImageEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgRetouch.NewImageEvent
        'Nop
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ImageFile = imgRetouch.Image

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Clearing even a preset image tells the caller the edit was cancelled.
        ImageFile = Nothing

        Me.Close()
    End Sub

End Class
