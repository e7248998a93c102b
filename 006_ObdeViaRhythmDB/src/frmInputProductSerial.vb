' Collects a 25-character product ID in five text boxes, checks it, and records licensing state as
' keyword rows in the Control table. On load it reads machine identifiers from WMI into fields and
' makes sure five keyword rows exist. It then opens the main form if the stored activation value
' matches a hash of the OS serial. If an install date and product ID are already stored, it opens
' the activation form instead; otherwise it asks for input. OK stores the ID, an encrypted install
' date and a five-character claim key built from the WMI values and the ID, then hands over to the
' activation form. The free-use button records the install date and boot count instead, and the
' constructor hooks process-wide exception handlers.
Imports ObdeVia.Rhythm.Shared

Public Class frmInputProductSerial

    '---------------------------------------------------------------------------
    ' メンバー変数の定義
    '---------------------------------------------------------------------------
    Dim strPCModel As String = ""               'ＰＣモデル
    ''' <summary>
    ''' Load fills these three from WMI and OK joins them into the claim key; if a WMI class returns
    ''' no instance the value stays empty, and with several instances the last one read is kept.
    ''' </summary>
    Dim strIdentifyingNumber As String = ""     'PCシリアル番号
    Dim strSerialNumber As String = ""          'OSのプロダクトID
    Dim m_dtControl As New RhythmDBDataSet.ControlDataTable

    '---------------------------------------------------------------------------
    ' Formイベント
    '---------------------------------------------------------------------------
#Region "Formイベント"

#Region "キャンセルボタンクリック"
    ''' <summary>
    ''' Closing here writes no product ID, though the keyword rows Load inserted remain in the
    ''' database.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub
#End Region

#Region "OKボタンクリック"
    ''' <summary>
    ''' Joins the five boxes into one ID, checks it, then writes three keyword values in order:
    ''' install date if still allowed, product ID, and claim key.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            'プロダクトＩＤＤｅｃｏｄｅ
            Dim productIdString As New System.Text.StringBuilder()

            ' The parts are joined with no separator in box order; TextChanged only enables OK
            ' when the five lengths total 25.
            productIdString.Append(Me.txtSerialPart1.Text).Append(Me.txtSerialPart2.Text). _
                Append(Me.txtSerialPart3.Text).Append(Me.txtSerialPart4.Text). _
                Append(Me.txtSerialPart5.Text)
            ' The text is uppercased before Base32 decoding, so lowercase input decodes the same.
            ' Only ApplicationException is caught below, so any other exception from decoding
            ' propagates out of this handler.
            Dim bytProductId() As Byte = DirectCast(Encoding_Rhythm.Base32Decode(productIdString.ToString.ToUpper), Byte())

            Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()

            ' A failed check throws an ApplicationException, so a bad ID reaches the same Catch
            ' and Stop message as other input errors.
            If (ObdeVia.Rhythm.Shared.ProductIdAndActivation.ProductIdAuth(EnumDef.ProductName.RhythmDB, bytProductId, 99999)) Then

                ' プロダクトＩＤ入力日付をデータベースに保存
                Dim adp As New RhythmDBDataSetTableAdapters.ControlTableAdapter

                ' 暗号文を取得する
                Dim date_value As Date = DateTime.Now
                ' The current date is formatted as eight digits (year, month, day) before
                ' encryption, so only the day is kept, not the time.
                Dim ProductID_install As Byte() = Rhythm.Shared.Encoding_Rhythm.Encrypt(date_value.ToString("yyyyMMdd"), "CHANGEME")
                ' DBNull converts to an empty string here, so a null Activation_DB value also
                ' counts as empty. Rows(0) relies on Load having inserted the Activation_DB row.
                If String.IsNullOrEmpty(adp.GetDataByKeyword("Activation_DB").Rows(0).Item("Value").ToString()) Then
                    ' Encrypted bytes are stored as Base64 text, the same form the free-use button
                    ' writes.
                    adp.UpdateQuery(Convert.ToBase64String(ProductID_install), "InstallDate_DB")
                End If

                ' The joined text is stored as typed, not uppercased, unlike the string that was
                ' decoded and checked.
                adp.UpdateQuery(productIdString.ToString(), "ProductID_DB")

                ' アクティベーション解除キーを隠蔽化
                Dim actElement As New System.Text.StringBuilder()
                ' Order is model, identifying number, OS serial, then the product ID; appending
                ' the StringBuilder appends its current text.
                actElement.Append(strPCModel).Append(strIdentifyingNumber).Append(strSerialNumber).Append(productIdString)

                Dim strActElement As String
                strActElement = actElement.ToString()
                ' The hashed, Base32-encoded text is then cut down: Mid is 1-based and takes
                ' characters 1, 6, 11, 16 and 21. For example, "ABCDEFGHIJKLMNOPQRSTUVWXYZ" gives
                ' "AFKPU". Positions past the end add nothing.
                strActElement = Encoding_Rhythm.MD5HashAndBase32Encode(strActElement, "")
                ' 先頭から５文字おきに５文字を抽出
                strActElement = Mid(strActElement, 1, 1) & Mid(strActElement, 6, 1) & Mid(strActElement, 11, 1) & Mid(strActElement, 16, 1) & Mid(strActElement, 21, 1)

                ' The five-character key is what the activation step later works from.
                adp.UpdateQuery(strActElement, "ActivationClaimKey_DB")
                MessageBox_Rhythm.Show("プロダクトIDが", EnumDef.MessageBoxTextMode.Registered)
                ' The activation form is shown before this form closes.
                frmInputActivation.Show()

                Me.Close()
            Else
                Throw New ApplicationException("プロダクトＩＤに誤りがあります。" & vbCrLf & vbCrLf & "入力内容を確認して下さい。")
            End If

        Catch exApp As ApplicationException
            ' Covers both a failed check and any ApplicationException from the calls above; the
            ' form stays open for correction.
            MessageBox_Rhythm.Show(exApp.Message, EnumDef.MessageBoxIconMode.Stop)
        End Try

    End Sub
