Public Class DataPath

    ''' <summary>
    ''' Root data folder on the system drive. With SystemDrive C: this gives
    ''' C:\ObdeVia\RhythmSales\. The trailing backslash lets callers append names directly.
    ''' </summary>
    Public Shared Function GetDataDirPath() As String
        Dim strDataPath As String = _
            Environment.GetEnvironmentVariable("SystemDrive") & _
            "\ObdeVia\RhythmSales\".Replace("\"c, IO.Path.DirectorySeparatorChar)
        Return strDataPath
    End Function

    Public Shared Function GetDataBaseFilePath() As String
        ' No extension is appended.
        Dim strDatabasePath As String = GetDataDirPath() & "RhythmSales"
        Return strDatabasePath
    End Function

    Public Shared Function GetDataPicDirPath() As String
        Return GetDataDirPath() & "Pic\".Replace("\"c, IO.Path.DirectorySeparatorChar)
    End Function

End Class
