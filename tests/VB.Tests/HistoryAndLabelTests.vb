Imports System.Linq
Imports ObdeVia.RhythmDB
Imports Xunit

Public Class HistoryAndLabelTests

    ''' <summary>Registers a new customer on the basic-data tab, as a user would.</summary>
    Private Shared Sub SaveCustomer(ByVal frm As frmMain, ByVal name As String, ByVal kana As String, Optional ByVal no As String = "1", Optional ByVal fill As Action = Nothing)
        frm.utcRhythmSales.SelectedIndex = 1
        Application.DoEvents()
        frm.btnTab1NewEntry.PerformClick()
        TypeIn(frm.txtMemberName1, name)
        TypeIn(frm.txtMemberKana1, kana)
        TypeIn(frm.txtMemberNo1, no)
        If fill IsNot Nothing Then fill()
        Answer(DialogResult.Yes)
        frm.btnTab1Save.PerformClick()
    End Sub

    ''' <summary>Fills the memo dialog when it appears and presses 登録.</summary>
    Private Shared Sub EnterMemo(ByVal day As Date, ByVal subject As String, ByVal detail As String, Optional ByVal file As String = Nothing)
        OnShown(Of frmHistoryMemo)(Sub(f)
                                       f.udtHistoryDate.Value = day
                                       f.txtSubject.Text = subject
                                       f.txtBody.Text = detail
                                       If file IsNot Nothing Then f.FilePath = file
                                       f.txtSubject.Modified = True
                                       f.btnEntryItem.PerformClick()
                                   End Sub)
    End Sub

    Private Shared Function NoteTitles(ByVal frm As frmMain) As String()
        Return frm.dgvMemberNote.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("NoteTitle").Value)).ToArray()
    End Function

    <Fact>
    Public Sub HistoryMemosAreAddedEditedOpenedMailedSavedDeletedAndPrinted()
        Dim frm As frmMain = OpenMain()
        SaveCustomer(frm, "山田太郎", "ﾔﾏﾀﾞﾀﾛｳ")
        frm.utcRhythmSales.SelectedIndex = 3
        Application.DoEvents()

        ' Two memos: one with a linked file, a few days back, and one today.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "RhythmTests", Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllText(file, "x")
        Dim earlier As Date = Date.Today.AddDays(-3)
        EnterMemo(earlier, "初回来店", "カット" & vbLf & "ブロー", file)
        frm.btnInputHistoryMemo.PerformClick()
        EnterMemo(Date.Today, "電話", "予約")
        frm.btnInputHistoryMemo.PerformClick()
        Assert.Equal({"初回来店", "電話"}, NoteTitles(frm))
        Assert.Equal({"削除", "日付", "件  名"}, Headers(frm.dgvMemberNote))
        Assert.Equal(Infragistics.Win.DefaultableBoolean.True, frm.uclRhythmSales1.GetDayLook(earlier, False).Appearance.FontData.Bold)
        Assert.Equal(Drawing.Color.Red, frm.uclRhythmSales1.GetDayLook(Date.Today, False).Appearance.ForeColor)

        ' Save; the memos are in the database.
        Answer(DialogResult.Yes)
        frm.btnTab4Save.PerformClick()
        Dim notes As New RhythmDBDataSet.CustomerNoteDataTable
        Dim adp As New RhythmDBDataSetTableAdapters.CustomerNoteTableAdapter
        Dim id As Integer = CInt(frm.dgvMemberNote.Rows(0).Cells("CustomerID").Value)
        adp.FillByCustomerID(notes, id)
        Assert.Equal({"初回来店", "電話"}, notes.Select("", "LineNo").Select(Function(r) CStr(r("NoteTitle"))).ToArray())

        ' Edit the first stored memo from the context menu and save the edit.
        frm.dgvMemberNote.CurrentCell = frm.dgvMemberNote.Rows(0).Cells("NoteTitle")
        OnShown(Of frmHistoryMemo)(Sub(f)
                                       f.txtSubject.Text = "カット&カラー"
                                       f.txtSubject.Modified = True
                                       f.btnEntryItem.PerformClick()
                                   End Sub)
        frm.cnsMemberNoteModify.PerformClick()
        Assert.Equal({"カット&カラー", "電話"}, NoteTitles(frm))
        Assert.Equal({"削除", "日付", "件  名"}, Headers(frm.dgvMemberNote))
        Answer(DialogResult.Yes)
        frm.btnTab4Save.PerformClick()
        adp.FillByCustomerID(notes, id)
        Assert.Equal({"カット&カラー", "電話"}, notes.Select("", "LineNo").Select(Function(r) CStr(r("NoteTitle"))).ToArray())

        ' A click on the earlier day in the calendar selects its memo; its file goes to the desktop.
        Dim cal As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti = Find(Of Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti)(frm, "umvmRecordCalender")
        Dim cell As Drawing.Point = (From x In Enumerable.Range(0, cal.Width) From y In Enumerable.Range(0, cal.Height)
                             Let d = cal.GetDayFromPoint(New Drawing.Point(x, y)) Where d IsNot Nothing AndAlso d.Date = earlier
                             Select New Drawing.Point(x, y)).First()
        cal.GetDayFromPoint(cell).Activated = True
        Assert.Equal("カット&カラー", CStr(frm.dgvMemberNote.SelectedRows(0).Cells("NoteTitle").Value))
        Assert.Equal("カット" & vbLf & "ブロー", frm.txtMemberNoteDetails.Text)
        Dim clicked = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        clicked.Invoke(frm.lnkMemoFilePath, {New LinkLabelLinkClickedEventArgs(frm.lnkMemoFilePath.Links(0))})
        Assert.Equal(file, Opened().Trim())

        ' Mail the memo.
        frm.btnMemoMail.PerformClick()
        Dim mail As String = Opened()
        Assert.StartsWith("mailto:?subject=山田太郎 様のメモ&body=日付: " & earlier.ToString("yyyy/MM/dd"), mail)
        ' The & of the title is encoded, so the body goes on past it.
        Assert.Contains("カット%26カラー%0D%0A%0D%0Aカット%0D%0Aブロー", mail)

        ' Print the memos: the report viewer under MDIParent shows their texts.
        frm.btnMemoReport.PerformClick()
        Application.DoEvents()
        Dim print As frmPrintMemo = Application.OpenForms.OfType(Of frmPrintMemo)().First()
        print.btnPrint.PerformClick()
        Application.DoEvents()
        Dim report As frmReport = Application.OpenForms.OfType(Of frmReport)().First()
        Assert.Equal("MDIParent", report.MdiParent.Name)
        Dim texts As String() = report.Viewer.Document.Pages.SelectMany(Function(p) p.Items).Select(Function(i) i.Text).ToArray()
        Assert.Contains("カット&カラー", texts)
        Assert.Contains("カット" & vbLf & "ブロー", texts)
        Assert.Contains(earlier.ToString("yyyy/MM/dd"), texts)
        report.MdiParent.Close()

        ' Delete the first memo and save.
        frm.dgvMemberNote.Rows(0).Cells("Delete").Value = True
        Answer(DialogResult.Yes)
        frm.btnTab4Save.PerformClick()
        adp.FillByCustomerID(notes, id)
        Assert.Equal({"電話"}, notes.Select().Select(Function(r) CStr(r("NoteTitle"))).ToArray())
        frm.Close()
    End Sub

    <Fact>
    Public Sub AddressLabelsPrintTheExtractedCustomersAtHomeOrOffice()
        Dim frm As frmMain = OpenMain()
        ' Three customers: labels to home, to office, and none.
        Dim sendTo = Sub(index As Integer)
                         frm.utcRhythmSales.SelectedIndex = 2
                         Application.DoEvents()
                         frm.cboAddressLabel.SelectedIndex = index
                         Answer(DialogResult.Yes)
                         frm.btnTab2Save.PerformClick()
                     End Sub
        SaveCustomer(frm, "山田太郎", "ﾔﾏﾀﾞﾀﾛｳ", "1", Sub()
                                                       TypeIn(frm.txtZipCode, "123-4567")
                                                       frm.cboAddress1.Text = "東京都"
                                                       TypeIn(frm.txtAddress2, "千代田区")
                                                       TypeIn(frm.txtAddress3, "1-1")
                                                   End Sub)
        sendTo(2)
        SaveCustomer(frm, "鈴木花子", "ｽｽﾞｷﾊﾅｺ", "2", Sub()
                                                       TypeIn(frm.txtZipCode, "111-1111")
                                                       TypeIn(frm.txtOfficeName, "鈴木商事")
                                                       TypeIn(frm.txtOfficeZipCode, "765-4321")
                                                       frm.cboOfficeAddress1.Text = "大阪府"
                                                       TypeIn(Find(Of TextBox)(frm, "txtOfficeAddress2"), "北区")
                                                       TypeIn(frm.txtOfficeAddress3, "2-2")
                                                   End Sub)
        sendTo(3)
        SaveCustomer(frm, "佐藤一郎", "ｻﾄｳｲﾁﾛｳ", "3")
        sendTo(1)

        frm.utcRhythmSales.SelectedIndex = 4
        Application.DoEvents()
        frm.btnPrintLabel.PerformClick()
        Application.DoEvents()
        Dim report As frmReport = Application.OpenForms.OfType(Of frmReport)().First()
        Assert.Equal("MDIParent", report.MdiParent.Name)
        Dim texts As String() = report.Viewer.Document.Pages.SelectMany(Function(p) p.Items).Select(Function(i) i.Text).ToArray()
        Assert.Contains("山田太郎 様", texts)
        Assert.Contains("１２３－４５６７", texts)
        Assert.Contains("東京都千代田区1-1", texts)
        Assert.Contains("鈴木花子 様", texts)
        Assert.Contains("７６５－４３２１", texts)
        Assert.Contains("大阪府北区2-2", texts)
        Assert.Contains("鈴木商事", texts)
        Assert.DoesNotContain("１１１－１１１１", texts)
        Assert.DoesNotContain("佐藤一郎 様", texts)
        report.MdiParent.Close()
        frm.Close()
    End Sub
End Class
