Imports ObdeVia.Rhythm.Shared

''' <summary>
''' 共有ライブラリの機能のうち本体が呼ばないもの(Proログインとパスワード設定、時刻コンボ、
''' 画面の中央表示、マシン情報、基本レポート)を画面で試すための例
''' </summary>
Public Class SharedExample
    Inherits Form

    Private ReadOnly m_tblAccount As New DataTable
    Private ReadOnly m_lblStatus As New Label With {.AutoSize = True, .Location = New Point(12, 170)}
    Private WithEvents m_cboTime As New TimeComboBox With {.Location = New Point(12, 130)}

    Public Sub New()
        Me.Text = "ObdeViaRhythmShared の例"
        Me.ClientSize = New Size(420, 210)
        m_tblAccount.Columns.Add("AccountID", GetType(Integer))
        m_tblAccount.Columns.Add("UserName", GetType(String))
        m_tblAccount.Columns.Add("Password", GetType(String))
        m_tblAccount.Rows.Add(1, "管理者", DBNull.Value)
        m_tblAccount.Rows.Add(2, "スタッフ", DBNull.Value)

        AddButton("Proログイン", 0, AddressOf Login)
        AddButton("マシン情報", 1, AddressOf ShowMachineFacts)
        AddButton("基本レポート", 2, AddressOf ShowReport)
        m_cboTime.ComboTimeSpan = TimeComboBox.TimeSpan_Enum.FifteenMinute
        Me.Controls.AddRange(New Control() {m_cboTime, m_lblStatus})
        FormDisplaySetting.FormDispCenter(Me)
    End Sub

    Private Sub AddButton(ByVal text As String, ByVal index As Integer, ByVal handler As EventHandler)
        Dim btn As New Button With {.Text = text, .Location = New Point(12 + index * 130, 12), .Size = New Size(120, 30)}
        AddHandler btn.Click, handler
        Me.Controls.Add(btn)
    End Sub

    ''' <summary>
    ''' パスワード未登録のアカウントは空のままログインするとパスワード設定に進む
    ''' </summary>
    Private Sub Login(ByVal sender As Object, ByVal e As EventArgs)
        Dim auth As New ProAuthentication()
        Dim rtn As DialogResult = New frmProPasswordAuth(EnumDef.ProductName.RhythmDBPro, auth, m_tblAccount, 1).ShowDialog(Me)
        If rtn = DialogResult.Abort AndAlso New frmProPasswordSetting(EnumDef.ProductName.RhythmDBPro, auth).ShowDialog(Me) = DialogResult.OK Then
            m_tblAccount.Select("AccountID=" & auth.AccountID)(0)("Password") = auth.PasswdHash
            m_lblStatus.Text = "アカウント " & auth.AccountID & " のパスワードを設定しました。"
        ElseIf rtn = DialogResult.OK Then
            m_lblStatus.Text = "アカウント " & auth.AccountID & " でログインしました。"
        End If
    End Sub

    Private Sub ShowMachineFacts(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As New Form With {.Owner = Me, .Size = New Size(460, 200)}
        frm.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = _
            "ホスト名: " & ProductIdAndActivation.LocalHostName & vbCrLf & _
            "IPアドレス: " & ProductIdAndActivation.LocalIPAddress & vbCrLf & _
            "PCモデル: " & ProductIdAndActivation.HardwareInfo_PCModel & vbCrLf & _
            "製品番号: " & New ProductIdAndActivation().HardwareInfo_PCIdentifyingNumber & vbCrLf & _
            "OSシリアル: " & ProductIdAndActivation.HardwareInfo_OSSerialNumber & vbCrLf & _
            "ハードウェア情報ハッシュ: " & ProductIdAndActivation.GetHardwareInfoHash()})
        FormDisplaySetting.SubFormDispInit(frm, "マシン情報", EnumDef.ProductName.RhythmDB)
        frm.Show()
    End Sub

    Private Sub ShowReport(ByVal sender As Object, ByVal e As EventArgs)
        Dim rpt As New BaseReport
        rpt.txtHeadTitle.Text = "基本レポート"
        rpt.txtHeadDate.Text = Date.Today.ToString("yyyy/MM/dd")
        rpt.txtHeadCompanyName.Text = "時刻 " & m_cboTime.Value.ToString("H:mm")
        rpt.Run()
        Dim frm As New Form With {.Text = "基本レポート", .Size = New Size(900, 700)}
        frm.Controls.Add(New DataDynamics.ActiveReports.Viewer.Viewer With {.Dock = DockStyle.Fill, .Document = rpt.Document})
        frm.Show()
    End Sub

    Private Sub m_cboTime_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles m_cboTime.ValueChanged
        m_lblStatus.Text = "時刻: " & m_cboTime.Value.ToString("H:mm")
    End Sub

    <STAThread()>
    Shared Sub Main()
        Application.Run(New SharedExample())
    End Sub
End Class
