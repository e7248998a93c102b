Imports System.Linq
Imports System.Reflection
Imports ObdeVia.RhythmDB
Imports ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters
Imports Xunit

Public Class CustomerTests

    ''' <summary>Main window on a new database holding the given customers (name, kana, home, mobile, office phone).</summary>
    Private Shared Function OpenWith(ByVal ParamArray customers As String()()) As frmMain
        NewDatabase()
        Dim dt As New RhythmDBDataSet.CustomerDataTable
        For i As Integer = 0 To customers.Length - 1
            Dim dr As DataRow = dt.NewRow
            dr("CustomerNo") = i + 1
            dr("CustomerName") = customers(i)(0)
            dr("CustomerKana") = customers(i)(1)
            dr("TelNo") = customers(i)(2)
            dr("KeitaiNo") = customers(i)(3)
            dr("OfficeTelNo") = customers(i)(4)
            dt.Rows.Add(dr)
        Next
        Call New CustomerTableAdapter().Update(dt)
        Return ShowMain()
    End Function

    ''' <summary>Clicks the search dock's tab with the given caption on the strip at the window's left edge.</summary>
    Private Shared Sub FlyOut(ByVal frm As frmMain, ByVal caption As String)
        Dim strip = frm.Controls.OfType(Of Infragistics.Win.UltraWinDock.UnpinnedTabArea)().First(Function(a) a.Panes.Count > 0)
        Dim y As Integer = 4
        For Each pane In strip.Panes
            If pane.Text = caption Then Exit For
            y += TextRenderer.MeasureText(pane.Text, strip.Font).Width + 14
        Next
        Invoke(strip, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, y + 5, 0))
        Application.DoEvents()
    End Sub

    Private Shared Sub Invoke(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {e})
    End Sub

    Private Shared Function Names(ByVal dgv As DataGridView) As String
        Return String.Join(",", dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("CustomerName").Value)))
    End Function

    <Fact>
    Public Sub KanaRowsAndPhoneSearchFindAndOpenCustomers()
        Dim frm As frmMain = OpenWith({"田中", "ﾀﾅｶ", "03-1234-5678", "", ""}, {"佐藤", "ｻﾄｳ", "", "090-1111-2222", ""}, {"鈴木", "ｽｽﾞｷ", "", "", "06-9999-0000"})
        frm.utcRhythmSales.SelectedIndex = 1
        Application.DoEvents()
        FlyOut(frm, "会員検索")
        Assert.Equal({"顧客名"}, Headers(frm.dgvMemberSearch))
        Assert.True(frm.btnMemberSearch_Sa.Visible)
        frm.btnMemberSearch_Sa.PerformClick()
        Assert.Equal("佐藤,鈴木", Names(frm.dgvMemberSearch))
        frm.btnMemberSearch_VU.PerformClick()
        Assert.Equal("鈴木", Names(frm.dgvMemberSearch))
        frm.btnMemberSearch_All.PerformClick()
        Assert.Equal("佐藤,鈴木,田中", Names(frm.dgvMemberSearch))
        Invoke(frm.dgvMemberSearch, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 2))
        Assert.Equal("田中", frm.txtMemberName1.Text)

        FlyOut(frm, "電話番号検索")
        frm.txtTelSearch.Text = "0901111"
        Assert.Equal("佐藤", Names(frm.dgvTelSearch))
        Assert.Equal("09011112222", frm.dgvTelSearch.Rows(0).Cells("HitTel").Value)
        frm.txtTelSearch.Text = "999"
        Assert.Equal("鈴木", Names(frm.dgvTelSearch))
        Invoke(frm.dgvTelSearch, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.Equal("鈴木", frm.txtMemberName1.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub NewEntryIsNumberedAgedSavedAndChangesAreAskedFor()
        Dim frm As frmMain = OpenWith({"田中", "ﾀﾅｶ", "", "", ""})
        frm.utcRhythmSales.SelectedIndex = 1
        Application.DoEvents()
        frm.btnTab1NewEntry.PerformClick()
        frm.txtMemberNo1.Focus()
        Assert.Equal("2", frm.txtMemberNo1.Text)
        Dim said As New List(Of String)
        Answer(DialogResult.OK, said:=said)
        TypeIn(frm.txtMemberNo1, "1")
        frm.txtMemberName1.Focus()
        Application.DoEvents()
        Assert.Equal("入力された顧客№は既に使用されています。", said.Single())
        TypeIn(frm.txtMemberNo1, "7")
        TypeIn(frm.txtMemberName1, "山田")
        TypeIn(frm.txtMemberKana1, "ﾔﾏﾀﾞ")
        frm.cboBirthday_Year.Text = "1980"
        frm.cboBirthday_Month.Text = "4"
        frm.cboBirthday_Day.Text = "5"
        frm.cboBirthday_Day.Focus()
        frm.txtMemberName1.Focus()
        Application.DoEvents()
        Assert.Equal(CStr(Utility.CalcAge(#4/5/1980#)), Find(Of TextBox)(frm, "txtAge").Text)
        Assert.Equal("おひつじ", frm.cboHoroscope.Text)
        Answer(DialogResult.Yes, said:=said)
        frm.btnTab1Save.PerformClick()
        Assert.Equal("田中,山田", Names(frm.dgvMemberSearch))
        Assert.Equal("7", frm.txtMemberNo1.Text)

        TypeIn(frm.txtMemberName1, "山田花子")
        Answer(DialogResult.Cancel, said:=said)
        frm.utcRhythmSales.SelectedIndex = 2
        Application.DoEvents()
        Assert.Equal(1, frm.utcRhythmSales.SelectedIndex)
        Answer(DialogResult.No, said:=said)
        frm.utcRhythmSales.SelectedIndex = 2
        Application.DoEvents()
        Assert.Equal(2, frm.utcRhythmSales.SelectedIndex)
        Assert.Equal("山田", frm.txtMemberName1.Text)
        frm.utcRhythmSales.SelectedIndex = 1
        Application.DoEvents()
        TypeIn(frm.txtMemberName1, "山田花子")
        Answer(DialogResult.Cancel, said:=said)
        frm.Close()
        Application.DoEvents()
        Assert.True(frm.Visible)
        Answer(DialogResult.No, said:=said)
        frm.Close()
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub TheFreeEditionTakesThirtyCustomersAndNoMore()
        NewDatabase()
        Dim dt As New RhythmDBDataSet.CustomerDataTable
        For i As Integer = 1 To 29
            Dim dr As DataRow = dt.NewRow
            dr("CustomerNo") = i
            dr("CustomerName") = "顧客" & i
            dr("CustomerKana") = "ｺｷｬｸ"
            dt.Rows.Add(dr)
        Next
        Call New CustomerTableAdapter().Update(dt)
        Call New ControlTableAdapter().UpdateQuery("店", "OwnerName")
        Dim serial As New frmInputProductSerial()
        serial.Show()
        Application.DoEvents()
        Answer(DialogResult.OK)
        serial.btnTestUse.PerformClick()
        Application.DoEvents()
        Dim frm As frmMain = Application.OpenForms.OfType(Of frmMain)().Last()
        frm.utcRhythmSales.SelectedIndex = 1
        Application.DoEvents()
        Assert.True(frm.btnTab1NewEntry.Enabled)
        frm.btnTab1NewEntry.PerformClick()
        frm.txtMemberNo1.Focus()
        TypeIn(frm.txtMemberName1, "三十番")
        TypeIn(frm.txtMemberKana1, "ｻﾝｼﾞｭｳ")
        Answer(DialogResult.Yes)
        frm.btnTab1Save.PerformClick()
        Assert.Equal("30", frm.txtMemberNo1.Text)
        Assert.False(frm.btnTab1NewEntry.Enabled)
        frm.btnTab1NewEntry.PerformClick()
        Assert.Equal("三十番", frm.txtMemberName1.Text)
        frm.Close()
    End Sub
End Class
