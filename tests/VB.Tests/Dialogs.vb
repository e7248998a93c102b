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

    ''' <summary>
    ''' Answers the password setting dialog (frmPasswordSetting) with a password and secret answer.
    ''' </summary>
    Sub SetPasswordWhenAsked(ByVal password As String, ByVal answer As String)
        OnShown(Of ObdeVia.Rhythm.Shared.frmPasswordSetting)(Sub(f)
                                                                Find(Of RadioButton)(f, "rdoUsePassword").Checked = True
                                                                Find(Of TextBox)(f, "txtPasswd").Text = password
                                                                Find(Of TextBox)(f, "txtPasswdConfirm").Text = password
                                                                Find(Of TextBox)(f, "txtAnswer").Text = answer
                                                                Find(Of Button)(f, "btnOK").PerformClick()
                                                            End Sub)
    End Sub

    ''' <summary>
    ''' The MD5 of the text in the XX-XX-... form the program stores.
    ''' </summary>
    Function Md5(ByVal s As String) As String
        Return BitConverter.ToString(New Security.Cryptography.MD5CryptoServiceProvider().ComputeHash(Text.Encoding.ASCII.GetBytes(s)))
    End Function

    ''' <summary>
    ''' Answers the next message box with the button that gives result (its text goes to said), then
    ''' runs after.
    ''' </summary>
    Sub Answer(ByVal result As DialogResult, Optional ByVal after As Action = Nothing, Optional ByVal said As List(Of String) = Nothing)
        Dim timer As New Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                                   If box Is Nothing Then Return
                                   timer.Dispose()
                                   If said IsNot Nothing Then said.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
                                   box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = result.ToString()).PerformClick()
                                   If after IsNot Nothing Then after()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Puts text into a box as typing does (typed text marks the box modified).
    ''' </summary>
    Sub TypeIn(ByVal box As TextBoxBase, ByVal text As String)
        box.Text = text
        box.Modified = True
    End Sub

    ''' <summary>
    ''' Clicks the name cell of a name list's new row, as the mouse does, and types a name there.
    ''' </summary>
    Sub TypeNewName(ByVal grid As DataGridView, ByVal name As String)
        Dim cell As Drawing.Rectangle = grid.GetCellDisplayRectangle(grid.Columns("NameStr").Index, grid.NewRowIndex, False)
        GetType(DataGridView).GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, cell.X + 5, cell.Y + 5, 0)})
        grid.BeginEdit(True)
        grid.EditingControl.Text = name
    End Sub

    ''' <summary>
    ''' The names a name list shows, its new row as "".
    ''' </summary>
    Function GridNames(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells("NameStr").Value)).ToArray()
    End Function

    ''' <summary>
    ''' The headers of the columns a grid shows, in their order on screen.
    ''' </summary>
    Function Headers(ByVal grid As DataGridView) As String()
        Return grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText).ToArray()
    End Function
End Module