#End Region

#Region "Formイベント:Form Load"
    ''' <summary>
    ''' Reads hardware data, guarantees the keyword rows, then routes to the main form, the
    ''' activation form, or stays for product ID entry.
    ''' </summary>
    Private Sub frmInputProductSerial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim strComputerName = "."
            ' WMI is reached through late-bound COM; "." is the local machine.
            Dim objWMIService = GetObject("winmgmts:\\" & strComputerName)

            For Each sysinfo In objWMIService.InstancesOf("Win32_ComputerSystem")
                strPCModel = sysinfo.Model
            Next

            For Each sysinfo In objWMIService.InstancesOf("Win32_ComputerSystemProduct")
                strIdentifyingNumber = sysinfo.IdentifyingNumber
            Next

            For Each sysinfo In objWMIService.InstancesOf("Win32_OperatingSystem")
                strSerialNumber = sysinfo.SerialNumber
            Next

            ' Each block below fills the same table by keyword and, when no row comes back, adds a
            ' row with only its keyword set; Update then inserts it. This is why later Rows(0)
            ' reads in this form find a row.
            Dim adp As New RhythmDBDataSetTableAdapters.ControlTableAdapter
            Dim dt As New RhythmDBDataSet.ControlDataTable
            Dim dr As DataRow

            adp.FillByKeyword(dt, "InstallDate_DB")
            If dt.Rows.Count = 0 Then
                dr = dt.NewRow
                dr("keyword") = "InstallDate_DB"
                dt.Rows.Add(dr)
            End If
            adp.Update(dt)

            adp.FillByKeyword(dt, "ProductID_DB")
            If dt.Rows.Count = 0 Then
                dr = dt.NewRow
                dr("keyword") = "ProductID_DB"
                dt.Rows.Add(dr)
            End If
            adp.Update(dt)

            adp.FillByKeyword(dt, "bootTimes_DB")
            If dt.Rows.Count = 0 Then
                dr = dt.NewRow
                dr("keyword") = "bootTimes_DB"
                dt.Rows.Add(dr)
            End If
            adp.Update(dt)

            adp.FillByKeyword(dt, "ActivationClaimKey_DB")
            If dt.Rows.Count = 0 Then
                dr = dt.NewRow
                dr("keyword") = "ActivationClaimKey_DB"
                dt.Rows.Add(dr)
            End If
            adp.Update(dt)

            adp.FillByKeyword(dt, "Activation_DB")
            If dt.Rows.Count = 0 Then
                dr = dt.NewRow
                dr("keyword") = "Activation_DB"
                dt.Rows.Add(dr)
            End If
            adp.Update(dt)

            ' Re-reads Activation_DB so the value stored in the database, not a newly added row,
            ' decides the route.
            adp.FillByKeyword(dt, "Activation_DB")

            If Not dt.Rows(0).Item("value") Is System.DBNull.Value Then
                ' Computer identification
                Dim activation As String = CType(dt.Rows(0).Item("value"), String)
                ' The stored value is compared with a hash of the OS serial alone, not with the
                ' claim key written by OK.
                If activation.Equals(Encoding_Rhythm.MD5HashAndBase32Encode(Me.strSerialNumber, "")) Then
                    frmMain.Show()
                    Me.Close()
                Else
                    ' On mismatch, hiding the free-use button leaves product ID entry as the only
                    ' way forward.
                    MessageBox_Rhythm.Show("アクティベーション解除キーが一致しません。" & vbCrLf & _
                                                    "プロダクトキーの再入力と、再アクティベーションを行ってください。" & vbCrLf & vbCrLf & _
                                                    "新しいPCに製品を移動した場合は、アクティベーション解除キーを再発行する必要がありますので、販売会社に確認して下さい。" _
                                                    , MessageBoxButtons.OK, EnumDef.MessageBoxIconMode.Stop)
                    lblMessage.Text = "プロダクトIDを入力してください。"
                    btnTestUse.Visible = False
                End If

            Else
                ' No activation yet: an install date and a product ID must both be present to go
                ' to the activation form; otherwise input is requested.
                adp.FillByKeyword(dt, "InstallDate_DB")
                Dim InstallDate As Object = dt.Rows(0)("value")
                If InstallDate Is System.DBNull.Value Then
                    lblMessage.Text = "プロダクトＩＤを入力してください。"
                Else
                    adp.FillByKeyword(dt, "ProductID_DB")
                    Dim productID As Object = dt.Rows(0)("value")
                    If productID Is System.DBNull.Value Then
                        lblMessage.Text = "プロダクトＩＤを入力してください。"
                    Else
                        frmInputActivation.Show()
                        Me.Close()
                    End If
                End If
            End If

        Catch exApp As ApplicationException
            ' After the message, End terminates the whole application.
            MessageBox_Rhythm.Show(exApp.Message, EnumDef.MessageBoxIconMode.Stop)
            End
        End Try

    End Sub
