Module Utility

    Public Function IntIncrement(ByRef intNum As Integer) As Integer
        intNum += 1
        Return intNum
    End Function

    ''' <summary>
    ''' Produces the eight-digit yyyyMMdd form; year 1985, month 3, day 5 gives "19850305".
    ''' </summary>
    Public Function DateToStr8(ByVal dtmDate As Date) As String
        Return dtmDate.ToString("yyyyMMdd")
    End Function

    ''' <summary>
    ''' Expects exactly eight digits: characters 1-4 are the year, 5-6 the month and 7-8 the day.
    ''' Text that is not numeric, or a month or day that cannot form a valid Date, throws.
    ''' </summary>
    Public Function Str8ToDate(ByVal strDate8 As String) As Date
        Dim Year As Integer = Left(strDate8, 4)
        Dim Month As Integer = Mid(strDate8, 5, 2)
        Dim Day As Integer = Right(strDate8, 2)
        Dim dtmDate As New Date(Year, Month, Day)
        Return dtmDate
    End Function

    ''' <summary>
    ''' An empty year becomes "0000". Month and day are padded to two digits, so "", "3", "5" gives
    ''' "00000305". An empty month or day makes CInt throw.
    ''' </summary>
    Public Function PartToStr8(ByVal strYear As String, _
                               ByVal strMonth As String, _
                               ByVal strDay As String) As String
        Dim year As String
        If strYear = "" Then
            year = "0000"
        Else
            Dim iYear As Integer
            iYear = CInt(strYear)
            year = iYear.ToString("0000")
        End If
        Dim iMonth As Integer
        iMonth = CInt(strMonth)
        Dim month As String = iMonth.ToString("00")
        Dim iDay As Integer
        iDay = CInt(strDay)
        Dim day As String = iDay.ToString("00")

        Return year & month & day
    End Function

    ''' <summary>
    ''' The optional first row has Id 0 and blank text. DisplayMember and ValueMember must match the
    ''' ComboItem property names Moji and Id. ComboItem stores the value as a Byte, so the value
    ''' column must convert to 0-255.
    ''' </summary>
    Public Sub GetComboListFromDB(ByVal cbo As ComboBox, _
                               ByVal dt As DataTable, _
                               ByVal strDispColumn As String, _
                               ByVal strValueColumn As String, _
                               Optional ByVal blnUseNullRow As Boolean = True)
        Dim alist As New ArrayList
        If blnUseNullRow Then
            alist.Add(New ComboItem(0, ""))
        End If
        For Each row As DataRow In dt.Rows
            alist.Add(New ComboItem(row.Item(strValueColumn), _
                                    row.Item(strDispColumn)))
        Next
        cbo.DataSource = alist
        cbo.DisplayMember = "Moji"
        cbo.ValueMember = "Id"
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first and lists each control before its own children.
    ''' </summary>
    Public Function GetAllControls(ByVal top As Control) As Control()
        Dim all As ArrayList = New ArrayList()
        For Each control As Control In top.Controls
            all.Add(control)
            all.AddRange(GetAllControls(control))
        Next
        Return CType(all.ToArray(GetType(Control)), Control())
    End Function

    ''' <summary>
    ''' Subtracts one while this year's birthday is still ahead. Born month 10 day 20 and checked on
    ''' month 10 day 19 gives the year difference minus one. A day-29 birthday in month 2 counts
    ''' from month 3 in years without that day.
    ''' </summary>
    Public Function CalcAge(ByVal dtmBirthday As Date) As Integer
        Dim intRtn As Integer
        intRtn = (Today.Year - dtmBirthday.Year)
        If Today.Month < dtmBirthday.Month Then
            intRtn = intRtn - 1
        ElseIf Today.Month = dtmBirthday.Month And _
                Today.Day < dtmBirthday.Day Then
            intRtn = intRtn - 1
        End If
        Return intRtn
    End Function

    ''' <summary>
    ''' ReadLine splits on CR, LF or CRLF, so every line ending comes out as CRLF. A null or empty
    ''' source returns an empty string.
    ''' </summary>
    Public Function Lf_To_CrLf(ByVal src As String) As String

        Dim BlankReplacedString As String
        Dim value As String
        Dim reader As IO.StringReader
        Dim sb As Text.StringBuilder

        If String.IsNullOrEmpty(src) = True Then

            BlankReplacedString = String.Empty

        Else

            reader = New IO.StringReader(src)

            sb = New Text.StringBuilder()

            While True

                value = reader.ReadLine()

                If value Is Nothing Then
                    Exit While
                End If

                sb.Append(value)
                sb.Append(vbCrLf)

            End While

            ' ReadLine output always gets a CRLF after the last line. That CRLF is removed only
            ' when the source is longer than two characters and did not end in a line break.
            ' Sources of two characters or fewer keep it.
            If src.Length > 2 Then

                If src.Chars(src.Length - 1).Equals(ControlChars.Cr) = False AndAlso _
                    src.Chars(src.Length - 1).Equals(ControlChars.Lf) = False Then
                    sb = sb.Remove(sb.Length - 2, 2)
                End If

            End If

            BlankReplacedString = sb.ToString()

        End If

        Return BlankReplacedString

    End Function


    ''' <summary>
    ''' Nothing and DBNull.Value count as equal to each other. One null-like and one real value
    ''' gives False. Two real values use late-bound VB = comparison.
    ''' </summary>
    Public Function EqualsNull(ByVal objA As Object, ByVal objB As Object) As _
        Boolean
         If objA Is DBNull.Value OrElse objA Is Nothing Then
            If objB Is DBNull.Value OrElse objB Is Nothing Then
                Return True
            Else
                Return False
            End If
         ElseIf objB Is DBNull.Value OrElse objB Is Nothing Then
            Return False
         Else
            Return objA = objB
         End If
    End Function

    ''' <summary>
    ''' Adds a name to a name list when the grid's new row is entered, where the grid itself does
    ''' not (Mono's grid raises neither DefaultValuesNeeded nor RowValidating, and runs AddNew twice
    ''' for its new row, committing the first blank): a row goes into the bound table with the
    ''' NameDiv and next NameID that the form's DefaultValuesNeeded handler gives it, the entered cell
    ''' moves onto it, and the form's RowValidating handler applies the list's size rule. Where the
    ''' grid adds the row itself, its new row is bound already and nothing is done here.
    ''' </summary>
    Public Sub AddNameRow(ByVal dgv As DataGridView, ByVal e As DataGridViewCellEventArgs, _
                          ByVal defaultValuesNeeded As DataGridViewRowEventHandler, _
                          ByVal rowValidating As DataGridViewCellCancelEventHandler)
        ' Mono's grid scrolls an entered cell and the moves below onto its last column by its hidden
        ' horizontal bar's default range, though nothing is out of view, and 削除 goes out of sight; the range is none.
        Dim hbar As HScrollBar = dgv.Controls.OfType(Of HScrollBar)().First()
        If Not hbar.Visible Then hbar.Maximum = 0
        If e.RowIndex <> dgv.NewRowIndex OrElse dgv.Rows(e.RowIndex).DataBoundItem IsNot Nothing Then Exit Sub

        ' The grid's own new row is taken away while the row is added, so that the grid adds none.
        dgv.AllowUserToAddRows = False
        ' NameDiv and NameID are filled in by the handler, which compares every row's NameID.
        DirectCast(dgv.DataSource, DataTable).Rows.Add(0, 0, "")
        defaultValuesNeeded(dgv, New DataGridViewRowEventArgs(dgv.Rows(e.RowIndex)))
        dgv.AllowUserToAddRows = True
        dgv.CurrentCell = dgv.Rows(e.RowIndex).Cells(e.ColumnIndex)
        ' Once the list is full, the size rule takes the new row away again.
        rowValidating(dgv, New DataGridViewCellCancelEventArgs(e.ColumnIndex, e.RowIndex))
    End Sub

    ''' <summary>
    ''' Drops the names added to a list and left blank, as the grids' RowValidated handlers do
    ''' where the grid raises that event (Mono's does not), so that no blank name is saved.
    ''' </summary>
    Public Sub DropBlankNames(ByVal dt As DataTable)
        For Each row As DataRow In dt.Select("Isnull(NameStr, '') = ''", "", DataViewRowState.Added)
            row.Delete()
        Next
    End Sub

End Module
