Imports System.Security.Cryptography
Imports ObdeVia.Rhythm.Shared

''' <summary>
''' Activation form. On load it shows the stored request key and product ID and works out the trial
''' days left from the encrypted install date. OK accepts a 10-character unlock key that must match
''' an MD5 digest of the product ID and request key. It then records the hashed OS serial number and
''' opens either the main form or the owner-registration form.
''' </summary>
Public Class frmInputActivation

#Region "イベント"
    ''' <summary>
    ''' キーダウンイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>ENTERキーでTAB移動する機能を追加</remarks>
    Private Sub frmInputActivation_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter without Ctrl moves focus like Tab. Shift+Enter goes backward because the forward
        ' argument is e.Shift = False, and wrap is True, so the last control cycles back to the
        ' first.
        If e.KeyCode = Keys.Enter AndAlso e.Control = False Then
            Me.SelectNextControl(Me.ActiveControl, e.Shift = False, True, True, True)
        End If
    End Sub


    Private Sub frmInputActivation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' One table is refilled for each keyword, and Rows(0) is read with no count check, so
        ' every keyword used here must have a row in the control table.
        Dim MyDA As New RhythmDBDataSetTableAdapters.ControlTableAdapter
        Dim CipheredBinary() As Byte
        Dim CipheredDateValue As Date
        Dim CipheredValue As String
        Dim myDT As RhythmDBDataSet.ControlDataTable = New RhythmDBDataSet.ControlDataTable

        Const TEST_TERM As Integer = 30
        Dim remain As Integer

        '--確認用
        MyDA.FillByKeyword(myDT, "ActivationClaimKey_DB")
        If myDT.Rows(0)("value") IsNot System.DBNull.Value Then Me.txtActivationClaim.Text = myDT.Rows(0)("value")

        '--プロダクトID 取得
        MyDA.FillByKeyword(myDT, "ProductID_DB")
        If myDT.Rows(0)("value") IsNot System.DBNull.Value Then
            ' The whole product ID is kept unsplit in Tag, so the clipboard and mail handlers can
            ' send it as one string.
            Me.txtActivationClaim.Tag = myDT.Rows(0)("value")
            ' The ID is shown in five 5-character groups: characters 1–5, 6–10, 11–15, 16–20 and
            ' 21–25. Mid yields shorter or empty text if the stored value has fewer than 25
            ' characters.
            Me.txtProductID1.Text = Mid(myDT.Rows(0)("value"), 1, 5)
            Me.txtProductID2.Text = Mid(myDT.Rows(0)("value"), 6, 5)
            Me.txtProductID3.Text = Mid(myDT.Rows(0)("value"), 11, 5)
            Me.txtProductID4.Text = Mid(myDT.Rows(0)("value"), 16, 5)
            Me.txtProductID5.Text = Mid(myDT.Rows(0)("value"), 21, 5)
        End If

        '--インストール完了日を取得
        MyDA.FillByKeyword(myDT, "InstallDate_DB")
        ' The install date is stored as Base64 of DES ciphertext. The decrypted text is read as
        ' YYYYMMDD: the first 4 characters, characters 5–6 and the last 2 are joined with slashes
        ' for CDate.
        CipheredBinary = Convert.FromBase64String(myDT.Rows(0)("value"))
        CipheredValue = Decrypt(CipheredBinary, "PLACEHLD")   '復号化
        CipheredDateValue = CDate(Microsoft.VisualBasic.Strings.Left(CipheredValue, 4) & "/" & Mid(CipheredValue, 5, 2) & "/" & Microsoft.VisualBasic.Strings.Right(CipheredValue, 2))   '復号化した文字列から日付型に変更
        If IsDate(CipheredDateValue) = True Then

            ' DateDiff counts day boundaries crossed. For example, 12 days since install gives 12
            ' < 30, so remain is 30 - 12 = 18. From day 30 on, the else branch runs.
            If DateDiff(DateInterval.Day, CipheredDateValue, Date.Now) < TEST_TERM Then
                remain = TEST_TERM - DateDiff(DateInterval.Day, CipheredDateValue, Date.Now)
                lblMessage.Text = "あと" & remain & "日間、認証せずに使用できます。" & vbCrLf & _
                "お早めに認証を行って下さい。"
            Else
                lblMessage.Text = "認証されないまま、試用期間が経過しました。" & vbCrLf & _
                "引き続き使用される場合は、認証を行って下さい。"
                ' With the trial button disabled, only a valid unlock key (OK) or Cancel leads out
                ' of this form.
                cmdTest.Enabled = False
            End If
        End If

    End Sub

    Private Sub cmdClipBoard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClipBoard.Click

        ' Labels the request key and the Tag product ID so both can be pasted into a message by
        ' hand.
        Clipboard.SetDataObject("【要求キー】" & Me.txtActivationClaim.Text & "【プロダクトID】" & Me.txtActivationClaim.Tag)

    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click

        MessageBox_Rhythm.Show("認証を解除せずに使用します。" & vbCrLf & "お早めに認証を行って下さい。", EnumDef.MessageBoxIconMode.INFORMATION)

        Dim MyDA As New RhythmDBDataSetTableAdapters.ControlTableAdapter
        Dim myDT As RhythmDBDataSet.ControlDataTable = New RhythmDBDataSet.ControlDataTable

        ' An empty or null OwnerName sends the user to owner registration before the main form.
        ' cmdOK uses the same routing.
        MyDA.FillByKeyword(myDT, "OwnerName")
        If myDT.Rows(0)("value") IsNot System.DBNull.Value AndAlso myDT.Rows(0)("value") <> "" Then
            Call frmMain.Show()
        Else
            Call frmRegOwnerInfo.Show()
        End If
        ' Closing comes after showing the next form, so the application keeps a visible window.
        Me.Close()

    End Sub

    Private Sub cmdMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMail.Click

        Try
            MessageBox_Rhythm.Show("認証要求キーを送信するためにメールフォームを起動します。" & vbCrLf & vbCrLf & _
                "内容を変更せずに、メールを送信して下さい。。" & vbCrLf & vbCrLf & _
                "要求キーを送信後、認証解除キーが届くまで「解除せずに使用」でご利用下さい。", EnumDef.MessageBoxIconMode.INFORMATION)

            ' Opens the default mail handler with the key and product ID in the body. If no
            ' handler is available, the exception is shown as a message instead of ending the
            ' program.
            Process.Start("mailto:info@support.example?subject=[ActivationKey Operate]Rhythm-DB" & _
                          "&body=[Key]=" & Me.txtActivationClaim.Text & "[ProductID]=" & Me.txtActivationClaim.Tag)
        Catch ex As Exception
            MessageBox_Rhythm.Show(ex.Message, EnumDef.MessageBoxIconMode.INFORMATION)
        End Try

    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim MyDA As New RhythmDBDataSetTableAdapters.ControlTableAdapter
        Dim myActivation As String = ""

        Dim str As String
        Dim Activation As String
        Dim ProductID As String = ""

        Dim myDT As RhythmDBDataSet.ControlDataTable = New RhythmDBDataSet.ControlDataTable
        MyDA.FillByKeyword(myDT, "ProductID_DB")
        If myDT.Rows(0)("value") IsNot System.DBNull.Value Then ProductID = myDT.Rows(0)("value")

        MyDA.FillByKeyword(myDT, "ActivationClaimKey_DB")
        If myDT.Rows(0)("value") IsNot System.DBNull.Value Then myActivation = myDT.Rows(0)("value")

        ' The two boxes give 4 + 6 = 10 characters, the same length as the digest prefix compared
        ' below.
        Activation = Me.txtActivation4.Text & Me.txtActivation6.Text

        ' The ASCII bytes of product ID + request key + a fixed suffix are hashed to 16 bytes.
        ' BitConverter gives "XX-XX-…", which becomes 32 uppercase hex characters once hyphens are
        ' removed. Only the first 10 are compared, and String.Equals is case-sensitive, so
        ' lowercase input never matches.
        str = ProductID & myActivation & "SALT_PLACEHOLDER"

        '--変換対象のByte型配列の宣言
        Dim byteSource As Byte()
        '--Byte型配列に変換
        byteSource = System.Text.Encoding.ASCII.GetBytes(str)
        'MD5CryptoServiceProviderオブジェクトを作成
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        'ハッシュ値を計算する
        Dim byteHash As Byte() = md5.ComputeHash(byteSource)

        If Activation.Equals(Microsoft.VisualBasic.Strings.Left(BitConverter.ToString(byteHash).ToUpper().Replace("-", ""), 10)) Then

            Dim ComputerName As String = "."
            Dim objWMIService As Object
            Dim objItems As Object
            Dim objItem As Object
            Dim SerialNumber As String

            ' "." queries the local machine through WMI. Every Win32_OperatingSystem instance's
            ' serial number is hashed, encoded and written to Activation_DB, so the last
            ' instance's value is the one kept.
            objWMIService = GetObject("winmgmts:\\" & ComputerName)
            objItems = objWMIService.InstancesOf("Win32_OperatingSystem")
            For Each objItem In objItems
                SerialNumber = objItem.SerialNumber
                MyDA.UpdateQuery(Encoding_Rhythm.MD5HashAndBase32Encode(SerialNumber, ""), "Activation_DB")
            Next

            MessageBox_Rhythm.Show("アクティベーションは", EnumDef.MessageBoxTextMode.SUCCESS)

            ' A fresh table is used so the OwnerName read is not mixed with rows from earlier
            ' fills.
            myDT = New RhythmDBDataSet.ControlDataTable
            MyDA.FillByKeyword(myDT, "OwnerName")

            If myDT.Rows(0)("value") IsNot System.DBNull.Value AndAlso myDT.Rows(0)("value") <> "" Then
                Call frmMain.Show()
            Else
                Call frmRegOwnerInfo.Show()
            End If

            Me.Close()

        Else
            ' The form stays open and focus returns to the first key box for another attempt.
            MessageBox_Rhythm.Show("入力されたアクティベーション解除キーは誤りがあります。" & vbCrLf & "入力をやり直して下さい。", EnumDef.MessageBoxIconMode.INFORMATION)
            Me.txtActivation4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        End
    End Sub

