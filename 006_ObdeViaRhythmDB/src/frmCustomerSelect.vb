' Lets the user find customers whose kana contains the typed text, list them in a grid with a tick
' box per row, and delete the ticked customers together with their note records. The search button
' and the Enter key both call Customer_Search, which clears and rebuilds the grid's columns on
' every call. Deletion reads the "Delete" tick column that the search adds, so it can only find
' rows after a search has filled the grid. Input problems are raised as ApplicationException and
' shown in a message box by the event handlers.
Imports ObdeVia.Rhythm.Shared

Public Class frmCustomerSelect


#Region " フォーム"

    Private Sub frmCustomerSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres over the owner only when one is given; for example, owner Left 100 and Width 800
        ' with this form 400 wide gives Left = 100 + (800 - 400) \ 2 = 300.
        If Me.Owner IsNot Nothing Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Left = Me.Owner.Left + (Me.Owner.Width - Me.Width) \ 2
            Me.Top = Me.Owner.Top + (Me.Owner.Height - Me.Height) \ 2
            Me.Icon = Me.Owner.Icon
            Me.Text = Me.Owner.Text & " [顧客選択]"
        End If


        txtKana.Clear()
        txtKana.Focus()
        ' The grid starts with no rows or columns, so pressing delete before any search reports
        ' that nothing is selected.
        dgvCustomerSelect.DataSource = Nothing
        dgvCustomerSelect.Columns.Clear()


    End Sub


#End Region


#Region " 検索(顧客)"


    Private Sub btnSearch_Customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch_Customer.Click
        Try

            Call Customer_Search()

        Catch ex As ApplicationException
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' When blnMes is False, an empty result is bound silently instead of raising an error, so a
    ''' delete that empties the list is not reported as a failure.
    ''' </summary>
    Private Sub Customer_Search(Optional ByVal blnMes As Boolean = True)

        Try

            'データの取得
            dgvCustomerSelect.DataSource = Nothing
            dgvCustomerSelect.Columns.Clear()
            Dim ta As New RhythmDBDataSetTableAdapters.CustomerTableAdapter
            Dim dt As New RhythmDBDataSet.CustomerDataTable
            ' The kana text is wrapped in % on both sides, so "タナ" is passed as "%タナ%", the SQL
            ' wildcard form of a substring match.
            ta.FillByKana(dt, "%" & Me.txtKana.Text & "%")
            If blnMes Then
                If dt.Rows.Count <= 0 Then
                    ' This throw happens before binding, so the grid stays empty after the failed
                    ' search.
                    Throw New ApplicationException("顧客データは見つかりませんでした。")
                End If
            End If
            dgvCustomerSelect.RowTemplate.Height = 20
            dgvCustomerSelect.RowHeadersVisible = False
            dgvCustomerSelect.DataSource = dt

            dgvCustomerSelect.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            'カラム設定
            For Each cl As DataGridViewColumn In dgvCustomerSelect.Columns
                ' Every column generated from the table is hidden first, and only the listed ones
                ' are shown again; CustomerID stays hidden, but deletion still reads it.
                cl.Visible = False

            Next

            '削除用チェックボックス列
            Dim cbc As New DataGridViewCheckBoxColumn
            ' btnDel_Click finds the tick box by this name; the column is unbound, so all ticks
            ' are lost on the next search.
            cbc.Name = "Delete"
            cbc.HeaderText = "削除"
            cbc.DisplayIndex = 0
            cbc.Width = 40
            cbc.Visible = True
            dgvCustomerSelect.Columns.Add(cbc)

            dgvCustomerSelect.Columns("CustomerNo").Visible = True
            dgvCustomerSelect.Columns("CustomerNo").DisplayIndex = 1
            dgvCustomerSelect.Columns("CustomerNo").Width = 60
            ' The data columns are read-only, so only the tick box can be edited in the grid.
            dgvCustomerSelect.Columns("CustomerNo").ReadOnly = True
            dgvCustomerSelect.Columns("CustomerNo").HeaderText = "№"

            dgvCustomerSelect.Columns("CustomerName").Visible = True
            dgvCustomerSelect.Columns("CustomerName").DisplayIndex = 2
            dgvCustomerSelect.Columns("CustomerName").Width = 120
            dgvCustomerSelect.Columns("CustomerName").ReadOnly = True
            dgvCustomerSelect.Columns("CustomerName").HeaderText = "氏名"

            dgvCustomerSelect.Columns("CustomerKana").Visible = True
            dgvCustomerSelect.Columns("CustomerKana").DisplayIndex = 3
            dgvCustomerSelect.Columns("CustomerKana").Width = 120
            dgvCustomerSelect.Columns("CustomerKana").ReadOnly = True
            dgvCustomerSelect.Columns("CustomerKana").HeaderText = "カナ"

            dgvCustomerSelect.Columns("TelNo").Visible = True
            dgvCustomerSelect.Columns("TelNo").DisplayIndex = 4
            dgvCustomerSelect.Columns("TelNo").Width = 120
            dgvCustomerSelect.Columns("TelNo").ReadOnly = True
            dgvCustomerSelect.Columns("TelNo").HeaderText = "電話番号"

            dgvCustomerSelect.Columns("Address1").Visible = True
            dgvCustomerSelect.Columns("Address1").DisplayIndex = 5
            dgvCustomerSelect.Columns("Address1").Width = 120
            dgvCustomerSelect.Columns("Address1").ReadOnly = True
            dgvCustomerSelect.Columns("Address1").HeaderText = "住所(県)"

            dgvCustomerSelect.Columns("Address2").Visible = True
            dgvCustomerSelect.Columns("Address2").DisplayIndex = 6
            dgvCustomerSelect.Columns("Address2").Width = 120
            dgvCustomerSelect.Columns("Address2").ReadOnly = True
            dgvCustomerSelect.Columns("Address2").HeaderText = "住所１"

            dgvCustomerSelect.Columns("Address3").Visible = True
            dgvCustomerSelect.Columns("Address3").DisplayIndex = 7
            dgvCustomerSelect.Columns("Address3").Width = 120
            dgvCustomerSelect.Columns("Address3").ReadOnly = True
            dgvCustomerSelect.Columns("Address3").HeaderText = "住所２"


        Catch ex As Exception
            ' Rethrows with the original stack; the callers catch only ApplicationException, so
            ' any other exception passes through them.
            Throw

        End Try

    End Sub

    Private Sub txtKana_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKana.KeyDown
        Try
            ' Only Enter starts a search; other keys just edit the text.
            If e.KeyCode = Keys.Enter Then
                Call Customer_Search()
            End If

        Catch ex As ApplicationException
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.Stop)

        End Try

    End Sub