#End Region

#End Region

#Region "TextChangedイベント"
    ''' <summary>
    ''' Moves focus to the next box once a box reaches 5 characters, and enables OK only at a total
    ''' of 25, e.g. 5+5+5+5+5. Free use is disabled whenever OK is enabled, so the two choices never
    ''' overlap.
    ''' </summary>
    Private Sub txtSerialPart1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerialPart1.TextChanged, txtSerialPart2.TextChanged, txtSerialPart3.TextChanged, txtSerialPart4.TextChanged, txtSerialPart5.TextChanged
        Select Case True
            Case sender.Equals(txtSerialPart1)
                If txtSerialPart1.TextLength = 5 Then
                    txtSerialPart2.Focus()
                End If
            Case sender.Equals(txtSerialPart2)
                If txtSerialPart2.TextLength = 5 Then
                    txtSerialPart3.Focus()
                End If
            Case sender.Equals(txtSerialPart3)
                If txtSerialPart3.TextLength = 5 Then
                    txtSerialPart4.Focus()
                End If
            Case sender.Equals(txtSerialPart4)
                If txtSerialPart4.TextLength = 5 Then
                    txtSerialPart5.Focus()
                End If
            Case sender.Equals(txtSerialPart5)
                If txtSerialPart5.TextLength = 5 Then
                    cmdOK.Focus()
                End If
        End Select

        If txtSerialPart1.TextLength + txtSerialPart2.TextLength + txtSerialPart3.TextLength + _
        txtSerialPart4.TextLength + txtSerialPart5.TextLength = 25 Then
            cmdOK.Enabled = True
            btnTestUse.Enabled = False
        Else
            cmdOK.Enabled = False
            btnTestUse.Enabled = True
        End If
    End Sub
#End Region


#Region "「フリー版で使用する」ボタンクリックイベント"
    ''' <summary>
    ''' Confirms free use, initialises the install date and boot count once, then opens the main
    ''' form or owner registration.
    ''' </summary>
    Private Sub btnTestUse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestUse.Click

        Dim dlgrst As System.Windows.Forms.DialogResult

        dlgrst = MessageBox_Rhythm.Show("フリー版での使用が選択されました。" & vbCrLf & vbCrLf & _
                        "フリー版では顧客の登録可能人数が３０名になります。" & vbCrLf & vbCrLf & _
                        "製品の全機能をお使い頂く場合は製品版の購入後、プロダクトＩＤを入力して下さい。", MessageBoxButtons.OKCancel, EnumDef.MessageBoxIconMode.Confirm)

        ' Yes is accepted as well as OK, although the dialog offers OK and Cancel.
        If dlgrst = DialogResult.OK OrElse dlgrst = DialogResult.Yes Then

            Dim adp As New RhythmDBDataSetTableAdapters.ControlTableAdapter
            Dim dt As New RhythmDBDataSet.ControlDataTable

            adp.FillByKeyword(dt, "InstallDate_DB")
            ' Both values are written only when no install date exists, so repeated free-use
            ' starts keep the first date and count.
            If dt.Rows(0)("value") Is System.DBNull.Value Then
                ' 暗号文を取得する
                Dim date_value As Date = DateTime.Now
                Dim ProductID_install As Byte() = Rhythm.Shared.Encoding_Rhythm.Encrypt(date_value.ToString("yyyyMMdd"), "CHANGEME")
                adp.UpdateQuery(Convert.ToBase64String(ProductID_install), "InstallDate_DB")

                ' Initialize the boot count
                Dim numberRunning As Integer = 1
                ' The boot count starts at 1 and is stored encrypted and Base64-encoded like the
                ' date.
                Dim bytesRunning As Byte() = Rhythm.Shared.Encoding_Rhythm.Encrypt(numberRunning.ToString(), "CHANGEME")

                ' Write to the database
                adp.FillByKeyword(dt, "bootTimes_DB")
                adp.UpdateQuery(Convert.ToBase64String(bytesRunning), "bootTimes_DB")
            End If

            ' A new table drops the earlier rows before OwnerName is read.
            dt = New RhythmDBDataSet.ControlDataTable
            adp.FillByKeyword(dt, "OwnerName")
            ' An owner name that is neither null nor empty skips registration; the AndAlso keeps
            ' the comparison off DBNull.
            If dt.Rows(0)("value") IsNot System.DBNull.Value AndAlso _
                    dt.Rows(0)("value") <> "" Then
                frmMain.Show()
            Else
                frmRegOwnerInfo.Show()
            End If
            Me.Close()

        End If

    End Sub
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' The handlers are shared methods, so each construction of this form adds them again to
        ' the process-wide events.
        Me.InitializeComponent()

        AddHandler Application.ThreadException, AddressOf Application_ThreadException
        AddHandler Threading.Thread.GetDomain().UnhandledException, AddressOf Application_UnhandledException

    End Sub

    ''' <summary>
    ''' The message prefix is followed by the exception message in both handlers.
    ''' </summary>
    Private Const c_strErrMsg As String = "予期しないエラーが発生しました。" & vbCrLf & _
                                                    "アプリケーションを終了します。" & vbCrLf & _
                                                    "このエラーが度々発生する場合は開発元にご連絡ください。" & vbCrLf & vbCrLf & _
                                                    "エラー内容:"

