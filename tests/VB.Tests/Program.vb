Imports System.IO
Imports ObdeVia.RhythmDB

''' <summary>
''' Runs the program's jobs on a fresh copy of the shipped database, in a data folder under a
''' SystemDrive of the test's own.
''' </summary>
Friend Module Program

    ''' <summary>
    ''' Copies the shipped RhythmSales file into a new data folder; returns the file's path.
    ''' </summary>
    Function NewDatabase() As String
        Dim drive As String = Path.Combine(Path.GetTempPath(), "RhythmTests", Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("SystemDrive", drive)
        Dim file As String = DataPath.GetDataBaseFilePath()
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RhythmSales"), file)
        Return file
    End Function

    ''' <summary>
    ''' The main window on a new database, shown and loaded.
    ''' </summary>
    Function OpenMain() As frmMain
        NewDatabase()
        Dim frm As New frmMain()
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function
End Module
