Imports System.Data.Common
Imports System.Linq
Imports ObdeVia.Rhythm.Shared
Imports ObdeVia.RhythmDB
Imports ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters
Imports Xunit

Public Class StartTests

    Private Shared Function Stored(ByVal keyword As String) As Object
        Return New ControlTableAdapter().GetDataByKeyword(keyword).Rows(0)("value")
    End Function

    ''' <summary>The stored names of the lists as "NameDiv NameID NameStr".</summary>
    Private Shared Function Names(ByVal ParamArray nameDivs As Byte()) As String()
        Dim dt As New RhythmDBDataSet.NameSettingDataTable
        Dim adp As New NameSettingTableAdapter() With {.ClearBeforeFill = False}
        For Each nameDiv As Byte In nameDivs
            adp.FillByNameDiv(dt, nameDiv)
        Next
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    <Fact>
    Public Sub WrongProductIdRefusedThenFreeEditionOwnerWizardAndMainWindow()
        NewDatabase()
        Using cn As DbConnection = New ZipCodeTableAdapter().Connection, cmd As DbCommand = cn.CreateCommand()
            cn.Open()
            cmd.CommandText = "INSERT INTO ZipCode VALUES ('1000001', '東京都', '千代田区', '千代田')"
            cmd.ExecuteNonQuery()
        End Using

        Dim frm As New frmInputProductSerial()
        ' The start form takes over the process's exception handling; give it back to the test run.
        RemoveHandler Application.ThreadException, AddressOf frmInputProductSerial.Application_ThreadException
        RemoveHandler AppDomain.CurrentDomain.UnhandledException, AddressOf frmInputProductSerial.Application_UnhandledException
        frm.Show()
        Application.DoEvents()
        For Each name In {"txtSerialPart1", "txtSerialPart2", "txtSerialPart3", "txtSerialPart4", "txtSerialPart5"}
            Find(Of TextBox)(frm, name).Text = "AAAAA"
        Next
        Assert.True(ClickExpectingMessage(frm, "cmdOK"))
        Assert.True(frm.Visible)
        Assert.Equal(DBNull.Value, Stored("ProductID_DB"))
        Find(Of TextBox)(frm, "txtSerialPart5").Text = ""

        OnShown(Of Form)(Sub(box) box.DialogResult = DialogResult.OK, frm)
        Find(Of Button)(frm, "btnTestUse").PerformClick()
        Application.DoEvents()
        Assert.NotEqual(DBNull.Value, Stored("InstallDate_DB"))
        Dim wiz As frmRegOwnerInfo = Application.OpenForms.OfType(Of frmRegOwnerInfo)().Single()

        wiz.txtOwnerName.Text = "山田太郎"
        wiz.txtOwnerName.Modified = True
        Dim zip As TextBox = Find(Of TextBox)(wiz, "txtOwnerZipCode")
        zip.Text = "100-0001"
        zip.Modified = True
        wiz.btnSearch_OwnerZipCode.PerformClick()
        Assert.Equal("千代田区千代田", wiz.txtOwnerAddress2.Text)
        wiz.cmdNext.PerformClick()

        ' Each page's list: a name typed into the new row is stored, a new row left blank is not,
        ' going back shows the stored names and a new row, and a name ticked 削除 is deleted.
        TypeNewName(wiz.dgvNameList, "会社員")
        ' 進む is clicked while the name is being typed; a click on the next list still focuses it.
        wiz.dgvNameList.EditingControl.Focus()
        wiz.cmdNext.Select()
        wiz.cmdNext.PerformClick()
        wiz.dgvNameList.Select()
        Assert.True(wiz.dgvNameList.Focused)
        TypeNewName(wiz.dgvNameList, "")
        wiz.cmdBack.PerformClick()
        Assert.Equal({"会社員", ""}, GridNames(wiz.dgvNameList))
        TypeNewName(wiz.dgvNameList, "自営業")
        wiz.dgvNameList.Rows(0).Cells("Delete").Value = True
        wiz.cmdNext.PerformClick()
        TypeNewName(wiz.dgvNameList, "チラシ")
        wiz.cmdNext.PerformClick()
        TypeNewName(wiz.dgvNameList, "好きな色")
        wiz.cmdNext.PerformClick()
        wiz.cboItemSelect.SelectedIndex = 0
        TypeNewName(wiz.dgvNameList, "赤")
        wiz.cmdNext.PerformClick()
        TypeNewName(wiz.dgvNameList, "常連")
        OnShown(Of Form)(Sub(box) box.Close(), wiz)
        wiz.cmdNext.PerformClick()
        Application.DoEvents()

        Assert.Equal("山田太郎", Stored("OwnerName"))
        Assert.Equal("100-0001", Stored("OwnerZipCode"))
        Assert.Equal("東京都", Stored("OwnerAddress1"))
        Assert.Equal("千代田区千代田", Stored("OwnerAddress2"))
        Assert.Equal({"1 2 自営業", "2 1 チラシ", "20 1 好きな色", "21 1 赤", "3 1 常連"}, Names(1, 2, 20, 21, 3))
        Dim main As frmMain = Application.OpenForms.OfType(Of frmMain)().Single()
        Assert.True(main.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub PasswordSetOnOwnerTabIsAskedAtNextStartAndDeletedAfterSecretAnswer()
        Dim frm As frmMain = OpenMain(0)
        SetPasswordWhenAsked("secret123", "tama")
        frm.btnPasswdSetting.PerformClick()
        frm.Close()
        Dim hash As Object = Stored("Password")
        Assert.Equal(Md5("secret123"), hash)

        Dim refused As Boolean
        OnShown(Of frmPasswordAuth)(Sub(f)
                                       Find(Of TextBox)(f, "txtPasswd").Text = "wrong"
                                       refused = ClickExpectingMessage(f, "btnOK") AndAlso f.Visible
                                       Find(Of TextBox)(f, "txtPasswd").Text = "secret123"
                                       Find(Of Button)(f, "btnOK").PerformClick()
                                   End Sub)
        frm = New frmMain()
        frm.Show()
        Application.DoEvents()
        Assert.True(refused)
        Assert.True(frm.Visible)
        frm.Close()
        Assert.Equal(hash, Stored("Password"))

        OnShown(Of frmPasswordAuth)(Sub(f)
                                       Find(Of TextBox)(f, "txtAnswer").Text = "tama"
                                       Find(Of Button)(f, "btnDelete").PerformClick()
                                   End Sub)
        frm = New frmMain()
        frm.Show()
        Application.DoEvents()
        Assert.True(frm.Visible)
        frm.Close()
        Assert.Equal({"", "", ""}, {Stored("Password"), Stored("SecQuestion"), Stored("SecAnswer")})
    End Sub
End Class
