''' <summary>
''' DataGridView where Enter moves to the next cell as Tab does. This happens both while a cell is
''' being edited (ProcessDialogKey) and while the grid itself has focus (ProcessDataGridViewKey).
''' </summary>
Public Class DataGridViewEx
    Inherits DataGridView

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Masking off the modifiers makes Shift+Enter and Ctrl+Enter match too, though keyData
        ' still carries them into ProcessTabKey.
        Select Case keyData And Not Keys.Modifiers
            Case Keys.Enter
                Return MyBase.ProcessTabKey(keyData)
            Case Else
                Return MyBase.ProcessDialogKey(keyData)
        End Select
    End Function

    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        Select Case e.KeyCode
            Case Keys.Enter
                Return MyBase.ProcessTabKey(e.KeyCode)
            Case Else
                Return MyBase.ProcessDataGridViewKey(e)
        End Select

    End Function
End Class
