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

    Private ReadOnly s_strOpened As String = Path.Combine(Path.GetTempPath(), "RhythmTests", "opened-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The desktop opener (xdg-open), to which the program hands files and addresses, is replaced for
    ''' the tests by a script that records what it is given.
    ''' </summary>
    Sub New()
        Dim dir As String = s_strOpened & ".bin"
        Directory.CreateDirectory(dir)
        IO.File.WriteAllText(Path.Combine(dir, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & s_strOpened & "'" & vbLf)
        Shell("chmod +x " & Path.Combine(dir, "xdg-open"), AppWinStyle.Hide, True)
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    ''' <summary>
    ''' What the desktop opener has been given since the last call (waits for it a few seconds).
    ''' </summary>
    Function Opened() As String
        For i As Integer = 1 To 50
            If IO.File.Exists(s_strOpened) Then
                Threading.Thread.Sleep(100)
                Dim text As String = IO.File.ReadAllText(s_strOpened)
                IO.File.Delete(s_strOpened)
                Return text
            End If
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The main window on a new database, shown and loaded, on the given tab if one is given.
    ''' </summary>
    Function OpenMain(Optional ByVal tab As Integer = -1) As frmMain
        NewDatabase()
        Return ShowMain(tab)
    End Function

    ''' <summary>
    ''' The main window on the current database, shown and loaded, on the given tab if one is given.
    ''' </summary>
    Function ShowMain(Optional ByVal tab As Integer = -1) As frmMain
        Dim frm As New frmMain()
        frm.Show()
        Application.DoEvents()
        If tab >= 0 Then
            frm.utcRhythmSales.SelectedIndex = tab
            Application.DoEvents()
        End If
        Return frm
    End Function
End Module
