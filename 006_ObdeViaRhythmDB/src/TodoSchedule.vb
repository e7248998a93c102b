''' <summary>
''' Ties one to-do grid row to an optional schedule appointment and an optional customer note, and
''' flags whether the appointment is new. The row and the appointment both point back here through
''' their Tag, so code holding either one can reach the others. The note gets no such back link.
''' </summary>
Public Class TodoSchedule

    Private m_grTodoGrid As DataGridViewRow
    Private m_apAppointment As Infragistics.Win.UltraWinSchedule.Appointment
    Private m_clsNote As CustomerNote
    Private m_blnNewAppointment As Boolean = False

    Public Sub New(ByVal grTodoGrid As DataGridViewRow)
        m_grTodoGrid = grTodoGrid
        ' The row's Tag is set only here, so assigning GridRow later does not tag the new row.
        grTodoGrid.Tag = Me
    End Sub

    Public Property GridRow() As DataGridViewRow
        Get
            Return m_grTodoGrid
        End Get
        Set(ByVal Value As DataGridViewRow)
            m_grTodoGrid = Value
        End Set
    End Property

    Public Function GetAppointment() As Infragistics.Win.UltraWinSchedule.Appointment

        Return m_apAppointment

    End Function

    Public Sub SetAppointment(ByVal ap As Infragistics.Win.UltraWinSchedule.Appointment)
        ap.Tag = Me
        m_apAppointment = ap
    End Sub

    Public Sub RemoveAppointment(ByVal ap As Infragistics.Win.UltraWinSchedule.Appointment)
        ' Clears the Tag of the appointment passed in, then forgets the stored appointment
        ' regardless of which one was passed.
        ap.Tag = Nothing
        m_apAppointment = Nothing
    End Sub

    Public Sub SetNote(ByVal note As CustomerNote)
        m_clsNote = note
    End Sub

    Public Sub RemoveNote(ByVal note As CustomerNote)
        m_clsNote = Nothing
    End Sub

    Public Property Note() As CustomerNote

        Get
            Return m_clsNote
        End Get

        Set(ByVal value As CustomerNote)
            m_clsNote = value
        End Set

    End Property

    Public Property IsNewAppointment() As Boolean
        Get
            Return m_blnNewAppointment
        End Get
        Set(ByVal value As Boolean)
            m_blnNewAppointment = value
        End Set
    End Property

End Class
