' Stand-in for GetObject("winmgmts:...") — WMI reached through COM, which Mono can't create.
' Compiled as source into the program's root namespace, so the program's GetObject calls land here;
' InstancesOf answers from the System.Management stand-in beside this file, so from this machine's
' own facts.
Imports System.Collections.Generic
Imports System.Management

Public Module WmiMoniker

    Public Function GetObject(ByVal PathName As String) As Object
        Return New WmiServices()
    End Function

    Public Class WmiServices
        Public Function InstancesOf(ByVal strClass As String) As List(Of WmiInstance)
            Dim result As New List(Of WmiInstance)
            For Each mo As ManagementObject In New ManagementObjectSearcher("SELECT * FROM " & strClass).Get()
                result.Add(New WmiInstance(mo))
            Next
            Return result
        End Function
    End Class

    ''' <summary>
    ''' One instance, with the properties the program reads by late binding.
    ''' </summary>
    Public Class WmiInstance
        Private ReadOnly m_Object As ManagementObject

        Friend Sub New(ByVal mo As ManagementObject)
            m_Object = mo
        End Sub

        Public ReadOnly Property Model() As String
            Get
                Return CStr(m_Object("Model"))
            End Get
        End Property

        Public ReadOnly Property IdentifyingNumber() As String
            Get
                Return CStr(m_Object("IdentifyingNumber"))
            End Get
        End Property

        Public ReadOnly Property SerialNumber() As String
            Get
                Return CStr(m_Object("SerialNumber"))
            End Get
        End Property
    End Class

End Module
