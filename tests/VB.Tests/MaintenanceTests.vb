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

    ''' <summary>Picks file in the next file dialog and clicks its Open/Save button.</summary>
    Private Shared Sub ChooseFile(ByVal file As String, Optional ByVal after As Action = Nothing)
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim timer As New Timer With {.Interval = 30}
        AddHandler timer.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = "DialogForm" AndAlso x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Dispose()
                                   Dim dlg As Object = f.GetType().GetField("owner", flags).GetValue(f)
                                   CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dlg), ComboBox).Text = file
                                   CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dlg), Button).PerformClick()
                                   If after IsNot Nothing Then after()
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The main window as the free edition opens it: frmInputProductSerial has left an empty ProductID_DB row.</summary>
    Private Shared Function OpenFreeEdition() As frmMain
        NewDatabase()
        Sql("INSERT INTO Control (keyword) VALUES ('ProductID_DB')")
        Return ShowMain(6)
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

    <Fact>
    Public Sub ImportIsRefusedInTheFreeEditionAndTheImportDialogReadsChecksNumbersAndInsertsTheSample()
        Dim frm As frmMain = OpenFreeEdition()
        Sql("INSERT INTO Customer (CustomerNo, CustomerName, CustomerKana) VALUES (1, '青木', 'ｱｵｷ')")
        Assert.True(ClickExpectingMessage(frm, "btnDataImport"))

        Dim dlg As New frmDataImport()
        dlg.Show(frm)
        Application.DoEvents()
        ChooseFile(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Layout.csv"))
        dlg.btnReadCsvFile.PerformClick()
        Assert.Equal(1, dlg.dgvDataImport.Rows.Count)
        Dim row As DataGridViewRow = dlg.dgvDataImport.Rows(0)
        Assert.Equal("山田 太郎", CStr(row.Cells("顧客氏名").Value))
        Assert.Equal("入力された顧客№は既に使用されています。", row.Cells("顧客No").ErrorText)
        Assert.Equal("", row.Cells("住所(県)").ErrorText)

        dlg.btnClearCustomerNo.PerformClick()
        dlg.btnAutoNumber.PerformClick()
        Assert.Equal("2", CStr(row.Cells("顧客No").Value))
        Assert.Equal("", row.Cells("顧客No").ErrorText)
        dlg.btnImport.PerformClick()

        Assert.Equal("インポート成功", CStr(row.Cells("Result").Value))
        Assert.Equal("ﾔﾏﾀﾞ ﾀﾛｳ", CStr(Sql("SELECT CustomerKana FROM Customer WHERE CustomerNo = 2")))
        Assert.Equal("東京都", CStr(Sql("SELECT Address1 FROM Customer WHERE CustomerNo = 2")))
        Assert.Equal("19800402", CStr(Sql("SELECT Birthday FROM Customer WHERE CustomerNo = 2")))
        dlg.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub BackupToAZipAndRestoreBringsBackTheDataAsItWas()
        Dim frm As frmMain = OpenMain(6)
        Sql("INSERT INTO Customer (CustomerNo, CustomerName, CustomerKana) VALUES (1, '青木', 'ｱｵｷ')")
        Dim zip As String = Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(DataPath.GetDataDirPath().TrimEnd("/"c))), "backup.zip")

        ChooseFile(zip)
        Answer(DialogResult.OK)
        frm.btnDataBackup.PerformClick()
        Assert.True(File.Exists(zip))

        Sql("UPDATE Customer SET CustomerName = '変更後'")
        Answer(DialogResult.Yes, Sub() ChooseFile(zip, Sub() Answer(DialogResult.OK)))
        frm.btnDataRestore.PerformClick()

        Assert.Equal("青木", CStr(Sql("SELECT CustomerName FROM Customer")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub PostalCodeUpdateReplacesTheTableAndCancelKeepsTheOldRows()
        Dim frm As frmMain = OpenMain(6)
        Dim csv As String = Path.Combine(Path.GetDirectoryName(Path.GetDirectoryName(DataPath.GetDataDirPath().TrimEnd("/"c))), "KEN_ALL.CSV")
        Using w As New StreamWriter(csv, False, Text.Encoding.GetEncoding("Shift_JIS"))
            For i As Integer = 0 To 99999
                w.WriteLine("01101,""060  "",""{0:0000000}"",""ﾎｯｶｲﾄﾞｳ"",""ｻｯﾎﾟﾛｼﾁｭｳｵｳｸ"",""ｲｶﾆｹｲｻｲｶﾞﾅｲﾊﾞｱｲ"",""北海道"",""札幌市中央区"",""町{0}"",0,0,0,0,0,0", i)
            Next
        End Using

        ChooseFile(csv)
        Answer(DialogResult.OK)
        frm.btnZipCodeUpdate.PerformClick()
        Assert.Equal(100000L, CLng(Sql("SELECT COUNT(*) FROM ZipCode")))
        Assert.Equal("北海道札幌市中央区町42", CStr(Sql("SELECT PrefName || CityName || TownName FROM ZipCode WHERE ZipCode = '0000042'")))

        Sql("DELETE FROM ZipCode WHERE ZipCode <> '0000042'")
        ChooseFile(csv)
        OnShown(Of frmProgressBar)(Sub(f) f.btnCancel.PerformClick())
        Answer(DialogResult.OK)
        frm.btnZipCodeUpdate.PerformClick()
        Assert.Equal("町42", CStr(Sql("SELECT group_concat(TownName) FROM ZipCode")))
        frm.Close()
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindow31DaysAfterTheLastCompactionCompactsAndDatesItToday()
        Dim frm As frmMain = OpenMain()
        Sql("INSERT INTO Customer (CustomerNo, CustomerName, CustomerKana) VALUES (1, '青木', 'ｱｵｷ')")
        Sql("INSERT INTO Control (keyword, [value]) VALUES ('LastCompactDate', '" & Utility.DateToStr8(Today.AddDays(-31)) & "')")

        Answer(DialogResult.OK)
        frm.Close()

        Assert.Equal(Utility.DateToStr8(Today), CStr(Sql("SELECT [value] FROM Control WHERE keyword = 'LastCompactDate'")))
        Assert.Equal("青木", CStr(Sql("SELECT CustomerName FROM Customer")))
        Assert.False(File.Exists(DataPath.GetDataBaseFilePath() & ".tmp"))
    End Sub
End Class