#End Region

    Private Sub txtKana_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKana.TextChanged

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Try

            Dim TA As New RhythmDBDataSetTableAdapters.CustomerTableAdapter
            Dim TANote As New RhythmDBDataSetTableAdapters.CustomerNoteTableAdapter

            Dim blnCheck As Boolean = False
            ' This first pass only checks whether any row is ticked, to choose between the
            ' confirmation prompt and the "nothing selected" error.
            For Each Row As DataGridViewRow In dgvCustomerSelect.Rows
                ' An untouched tick cell holds Nothing, which CBool turns into False.
                If CBool(Row.Cells("Delete").Value) = True Then
                    blnCheck = True
                    Exit For
                End If
            Next
            If blnCheck Then
                Dim DResult As DialogResult = MessageBox_Rhythm.Show("選択された", EnumDef.MessageBoxTextMode.DeleteSelect)
                ' Both Yes and OK count as consent, whichever buttons the DeleteSelect mode shows.
                If DResult = Windows.Forms.DialogResult.Yes OrElse DResult = Windows.Forms.DialogResult.OK Then
                    '削除するのだ。
                    dgvCustomerSelect.EndEdit()
                    For Each Row As DataGridViewRow In dgvCustomerSelect.Rows
                        If CBool(Row.Cells("Delete").Value) = True Then
                            ' Each ticked row's customer and its notes are deleted by the
                            ' CustomerID held in the hidden column.
                            TA.DeleteByCustomerID(CInt(Row.Cells("CustomerID").Value))
                            TANote.DeleteByCustomerID(Row.Cells("CustomerID").Value)
                        End If
                    Next
                    ' Reloads with the same kana filter and passes False, so an empty list after
                    ' the delete raises no message.
                    Call Customer_Search(False)
                End If


            Else
                '選択されていません。
                Throw New ApplicationException("削除するデータが選択されていません。")
            End If






        Catch ex As ApplicationException
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.Stop)

        End Try
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        ' Only closes the form; no customer is passed back to the owner.
        Me.Close()

    End Sub
End Class