#Region "予期しないエラーハンドラー Application_ThreadException 例外"
    ''' <summary>
    ''' 予期しない例外を受け取ります。
    ''' </summary>
    ''' <param name="sender">通知を受けるイベントの元となるオブジェクト。通常は使用しません。</param>
    ''' <param name="e">予期しない例外の情報を含む System.Threading.ThreadExceptionEventArgs。</param>
    ''' <remarks>
    ''' ApplicationExceptionの場合はメッセージを表示します。<br/>
    ''' それ以外の場合はエラーを通知し、例外をイベントログに記録して,アプリケーションを終了します。
    ''' </remarks>
    Public Shared Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        ' ApplicationException is treated as a user message and the application keeps running;
        ' anything else is shown, logged and ends the process with exit code -1.
        If TypeOf (e.Exception) Is ApplicationException Then
            MessageBox_Rhythm.Show(e.Exception.Message, EnumDef.MessageBoxIconMode.Stop)
        Else
            MessageBox_Rhythm.Show(c_strErrMsg & e.Exception.Message, EnumDef.MessageBoxIconMode.Information)
            OutPutLogErr(e.Exception)
            Environment.Exit(-1)
        End If
    End Sub
#End Region

#Region "アプリケーションドメイン未処理例外 Application_UnhandledException ハンドラー"
    ''' <summary>
    ''' .NETで処理されない例外を捕捉します。
    ''' </summary>
    ''' <param name="sender">通知を受けるイベントの元となるオブジェクト。通常は使用しません。</param>
    ''' <param name="e">イベントに関するデータを含む,System.UnhandledExceptionEventArgs。</param>
    ''' <remarks>
    ''' ApplicationExceptionの場合はメッセージを表示します。<br/>
    ''' それ以外の場合はダイアログボックスでエラーを通知し，例外をイベントログに記録して,<br/>
    ''' アプリケーションを強制終了します。<br/>
    ''' </remarks>
    Public Shared Sub Application_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        ' Same split as the thread handler, for exceptions raised outside the UI thread's message
        ' loop.
        Dim ex As Exception = DirectCast(e.ExceptionObject, Exception)
        ' A null exception object produces no message and no exit.
        If Not ex Is Nothing Then
            If TypeOf (ex) Is ApplicationException Then
                MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.Stop)
            Else
                MessageBox_Rhythm.Show(c_strErrMsg & ex.Message, EnumDef.MessageBoxIconMode.Information)
                OutPutLogErr(ex)
                Environment.Exit(-1)
            End If
        End If
    End Sub
#End Region

#Region "エラーログ出力 OutPutLogErr 関数"
    ''' <summary>
    ''' Writes one Error entry with message and stack trace; any failure in creating the source or
    ''' writing is swallowed by the empty Catch, so logging never blocks the exit that follows.
    ''' </summary>
    Private Shared Sub OutPutLogErr(ByVal e As Exception)
        Try
            Dim strSource As String = "RhythmDB"

            ' With an empty log name the source is registered to the Application log.
            If EventLog.SourceExists(strSource) = False Then
                EventLog.CreateEventSource(strSource, "")
            End If
            'エラーログ出力
            Dim byd(-1) As Byte
            Dim msg As String = "例外：" & vbCrLf & e.Message & vbCrLf _
            & "例外スタックトレース" & vbCrLf & e.StackTrace & vbCrLf
            ' Only one level of InnerException is written.
            If e.InnerException IsNot Nothing Then
                msg += "InnerException:" & vbCrLf & e.InnerException.Message _
                    & vbCrLf & "InnerExceptionスタックトレース:" & vbCrLf & e.InnerException.StackTrace
            End If
            ' Event ID 1 and category 1000 are fixed, with an empty raw-data array.
            EventLog.WriteEntry(strSource, msg, EventLogEntryType.Error, 1, 1000, byd)
        Catch ex As Exception
        End Try
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Process.Start with a URL opens it through the shell's default handler.
    ''' </summary>
    Private Sub btnShowHP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnShowHP.Click
        System.Diagnostics.Process.Start("https://shop.vendor.example/orders")
    End Sub
End Class
