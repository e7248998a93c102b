Imports System.Data.Common
Imports System.IO
Imports System.Linq
Imports ObdeVia.RhythmDB
Imports ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters
Imports Xunit

''' <summary>
''' The maintenance tab: deleting customers, import, backup and restore, postal codes, compaction.
''' </summary>
Public Class MaintenanceTests

    Private Shared Function Sql(ByVal text As String) As Object
        Dim cn As DbConnection = New ControlTableAdapter().Connection
        cn.Open()
        Try
            Dim cm As DbCommand = cn.CreateCommand()
            cm.CommandText = text
            Return cm.ExecuteScalar()
        Finally
            cn.Close()
        End Try
    End Function

    ''' <summary>Answers the next message box with the button giving result.</summary>
    Private Shared Sub Answer(ByVal result As DialogResult)
        Dim timer As New Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Dispose()
                                   f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = result.ToString()).PerformClick()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The main window as the free edition opens it: frmInputProductSerial has left an empty ProductID_DB row.</summary>
    Private Shared Function OpenFreeEdition() As frmMain
        NewDatabase()
        Sql("INSERT INTO Control (keyword) VALUES ('ProductID_DB')")
        Dim frm As New frmMain()
        frm.Show()
        Application.DoEvents()
        frm.utcRhythmSales.SelectedIndex = 6
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub DeleteIsRefusedInTheFreeEditionAndTheSelectDialogDeletesWithMemos()
        Dim frm As frmMain = OpenFreeEdition()
        Sql("INSERT INTO Customer (CustomerNo, CustomerName, CustomerKana) VALUES (1, '青木', 'ｱｵｷ')")
        Sql("INSERT INTO Customer (CustomerNo, CustomerName, CustomerKana) VALUES (2, '井上', 'ｲﾉｳｴ')")
        Sql("INSERT INTO CustomerNote (CustomerID, LineNo, NoteTitle) VALUES (1, 1, 'メモ')")

        Assert.True(ClickExpectingMessage(frm, "btnCustomerDel"))
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM Customer")))

        Dim dlg As New frmCustomerSelect()
        dlg.Show(frm)
        Application.DoEvents()
        dlg.btnSearch_Customer.PerformClick()
        Assert.Equal(2, dlg.dgvCustomerSelect.Rows.Count)
        Dim row As DataGridViewRow = dlg.dgvCustomerSelect.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("CustomerKana").Value) = "ｱｵｷ")
        row.Cells("Delete").Value = True
        Answer(DialogResult.Yes)
        dlg.btnDel.PerformClick()

        Assert.Equal(1, dlg.dgvCustomerSelect.Rows.Count)
        Assert.Equal("ｲﾉｳｴ", CStr(Sql("SELECT CustomerKana FROM Customer")))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM CustomerNote")))
        dlg.Close()
        frm.Close()
    End Sub
End Class
