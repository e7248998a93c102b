''' <summary>
''' Mutable holder for one customer note. Every field can be replaced after construction.
''' </summary>
Public Class CustomerNote

    Private m_intCustomerID As Integer
    Private m_strActDate As String
    Private m_strTitle As String
    Private m_strDetails As String

    ''' <summary>
    ''' Stores the values exactly as given. Nothing is validated, trimmed or checked for Nothing
    ''' here, including the ActDate text.
    ''' </summary>
    Public Sub New(ByVal intCustomerID As Integer, _
                    ByVal strActDate As String, _
                    ByVal strTitle As String, _
                    ByVal strDetails As String)

        m_intCustomerID = intCustomerID
        m_strActDate = strActDate
        m_strTitle = strTitle
        m_strDetails = strDetails

    End Sub

    Public Property CustomerID() As Integer

        Get
            Return m_intCustomerID
        End Get

        Set(ByVal value As Integer)
            m_intCustomerID = value
        End Set

    End Property

    Public Property ActDate() As String

        Get
            Return m_strActDate
        End Get

        Set(ByVal value As String)
            m_strActDate = value
        End Set

    End Property

    Public Property Title() As String

        Get
            Return m_strTitle
        End Get

        Set(ByVal value As String)
            m_strTitle = value
        End Set

    End Property

    Public Property Details() As String

        Get
            Return m_strDetails
        End Get

        Set(ByVal value As String)
            m_strDetails = value
        End Set

    End Property

End Class
