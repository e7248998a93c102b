' Stand-in for System.Diagnostics.Process.Start's shell hand-off, compiled as source into the program:
' Mono 6.8 finds the desktop opener (xdg-open) for a file or an address and then gives up with "Cannot
' find the specified file". Here the file or address goes to xdg-open itself; a local path's
' backslashes become slashes, as MONO_IOMAP does for the program's own file calls.
Namespace Global.System.Diagnostics

    Friend NotInheritable Class Process

        Public Shared Function Start(ByVal fileName As String) As Object
            Return Start(New ProcessStartInfo(fileName))
        End Function

        Public Shared Function Start(ByVal startInfo As ProcessStartInfo) As Object
            Dim target As String = startInfo.FileName
            If Not target.Contains(":") OrElse target.StartsWith("/") Then target = target.Replace("\"c, "/"c)
            Dim opener As New ProcessStartInfo("xdg-open", """" & target.Replace("""", "\""") & """") With {.UseShellExecute = False}
            Dim framework As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")
            Try
                Return framework.GetMethod("Start", New Type() {GetType(ProcessStartInfo)}).Invoke(Nothing, New Object() {opener})
            Catch ex As Reflection.TargetInvocationException
                ' With no xdg-open the framework's own error (Win32Exception) reaches the caller.
                Throw ex.InnerException
            End Try
        End Function

    End Class

End Namespace
