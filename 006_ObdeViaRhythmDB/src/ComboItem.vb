''' <summary>
''' Immutable pair of a byte code and its display text; combo lists bind to it with DisplayMember
''' "Moji" and ValueMember "Id", so codes must fit 0–255.
''' </summary>
Public Class ComboItem

    Private m_bytId As Byte
    Private m_strMoji As String

    Public Sub New(ByVal intId As Byte, ByVal strMoji As String)

        m_bytId = intId
        m_strMoji = strMoji

    End Sub

    Public ReadOnly Property Id() As Byte
        Get
            Return m_bytId
        End Get
    End Property

    Public ReadOnly Property Moji() As String
        Get
            Return m_strMoji
        End Get
    End Property

End Class
