' Stand-in for the JRO (Jet Replication Objects) COM library: CompactDatabase writes a compacted
' copy of the database, here with SQLite's VACUUM INTO. Also the one Marshal member the program
' calls after it, ReleaseComObject, which on Mono throws for a managed object.
Imports Mono.Data.Sqlite

Namespace Global.JRO

    Public Class JetEngineClass

        ''' <summary>
        ''' Writes a compacted copy of the source database to the destination file, which must not
        ''' exist yet.
        ''' </summary>
        Public Sub CompactDatabase(ByVal SourceConnection As String, ByVal Destconnection As String)
            Dim strDest As String = New System.Data.OleDb.OleDbConnection(Destconnection).DataSource
            If IO.File.Exists(strDest) Then Throw New IO.IOException("データベース '" & strDest & "' は既に存在します。")
            Using cn As New System.Data.OleDb.OleDbConnection(SourceConnection)
                cn.Open()
                Using cmd As New SqliteCommand("VACUUM INTO ?", cn.Inner)
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = strDest})
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace

Namespace Global.System.Runtime.InteropServices

    Public NotInheritable Class Marshal
        ''' <summary>
        ''' The engine above is a managed object: there is no COM reference to release.
        ''' </summary>
        Public Shared Function ReleaseComObject(ByVal o As Object) As Integer
            Return 0
        End Function
    End Class

End Namespace
