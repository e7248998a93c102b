''' <summary>
''' Shows modal message boxes whose caption comes from GetEnumLiteral.ProdcutName for the given
''' product, and returns the DialogResult so the caller can branch on the button pressed. The two
''' overloads that take EnumDef.MessageBoxTextMode get their sentence, icon and buttons together
''' from MessageBoxTextMode_To_String, which fills the icon and button variables through ByRef
''' parameters. The overloads that take EnumDef.MessageBoxIconMode show the caller's text unchanged
''' and convert the icon through MessageBoxIconMode_To_MessageBoxIcon. No state is kept between
''' calls.
''' </summary>
Public Class MessageBox_Rhythm

    ''' <summary>
    ''' 指定された文字列（メッセージ）およびメッセージボックス種類でメッセージボックスを表示
    ''' </summary>
    ''' <param name="prd">プロダクト名(処理元)</param>
    ''' <param name="mode">メッセージボックス種類</param>
    Public Shared Function Show(ByVal prd As EnumDef.ProductName, _
                           ByVal mode As EnumDef.MessageBoxTextMode) As System.Windows.Forms.DialogResult

        ' btn and icon start at their default value 0 (MessageBoxButtons.OK and
        ' MessageBoxIcon.None). The ByRef call overwrites them only when mode matches a case, so a
        ' mode with no case shows an empty message with an OK button and no icon.
        Dim btn As System.Windows.Forms.MessageBoxButtons
        Dim icon As System.Windows.Forms.MessageBoxIcon
        Dim text As String
        text = MessageBoxTextMode_To_String(mode, icon, btn)

        ' The possible results depend on the buttons that mode selects. For example,
        ' DataRegistQuestion gives Yes or No, and ChangeSaveQuestion gives Yes, No or Cancel, so
        ' callers must test for every value their mode can produce.
        Return MessageBox.Show(text, GetEnumLiteral.ProdcutName(prd), btn, icon)
    End Function

    ''' <summary>
    ''' 指定された文字列（メッセージ）および文字列（付加文字列）およびメッセージボックス種類でメッセージボックスを表示
    ''' </summary>
    ''' <param name="prd">プロダクト名(処理元)</param>
    ''' <param name="text">文字列(付加文字列)</param>
    ''' <param name="mode">メッセージボックス種類</param>
    Public Shared Function Show(ByVal prd As EnumDef.ProductName, _
                               ByVal text As String, _
                               ByVal mode As EnumDef.MessageBoxTextMode) As System.Windows.Forms.DialogResult

        Dim btn As System.Windows.Forms.MessageBoxButtons
        Dim icon As System.Windows.Forms.MessageBoxIcon
        ' The caller's text comes first, and the stock sentence is appended with no separator or
        ' line break. For example, text "A" with ExeQuestion shows "A処理を実行してよろしいですか？". Add a space
        ' or vbCrLf at the end of text if a break is wanted. A mode with no case leaves only the
        ' caller's text, with OK and no icon.
        text = text & MessageBoxTextMode_To_String(mode, icon, btn)

        Return MessageBox.Show(text, GetEnumLiteral.ProdcutName(prd), btn, icon)

    End Function

    ''' <summary>
    ''' 指定された文字列（メッセージ）および文字列（付加文字列）およびメッセージボックスアイコン種類でメッセージボックスを表示
    ''' </summary>
    ''' <param name="prd">プロダクト名(処理元)</param>
    ''' <param name="text">文字列(付加文字列)</param>
    ''' <param name="icon">アイコン種類</param>
    Public Shared Function Show(ByVal prd As EnumDef.ProductName, _
                               ByVal text As String, _
                               ByVal icon As EnumDef.MessageBoxIconMode) As System.Windows.Forms.DialogResult
        Dim formattedIcon As MessageBoxIcon = MessageBoxIconMode_To_MessageBoxIcon(icon)
        ' Buttons are fixed to OK here, so the user is offered no choice. Use the overload that
        ' takes buttons when a Yes/No style answer is needed.
        Return MessageBox.Show(text, GetEnumLiteral.ProdcutName(prd), Windows.Forms.MessageBoxButtons.OK, formattedIcon)

    End Function

    ''' <summary>
    ''' 指定された文字列（メッセージ）および文字列（付加文字列）およびメッセージボタン種類およびメッセージボックスアイコン種類でメッセージボックスを表示
    ''' </summary>
    ''' <param name="prd">プロダクト名(処理元)</param>
    ''' <param name="text">文字列(付加文字列)</param>
    ''' <param name="icon">アイコン種類</param>
    ''' <param name="buttons">ボタン種類</param>
    Public Shared Function Show(ByVal prd As EnumDef.ProductName, _
                               ByVal text As String, _
                               ByVal buttons As System.Windows.Forms.MessageBoxButtons, _
                               ByVal icon As EnumDef.MessageBoxIconMode) As System.Windows.Forms.DialogResult
        Dim formattedIcon As MessageBoxIcon = MessageBoxIconMode_To_MessageBoxIcon(icon)
        ' buttons is passed straight to MessageBox.Show, while the icon goes through the same
        ' conversion as the previous overload, so an icon mode that is not converted shows no
        ' icon.
        Return MessageBox.Show(text, GetEnumLiteral.ProdcutName(prd), buttons, formattedIcon)

    End Function

#Region "列挙体リテラルから文字列への変換"


    ''' <summary>
    ''' 指定された文字列（メッセージ）およびメッセージボタンおよびメッセージアイコン種類を返す
    ''' </summary>
    ''' <param name="mode">メッセージボックス種類</param>
    ''' <remarks>使用場所：MessageBox_Rhythm.Show[全般]</remarks>
    Private Shared Function MessageBoxTextMode_To_String(ByVal mode As EnumDef.MessageBoxTextMode, _
                                           ByRef icon As Windows.Forms.MessageBoxIcon, _
                                           ByRef btn As Windows.Forms.MessageBoxButtons)
        ' Returns the message text and reports the matching icon and button set through the ByRef
        ' icon and btn arguments; callers must read those after the call, because the return value
        ' carries only the text. text starts empty, so a mode with no case yields an empty string,
        ' and icon and btn are then left as the caller had them.
        Dim text As String = ""
        ' Question modes pair MessageBoxIcon.Question with YesNo, except ChangeSaveQuestion and
        ' SaveFileOpenQuestion, which also offer Cancel. The Infomation modes use OK with the
        ' Information icon, and the remaining modes use OK with Warning. A new mode needs its own
        ' case here, or it falls through to the empty-text result.
        Select Case mode
            ' データを登録します。よろしいですか？
            Case EnumDef.MessageBoxTextMode.DataRegistQuestion
                text = "データを登録します。よろしいですか？"
                icon = Windows.Forms.MessageBoxIcon.Question
                btn = System.Windows.Forms.MessageBoxButtons.YesNo
                ' データを削除してよろしいですか？
            Case EnumDef.MessageBoxTextMode.DataDeleteQuestion
                text = "データを削除してよろしいですか？"
                icon = Windows.Forms.MessageBoxIcon.Question
                btn = System.Windows.Forms.MessageBoxButtons.YesNo
                ' 入力した内容を保存します。よろしいですか？
            Case EnumDef.MessageBoxTextMode.SaveQuestion
                text = "入力した内容を保存します。よろしいですか？"
                icon = Windows.Forms.MessageBoxIcon.Question
                btn = System.Windows.Forms.MessageBoxButtons.YesNo
                ' 入力した内容が変更されました。変更点を保存しますか？
            Case EnumDef.MessageBoxTextMode.ChangeSaveQuestion
                text = "入力した内容が変更されました。変更点を保存しますか？"
                icon = Windows.Forms.MessageBoxIcon.Question
                ' Three results are possible here, Yes, No or Cancel, so the caller must handle
                ' all three.
                btn = System.Windows.Forms.MessageBoxButtons.YesNoCancel
                ' 現在のデータを消去し、データを復元します。よろしいですか？
            Case EnumDef.MessageBoxTextMode.RestoreQuestion
                text = "現在のデータを消去し、データを復元します。よろしいですか？"
                icon = Windows.Forms.MessageBoxIcon.Question
                btn = System.Windows.Forms.MessageBoxButtons.YesNo
                ' 保存したファイルを関連付けられたプログラムで開きますか？
            Case EnumDef.MessageBoxTextMode.SaveFileOpenQuestion
                text = "保存したファイルを関連付けられたプログラムで開きますか？"
                icon = Windows.Forms.MessageBoxIcon.Question
                btn = System.Windows.Forms.MessageBoxButtons.YesNoCancel
                ' 処理を実行してよろしいですか？
            Case EnumDef.MessageBoxTextMode.ExeQuestion
                text = "処理を実行してよろしいですか？"
                icon = Windows.Forms.MessageBoxIcon.Question
                btn = System.Windows.Forms.MessageBoxButtons.YesNo
                ' 正常に終了しました。
            Case EnumDef.MessageBoxTextMode.OkOperationInfomation
                text = "正常に終了しました。"
                icon = Windows.Forms.MessageBoxIcon.Information
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' 登録されました。
            Case EnumDef.MessageBoxTextMode.OkRegistInfomation
                text = "登録されました。"
                icon = Windows.Forms.MessageBoxIcon.Information
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' 処理に失敗しました。
            Case EnumDef.MessageBoxTextMode.NgOperationInfomation
                text = "処理に失敗しました。"
                icon = Windows.Forms.MessageBoxIcon.Information
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' ファイルの保存処理に失敗しました。
            Case EnumDef.MessageBoxTextMode.NgOperationFileSaveInfomation
                text = "ファイルの保存処理に失敗しました。"
                icon = Windows.Forms.MessageBoxIcon.Information
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' データが見つかりませんでした。
            Case EnumDef.MessageBoxTextMode.NotFondDataInfomation
                text = "データが見つかりませんでした。"
                icon = Windows.Forms.MessageBoxIcon.Information
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' ファイルが見つかりませんでした。
            Case EnumDef.MessageBoxTextMode.NotFondFileInfomation
                text = "ファイルが見つかりませんでした。"
                icon = Windows.Forms.MessageBoxIcon.Information
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' 指定されていません。
            Case EnumDef.MessageBoxTextMode.NotDesignateWarning
                text = "指定されていません。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' 入力必須です。
            Case EnumDef.MessageBoxTextMode.IndispensableWarning
                text = "入力必須です。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
            Case EnumDef.MessageBoxTextMode.DateTimeRangeWarning
                text = "開始日時は終了日時と同じかそれ以下でないといけません。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
            Case EnumDef.MessageBoxTextMode.TextLengthWarning
                text = "文字を超えています。指定文字数以上は入力できません。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
            Case EnumDef.MessageBoxTextMode.ItemDataNothing
                text = "商品が登録されていません。商品登録で商品を登録して下さい。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' 入力値の書式が間違っています。
            Case EnumDef.MessageBoxTextMode.TextFormatWarning
                text = "入力値の書式が間違っています。正しい書式で入力してください。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
            Case EnumDef.MessageBoxTextMode.SimultaneousUpdateWarning
                ' Chr(13) + Chr(10) is a CR LF pair, so this message shows as three lines. The
                ' following modes use the same pair, and ProductIDAuthErr_Pro writes it as vbCrLf.
                text = "編集中のデータを、他のユーザーが先に編集してしまいました。" + Chr(13) + Chr(10) + _
                        "前回の保存以降のすべての変更は取り消されます。" + Chr(13) + Chr(10) + _
                        "もう一度作業をお願いします。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
            Case EnumDef.MessageBoxTextMode.PasswordAuthWarning
                text = "パスワードが正しくありません。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
            Case EnumDef.MessageBoxTextMode.ProductIDErr
                text = "プロダクトIDに誤りがあります。" + Chr(13) + Chr(10) + _
                        "入力内容を確認して下さい。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
            Case EnumDef.MessageBoxTextMode.ProductIDAuthErr_Pro
                ' The doubled vbCrLf leaves a blank line after the first sentence.
                text = "プロダクトIDの認証に失敗しました。" + vbCrLf + vbCrLf + _
                        "本製品は一つのプロダクトIDにつき1台のコンピュータしかご利用できません。" + vbCrLf + _
                        "現在設定しているプロダクトIDはすでに別のコンピュータにて登録されています" + vbCrLf + _
                        "新たなプロダクトIDを入力するか、プロダクトID登録情報の変更を行ってから、再度プロダクトIDを入力してください。プロダクトID登録情報の変更を行う場合は管理者に問い合わせてください。"

                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
                ' 現在のユーザのデータが見つかりませんでした。
            Case EnumDef.MessageBoxTextMode.AccountNotFondErr
                text = "現在ログインしているユーザのデータが見つかりませんでした。" + Chr(13) + Chr(10) + "アカウントが削除された可能性があります。"
                icon = Windows.Forms.MessageBoxIcon.Warning
                btn = System.Windows.Forms.MessageBoxButtons.OK
        End Select

        Return text
    End Function

    ''' <summary>
    ''' メッセージボックスアイコン種類からアイコン種類を返す
    ''' </summary>
    ''' <param name="icon">アイコン種類</param>
    ''' <remarks>使用場所：MessageBox_Rhythm.Show[全般]</remarks>
    Private Shared Function MessageBoxIconMode_To_MessageBoxIcon(ByVal icon As EnumDef.MessageBoxIconMode) As MessageBoxIcon

        ' formattedIcon defaults to 0, which is MessageBoxIcon.None, so an icon mode outside the
        ' four cases gives a box without an icon rather than an error.
        Dim formattedIcon As MessageBoxIcon
        ' Each of the four EnumDef.MessageBoxIconMode members maps to the Windows Forms icon of
        ' the same meaning.
        Select Case icon
            Case EnumDef.MessageBoxIconMode.Err
                formattedIcon = Windows.Forms.MessageBoxIcon.Error
            Case EnumDef.MessageBoxIconMode.Warn
                formattedIcon = Windows.Forms.MessageBoxIcon.Warning
            Case EnumDef.MessageBoxIconMode.Info
                formattedIcon = Windows.Forms.MessageBoxIcon.Information
            Case EnumDef.MessageBoxIconMode.Question
                formattedIcon = Windows.Forms.MessageBoxIcon.Question
        End Select

        Return formattedIcon
    End Function


#End Region

End Class
