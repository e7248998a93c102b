Imports System.Linq

''' <summary>
''' Drives the modal dialogs under test from inside their own message loop, as a user would.
''' </summary>
Friend Module Dialogs

    ''' <summary>
    ''' Runs act on the first visible form of type T, other than except, once it is shown.
    ''' </summary>
    Sub OnShown(Of T As Form)(ByVal act As Action(Of T), Optional ByVal except As Form = Nothing)
        Dim timer As New Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso x IsNot except)
                                   If f Is Nothing Then Return
                                   timer.Dispose()
                                   act(f)
                               End Sub
        timer.Start()
    End Sub

    Function Find(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Clicks the button and closes the message box it raises; returns whether one was shown.
    ''' </summary>
    Function ClickExpectingMessage(ByVal f As Form, ByVal button As String) As Boolean
        Dim shown As Boolean = False
        OnShown(Of Form)(Sub(box)
                             shown = True
                             box.Close()
                         End Sub, f)
        Find(Of Button)(f, button).PerformClick()
        Return shown
    End Function
End Module
