' Stand-in for System.Windows.Forms.Help.ShowHelp, compiled as source into the program: Mono's
' ShowHelp is an empty stub, so the help file never opens. Here the file goes to the desktop opener
' through Process.Start (the stand-in beside this one), which opens it in the desktop's help viewer.
Namespace Global.System.Windows.Forms

    Friend NotInheritable Class Help

        Public Shared Sub ShowHelp(ByVal parent As Control, ByVal url As String)
            System.Diagnostics.Process.Start(url)
        End Sub

    End Class

End Namespace
