Imports ObdeVia.RhythmDB
Imports System.Linq
Imports Xunit

Public Class ExtractAndSettingsTests

    <Fact>
    Public Sub OwnerDetailsAreSavedAndShownOnReopenWithNoProductID()
        Dim frm As frmMain = OpenMain(0)
        frm.txtOwnerName.Focus()
        frm.txtOwnerName.Text = "山田花子"
        frm.txtOwnerName.Modified = True
        frm.txtOwnerTel.Focus()
        frm.txtOwnerTel.Text = "03-1234-5678"
        frm.txtOwnerTel.Modified = True
        frm.txtOwnerMail.Focus()
        Application.DoEvents()
        frm.Close()

        Dim again As frmMain = ShowMain()
        Assert.Equal("山田花子", again.txtOwnerName.Text)
        Assert.Equal("03-1234-5678", again.txtOwnerTel.Text)
        Assert.Equal("", again.txtProductID.Text)
        Dim control As New RhythmDBDataSetTableAdapters.ControlTableAdapter
        Assert.Equal(0, control.GetDataByKeyword("ProductID_DB").Select("value IS NOT NULL").Length)
        again.Close()
    End Sub

    <Fact>
    Public Sub ExtractionListsTheCustomersAndMailsThemAll()
        Dim frm As frmMain = ExtractionTabOver({"CustomerName=aoki", "MailAddress1=aoki@example.jp", "OfficeAddress1=東京都", "OfficeAddress3=丸の内ビル"}, {"CustomerName=inoue", "MailAddress1=inoue@example.jp"})
        frm.chkPCMailAddress.Checked = True
        Dim csv As String = IO.Path.Combine(IO.Path.GetTempPath(), "RhythmTests", Guid.NewGuid().ToString("N") & ".csv")
        Dim office As String = Nothing
        Dim names As List(Of String) = Extract(frm, Sub(result)
                                                        office = CStr(result.dgvExtract("勤務先住所", 0).Value)
                                                        result.btnMail1AllCheck.PerformClick()
                                                        Answer(DialogResult.OK)
                                                        result.btnSendMail.PerformClick()
                                                        Dim save As New Timer With {.Interval = 30, .Enabled = True}
                                                        AddHandler save.Tick, Sub()
                                                                                  Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
                                                                                  If box Is Nothing Then Return
                                                                                  save.Dispose()
                                                                                  box.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = csv
                                                                                  Answer(DialogResult.Yes)
                                                                                  box.Controls.OfType(Of Button)().First(Function(x) x.Text = "Save").PerformClick()
                                                                              End Sub
                                                        result.btnSaveCsvFileAll.PerformClick()
                                                    End Sub)
        Assert.Equal(2, names.Count)
        ' 勤務先住所(県以外) leaves the prefecture to its own column.
        Assert.Equal("丸の内ビル", office)
        Dim handed As String = Opened()
        Assert.StartsWith("mailto:", handed)
        Assert.Contains("bcc=aoki@example.jp;inoue@example.jp;", handed)
        Assert.Contains(csv, handed)
        Assert.Contains("aoki@example.jp", IO.File.ReadAllText(csv, Text.Encoding.GetEncoding("Shift_JIS")))
        frm.Close()
    End Sub

    ''' <summary>
    ''' Adds customers, each given as Column=value items, and opens the extraction tab.
    ''' </summary>
    Private Function ExtractionTabOver(ByVal ParamArray customers As String()()) As frmMain
        NewDatabase()
        Dim table As New RhythmDBDataSet.CustomerDataTable
        For Each c As String() In customers
            Dim row As RhythmDBDataSet.CustomerRow = CType(table.NewRow, RhythmDBDataSet.CustomerRow)
            row.CustomerKana = "ｱ"
            For Each item As String In c
                row(item.Split("="c)(0)) = item.Split("="c)(1)
            Next
            table.Rows.Add(row)
        Next
        Call New RhythmDBDataSetTableAdapters.CustomerTableAdapter().Update(table)
        Return ShowMain(4)
    End Function

    ''' <summary>
    ''' Extracts and returns the names in the result grid; act runs on the result window first.
    ''' </summary>
    Private Function Extract(ByVal frm As frmMain, Optional ByVal act As Action(Of frmDataExtract) = Nothing) As List(Of String)
        Dim names As New List(Of String)
        OnShown(Of frmDataExtract)(Sub(result)
                                       For Each r As DataGridViewRow In result.dgvExtract.Rows
                                           names.Add(CStr(r.Cells("CustomerName").Value))
                                       Next
                                       If act IsNot Nothing Then act(result)
                                       result.Close()
                                   End Sub)
        frm.btnTab7Extract.PerformClick()
        Return names
    End Function

    <Fact>
    Public Sub AConditionPickedInItsDialogNarrowsTheExtractionAndTheResultCopiesAsCsv()
        Dim frm As frmMain = ExtractionTabOver({"CustomerName=青木", "Sex=1"}, {"CustomerName=井上", "Sex=2"})
        OnShown(Of frmDataExtractCondition)(Sub(pick)
                                                Find(Of Button)(pick, "btnAllCheck").PerformClick()
                                                Find(Of DataGridView)(pick, "dgvCond").Rows(0).Cells("Check").Value = False
                                                Find(Of Button)(pick, "btnEntryItem").PerformClick()
                                            End Sub)
        frm.chkCondSex.Checked = True
        Assert.Equal("女性,法人", frm.lblCondSex.Text)
        ' Opened again, the dialog shows the choice ticked.
        Dim ticked As New List(Of String)
        OnShown(Of frmDataExtractCondition)(Sub(pick)
                                                For Each r As DataGridViewRow In Find(Of DataGridView)(pick, "dgvCond").Rows
                                                    If CBool(r.Cells("Check").Value) Then ticked.Add(CStr(r.Cells("Moji").Value))
                                                Next
                                                Find(Of Button)(pick, "btnReturn").PerformClick()
                                            End Sub)
        frm.btnCondSex.PerformClick()
        Assert.Equal({"女性", "法人"}, ticked)
        Assert.Equal("女性,法人", frm.lblCondSex.Text)
        Dim copied As String = ""
        Dim names As List(Of String) = Extract(frm, Sub(result)
                                                        result.dgvExtract.SelectAll()
                                                        result.smiCsvCopy.PerformClick()
                                                        copied = Clipboard.GetText()
                                                    End Sub)
        Assert.Equal({"井上"}, names)
        Assert.Contains(",井上,", copied)
        Assert.DoesNotContain("青木", copied)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AnAgeRangeSelectsByBirthdayAndAReversedRangeIsRefused()
        Dim frm As frmMain = ExtractionTabOver({"CustomerName=青木", "Birthday=" & (Now.Year - 45) & "0101"}, {"CustomerName=井上", "Birthday=" & (Now.Year - 20) & "0101"})
        frm.chkCondAge.Checked = True
        frm.cboCondAgeFrom.SelectedItem = "40"
        frm.cboCondAgeTo.SelectedItem = "50"
        Assert.Equal({"青木"}, Extract(frm))

        frm.cboCondAgeFrom.SelectedItem = "60"
        Dim said As New List(Of String)
        Answer(DialogResult.OK, Nothing, said)
        frm.btnTab7Extract.PerformClick()
        Assert.Contains("の条件が正しくありません。", said.Single())
        frm.Close()
    End Sub

    ''' <summary>
    ''' Stores the NameSetting rows (NameDiv, NameID, NameStr) and opens the name-list tab.
    ''' </summary>
    Private Shared Function NameListTabOver(ByVal ParamArray rows As Object()()) As frmMain
        NewDatabase()
        Dim names As New RhythmDBDataSet.NameSettingDataTable
        For Each row As Object() In rows
            names.Rows.Add(row)
        Next
        Call New RhythmDBDataSetTableAdapters.NameSettingTableAdapter().Update(names)
        Return ShowMain(5)
    End Function

    ''' <summary>
    ''' Types a new name over the first row of the name list shown and saves it (answering Yes).
    ''' </summary>
    Private Shared Sub RenameFirstAndSave(ByVal frm As frmMain, ByVal name As String)
        Dim grid As DataGridView = frm.dgvNameList
        grid.Focus()
        grid.CurrentCell = grid.Rows(0).Cells("NameStr")
        grid.BeginEdit(False)
        grid.EditingControl.Text = name
        grid.NotifyCurrentCellDirty(True)
        grid.EndEdit()
        Application.DoEvents()
        grid.CurrentCell = grid.Rows(1).Cells("NameStr")
        frm.btnMasterSave.Focus()
        SaveNames(frm)
    End Sub

    ''' <summary>
    ''' Saves the name list shown, answering Yes.
    ''' </summary>
    Private Shared Sub SaveNames(ByVal frm As frmMain)
        Answer(DialogResult.Yes)
        frm.btnMasterSave.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The names a pick list offers.
    ''' </summary>
    Private Shared Function Offered(ByVal cbo As ComboBox) As String()
        Return cbo.Items.Cast(Of Object)().Select(Function(x) cbo.GetItemText(x)).ToArray()
    End Function

    <Fact>
    Public Sub NamesEditedAddedAndDeletedInTheOccupationListAreSavedAndOffered()
        Dim frm As frmMain = NameListTabOver({1, 1, "自営業"}, {1, 2, "学生"})
        frm.btnSelectOccupation.PerformClick()
        RenameFirstAndSave(frm, "会社員")

        Dim names As New RhythmDBDataSet.NameSettingDataTable
        Call New RhythmDBDataSetTableAdapters.NameSettingTableAdapter().FillByNameDiv(names, 1)
        Assert.Equal(2, names.Rows.Count)
        Assert.Equal("会社員", names.Rows(0)("NameStr"))
        Assert.Contains("会社員", Offered(frm.cboOccupation))

        ' A name typed into the new row, then one ticked 削除, each saved and the list switched.
        TypeNewName(frm.dgvNameList, "主婦")
        SaveNames(frm)
        frm.btnSelectMedia.PerformClick()
        frm.btnSelectOccupation.PerformClick()
        frm.dgvNameList.Rows(1).Cells("Delete").Value = True
        SaveNames(frm)
        frm.btnSelectMedia.PerformClick()
        frm.btnSelectOccupation.PerformClick()
        Assert.Equal({"会社員", "主婦", ""}, GridNames(frm.dgvNameList))
        Call New RhythmDBDataSetTableAdapters.NameSettingTableAdapter().FillByNameDiv(names, 1)
        Assert.Equal({"1 1 会社員", "1 3 主婦"}, names.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", r.ItemArray)))
        Assert.Equal({"", "会社員", "主婦"}, Offered(frm.cboOccupation))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TheConditionListTakesNoMoreThanTenNames()
        Dim frm As frmMain = NameListTabOver(Enumerable.Range(1, 9).Select(Function(i) New Object() {3, i, "状況" & i}).ToArray())
        frm.btnSelectCondition.PerformClick()
        TypeNewName(frm.dgvNameList, "状況10")
        Assert.Equal(-1, frm.dgvNameList.NewRowIndex)
        SaveNames(frm)
        Dim names As New RhythmDBDataSet.NameSettingDataTable
        Call New RhythmDBDataSetTableAdapters.NameSettingTableAdapter().FillByNameDiv(names, 3)
        Assert.Equal("状況10", names.Rows(9)("NameStr"))
        ' Shown again, the full list offers no new row.
        frm.btnSelectMedia.PerformClick()
        frm.btnSelectCondition.PerformClick()
        Assert.Equal(10, frm.dgvNameList.RowCount)
        Assert.Equal(-1, frm.dgvNameList.NewRowIndex)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AQuestionnaireItemAndItsAnswersAreRenamedAddedDeletedAndOffered()
        Dim frm As frmMain = NameListTabOver({20, 1, "趣味"}, {20, 2, "職歴"}, {21, 1, "釣り"}, {21, 2, "登山"})
        frm.btnSelectEnqueteItem.PerformClick()
        RenameFirstAndSave(frm, "休日")
        frm.btnSelectEnqueteDetail.PerformClick()
        frm.cboItemSelect.SelectedIndex = 0
        Assert.Equal("休日", frm.cboItemSelect.Text)
        RenameFirstAndSave(frm, "読書")

        Dim names As New RhythmDBDataSet.NameSettingDataTable
        Call New RhythmDBDataSetTableAdapters.NameSettingTableAdapter().FillByNameDiv(names, 21)
        Assert.Equal("読書", names.Rows(0)("NameStr"))
        Assert.Equal("休日", frm.lblTitle_Unquete1.Text)
        Assert.Contains("読書", Offered(frm.cboUnquete1))

        ' An answer typed into the new row and one ticked 削除 are saved together.
        TypeNewName(frm.dgvNameList, "囲碁")
        frm.dgvNameList.Rows(1).Cells("Delete").Value = True
        SaveNames(frm)
        frm.cboItemSelect.SelectedIndex = 1
        frm.cboItemSelect.SelectedIndex = 0
        Assert.Equal({"読書", "囲碁", ""}, GridNames(frm.dgvNameList))
        Assert.Equal({"", "読書", "囲碁"}, Offered(frm.cboUnquete1))
        frm.Close()
    End Sub

    <Fact>
    Public Sub TheHelpFileGoesToTheDesktopOpener()
        Dim frm As frmMain = OpenMain(6)
        frm.cmdHelp.PerformClick()
        Assert.EndsWith("/RhythmDBHelp.chm", Opened().Trim())
        frm.Close()
    End Sub
End Class
