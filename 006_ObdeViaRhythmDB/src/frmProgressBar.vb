''' <summary>
''' Controls come from the designer partial; the Navy backdrop renders transparent.
''' </summary>
Public Class frmProgressBar

End Class
