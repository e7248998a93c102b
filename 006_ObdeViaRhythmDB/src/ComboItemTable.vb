''' <summary>
''' Read-only pair of an Integer item ID and its name, the same shape as ComboItem but with codes
''' not limited to a byte.
''' </summary>
Public Class ComboItemTable
    
    Private m_bytItemId As Integer
    Private m_strItemName As String

    Public Sub New(ByVal intId As Integer, ByVal strMoji As String)

        m_bytItemId = intId
        m_strItemName = strMoji

    End Sub

    Public ReadOnly Property ItemID() As Integer
        Get
            Return m_bytItemId
        End Get
    End Property

    Public ReadOnly Property ItemName() As String
        Get
            Return m_strItemName
        End Get
    End Property

End Class
