Imports ObdeVia.Rhythm.Shared
''' <summary>
''' Every dialog gets the fixed caption "RhythmDB".
''' </summary>
Public Class MessageBox_Rhythm

    ''' <summary>
    ''' All four Show overloads pass this constant as the caption, so changing it retitles every
    ''' dialog at once.
    ''' </summary>
    Private Const c_strTitle As String = "RhythmDB"

    ''' <summary>
    ''' The text, buttons and icon all come from mode.
    ''' </summary>
    Public Overloads Shared Function Show(ByVal mode As EnumDef.MessageBoxTextMode) _
        As DialogResult

        ' BUTTON and ICON start at their zero values and are filled only through the ByRef
        ' parameters of MessageBoxTextMode_To_String, so that call must run before MessageBox.Show
        ' reads them.
        Dim BUTTON As MessageBoxButtons
        Dim ICON As MessageBoxIcon
        Dim text As String = _
            MessageBoxTextMode_To_String(mode, ICON, BUTTON)
        ' For example, DELETING_DATA yields the Question icon with YesNo buttons, so the caller
        ' gets back only DialogResult.Yes or DialogResult.No.
        Return MessageBox.Show(text, c_strTitle, BUTTON, ICON)

    End Function

    ''' <summary>
    ''' The canned text is appended straight after the caller's text with no separator. Callers must
    ''' include any line break themselves.
    ''' </summary>
    Public Overloads Shared Function Show(ByVal text As String, _
                                            ByVal mode As EnumDef.MessageBoxTextMode) _
                                            As DialogResult

        ' Same zero-value start as the mode-only overload; the lookup below fills both before they
        ' are used.
        Dim BUTTON As MessageBoxButtons
        Dim ICON As MessageBoxIcon

        ' For example, a caller text "Item A" with SAVING becomes "Item A" followed directly by
        ' the canned question. An unlisted mode appends nothing, so the caller's text is shown as
        ' it is with an OK button and no icon.
        text &= MessageBoxTextMode_To_String(mode, ICON, BUTTON)

        Return MessageBox.Show(text, c_strTitle, BUTTON, ICON)

    End Function

    ''' <summary>
    ''' Always shows only an OK button.
    ''' </summary>
    Public Overloads Shared Function Show(ByVal text As String, _
                                               ByVal icon As EnumDef.MessageBoxIconMode) _
                                               As DialogResult
        ' The icon enum is translated here, so an unmapped value shows the dialog without an icon
        ' rather than failing.
        Dim msgIcon As MessageBoxIcon = MessageBoxIconMode_To_MessageBoxIcon(icon)
        Return MessageBox.Show(text, c_strTitle, MessageBoxButtons.OK, msgIcon)
    End Function

    ''' <summary>
    ''' Unlike the overload above, the caller picks the buttons, so any DialogResult those buttons
    ''' can produce may come back.
    ''' </summary>
    Public Overloads Shared Function Show(ByVal text As String, _
                                            ByVal buttons As MessageBoxButtons, _
                                            ByVal icon As EnumDef.MessageBoxIconMode) _
                                            As DialogResult
        Dim msgIcon As MessageBoxIcon = MessageBoxIconMode_To_MessageBoxIcon(icon)
        Return MessageBox.Show(text, c_strTitle, buttons, msgIcon)
    End Function

    ''' <summary>
    ''' Returns the text and sets icon and btn through ByRef. An unlisted mode returns an empty
    ''' string and leaves icon and button at the caller's zero values, MessageBoxIcon.None and
    ''' MessageBoxButtons.OK.
    ''' </summary>
    Private Shared Function MessageBoxTextMode_To_String( _
                                            ByVal mode As EnumDef.MessageBoxTextMode, _
                                            ByRef icon As MessageBoxIcon, _
                                            ByRef btn As MessageBoxButtons)
        ' Starting from an empty string means an unlisted mode returns "" instead of Nothing,
        ' which leaves the caller's text unchanged when the result is appended.
        Dim text As String = ""

        Select Case mode

            ' The confirmation modes, down to SHELL_FILE_CONF, all use the Question icon with
            ' YesNo or YesNoCancel, so their results carry the user's choice.
            Case EnumDef.MessageBoxTextMode.INSERTING_DATA

                text = "データを登録します。よろしいですか？"
                icon = MessageBoxIcon.Question
                btn = MessageBoxButtons.YesNo

            Case EnumDef.MessageBoxTextMode.DELETING_DATA

                text = "データを削除してよろしいですか？"
                icon = MessageBoxIcon.Question
                btn = MessageBoxButtons.YesNo

            Case EnumDef.MessageBoxTextMode.SAVING

                text = "入力した内容を保存します。よろしいですか？"
                icon = MessageBoxIcon.Question
                btn = MessageBoxButtons.YesNo

            ' YesNoCancel, so callers must handle Cancel as well as Yes and No.
            Case EnumDef.MessageBoxTextMode.ANY_CHANGE_SAVING

                text = "入力した内容が変更されました。変更点を保存しますか？"
                icon = MessageBoxIcon.Question
                btn = MessageBoxButtons.YesNoCancel

            Case EnumDef.MessageBoxTextMode.RECOVERING_DATA_CONF

                text = "現在のデータを消去し、データを復元します。よろしいですか？"
                icon = MessageBoxIcon.Question
                btn = MessageBoxButtons.YesNo

            ' Also YesNoCancel.
            Case EnumDef.MessageBoxTextMode.SHELL_FILE_CONF

                text = "保存したファイルを関連付けられたプログラムで開きますか？"
                icon = MessageBoxIcon.Question
                btn = MessageBoxButtons.YesNoCancel

            ' The completion and result notices use Information with OK only, so the returned
            ' DialogResult is always OK and callers need not test it.
            Case EnumDef.MessageBoxTextMode.SUCCESSFULLY_FINISHED

                text = "正常に終了しました。"
                icon = MessageBoxIcon.Information
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.SUCCESSFULLY_SAVED

                text = "登録されました。"
                icon = MessageBoxIcon.Information
                btn = MessageBoxButtons.OK

            ' Failure notices also use the Information icon; a caller that wants the Error icon
            ' must use an overload that takes MessageBoxIconMode with ERROR_ICON.
            Case EnumDef.MessageBoxTextMode.FAILD_TO_TASK

                text = "処理に失敗しました。"
                icon = MessageBoxIcon.Information
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.FAILD_TO_SAVE_FILE

                text = "ファイルの保存処理に失敗しました。"
                icon = MessageBoxIcon.Information
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.NOT_FOUNT_DATA

                text = "データが見つかりませんでした。"
                icon = MessageBoxIcon.Information
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.NOT_FOUNT_FILE

                text = "ファイルが見つかりませんでした。"
                icon = MessageBoxIcon.Information
                btn = MessageBoxButtons.OK

            ' The input-check messages from here to the end of the Select all use Exclamation with
            ' OK.
            Case EnumDef.MessageBoxTextMode.NOT_SELECTED

                text = "指定されていません。"
                icon = MessageBoxIcon.Exclamation
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.REQUERED_FIELD

                text = "入力必須です。"
                icon = MessageBoxIcon.Exclamation
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.ENDDATE_REL_STARTDATE

                text = "開始日時は終了日時と同じかそれ以下でないといけません。"
                icon = MessageBoxIcon.Exclamation
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.TOO_MUCH_CHARS

                text = "文字を超えています。指定文字数以上は入力できません。"
                icon = MessageBoxIcon.Exclamation
                btn = MessageBoxButtons.OK

            Case EnumDef.MessageBoxTextMode.NOT_FOUND_PROD

                text = "商品が登録されていません。商品登録で商品を登録して下さい。"
                icon = MessageBoxIcon.Exclamation
                btn = MessageBoxButtons.OK

        End Select

        ' The value is returned without an As clause on the function, so callers receive it as
        ' Object and rely on assigning or appending it to a String.
        Return text

    End Function

    ''' <summary>
    ''' An unlisted value returns MessageBoxIcon.None, the zero value.
    ''' </summary>
    Private Shared Function MessageBoxIconMode_To_MessageBoxIcon( _
                 ByVal icon As EnumDef.MessageBoxIconMode) As MessageBoxIcon

        Dim msgIcon As MessageBoxIcon

        Select Case icon

            ' In Windows Forms, MessageBoxIcon.Error shares its value with Hand and Stop, and
            ' Warning shares its value with Exclamation. So WARNING shows the same glyph as the
            ' input-check messages above.
            Case EnumDef.MessageBoxIconMode.ERROR_ICON

                msgIcon = MessageBoxIcon.Error

            Case EnumDef.MessageBoxIconMode.WARNING

                msgIcon = MessageBoxIcon.Warning

            Case EnumDef.MessageBoxIconMode.INFORMATION

                msgIcon = MessageBoxIcon.Information

            Case EnumDef.MessageBoxIconMode.QUESTION

                msgIcon = MessageBoxIcon.Question

        End Select

        Return msgIcon

    End Function

End Class