#End Region

#Region "関数"
    '復号化
    Function Decrypt(ByVal str As Byte(), ByVal key As String) As String
        ' DES takes its key and IV from the same string's ASCII bytes, so that string must be
        ' exactly 8 ASCII characters. Only the first line of plaintext is returned. The rethrow
        ' passes any failure up unchanged, so bad install-date data makes Load fail.
        Dim des As System.Security.Cryptography.DESCryptoServiceProvider

        Try
            des = New System.Security.Cryptography.DESCryptoServiceProvider
            des.Key = System.Text.Encoding.ASCII.GetBytes(key)
            des.IV = System.Text.Encoding.ASCII.GetBytes(key)

            '--メモリーストリームを作成
            Dim msDecrypt As New System.IO.MemoryStream(str)
            '--StreamReaderのコンストラクタに渡すCryptoStreamを作成
            '--Modeには「CryptoStreamMode.Read」を指定
            Dim csDecrypt As New System.Security.Cryptography.CryptoStream(
                msDecrypt, des.CreateDecryptor(), System.Security.Cryptography.CryptoStreamMode.Read)
            '--復号化に使用するStreamReaderを作成
            Dim srDecrypt As New System.IO.StreamReader(csDecrypt)
            '--復号化されたテキストを取得
            Dim decryptedText As String = srDecrypt.ReadLine()
            '--閉じる
            srDecrypt.Close()
            csDecrypt.Close()
            msDecrypt.Close()
            '--複合された文字列を返す
            Return decryptedText
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Selecting everything on entry lets a retyped key replace the old text instead of appending
    ''' to it.
    ''' </summary>
    Private Sub txtActivation4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActivation4.Enter
        Me.txtActivation4.SelectAll()
    End Sub

    Private Sub txtActivation6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtActivation6.Enter
        Me.txtActivation6.SelectAll()
    End Sub

    ''' <summary>
    ''' Auto-advance: 4 characters in the first box moves focus to the second, and 6 in the second
    ''' moves it to OK. OK is enabled on any change in either box, even one that leaves a box empty.
    ''' </summary>
    Private Sub txtActivation4_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtActivation4.TextChanged, txtActivation6.TextChanged
        Select Case True
            Case sender.Equals(Me.txtActivation4)
                '4桁の場合次へのフォーカス
                If Me.txtActivation4.TextLength = 4 Then
                    Me.txtActivation6.Focus()
                End If
            Case sender.Equals(Me.txtActivation6)
                If Me.txtActivation6.TextLength = 6 Then
                    Me.cmdOK.Focus()
                End If
        End Select

        Me.cmdOK.Enabled = True
    End Sub

End Class
