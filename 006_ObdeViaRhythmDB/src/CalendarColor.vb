''' <summary>
''' Holds the two fixed colors for to-do items, complete and not complete, as shared read-only
''' properties that always return those colors.
''' </summary>
Public Class CalendarColor
    Private Shared m_intCompleteTodo As Color = Color.RoyalBlue
    Private Shared m_intUnCompleteTodo As Color = Color.Orange

    Public Shared ReadOnly Property CompleteTodo() As Color
        Get
            Return m_intCompleteTodo
        End Get
    End Property
    Public Shared ReadOnly Property UnCompleteTodo() As Color
        Get
            Return m_intUnCompleteTodo
        End Get
    End Property
End Class
