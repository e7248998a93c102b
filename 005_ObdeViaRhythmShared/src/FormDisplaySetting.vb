''' <summary>
''' Places a form in the centre of the screen or of its owner and sets its caption. SubFormDispInit
''' uses the owner's position, icon and caption when the form has an owner. Otherwise it falls back
''' to FormDispCenter and builds the caption from the product name. Both methods catch failures and
''' pass them to ExceptionErrLogOut.OutPutLogErr instead of throwing.
''' </summary>
Public Class FormDisplaySetting

    ''' <summary>
    ''' フォーム画面表示センタリング共通処理
    ''' </summary>
    ''' <param name="frm">対象フォーム</param>
    ''' <remarks>メインフォームサイズに依存しない表示位置指定共通処理</remarks>
    Public Shared Sub FormDispCenter(ByRef frm As Form)

        Try

            ' A manual start position makes the form keep the Location set below instead of the
            ' default placement.
            frm.StartPosition = FormStartPosition.Manual
            ' CInt rounds halves to even. A 1024-wide screen and a 401-wide form give 512 − 200.5
            ' = 311.5, which becomes 312.
            Dim desktopWidth As Integer = CInt((Screen.GetBounds(frm).Width / 2) - (frm.Size.Width / 2))
            Dim desktopHeight As Integer = CInt((Screen.GetBounds(frm).Height / 2) - (frm.Size.Height / 2))
            'フォームをその位置に移動する
            frm.Location = New Point(desktopWidth, desktopHeight)

        Catch ex As Exception
            '例外ログ出力
            ExceptionErrLogOut.OutPutLogErr(ex)
        End Try
    End Sub

    ''' <summary>
    ''' サブ画面Formタイトル・ステータス共通
    ''' </summary>
    ''' <param name="frm">対象フォーム</param>
    ''' <param name="strTitleName">サブ画面自身のタイトル名</param>
    ''' <param name="prd">製品</param>
    ''' <remarks></remarks>
    Public Shared Sub SubFormDispInit(ByRef frm As Form, ByVal strTitleName As String, ByVal prd As EnumDef.ProductName)

        Try
            ' Integer division centres the form on its owner. An owner at Left 100 with Width 800
            ' and a 401-wide form gives 100 + 399 \ 2 = 299.
            If frm.Owner Is Nothing = False Then
                frm.StartPosition = FormStartPosition.Manual

                'メインウィンドウの中央に配置
                frm.Left = frm.Owner.Left + (frm.Owner.Width - frm.Width) \ 2
                frm.Top = frm.Owner.Top + (frm.Owner.Height - frm.Height) \ 2

                frm.Icon = frm.Owner.Icon
                frm.Text = frm.Owner.Text & " - " & strTitleName
            Else
                '親がないときの処理（デスクトップの中央）
                Call FormDispCenter(frm)

                ' prd is used only here, when there is no owner to copy the caption and icon from.
                frm.Text = GetEnumLiteral.ProdcutName(prd) & " - " & strTitleName
            End If
        Catch ex As Exception
            '例外ログ出力
            ExceptionErrLogOut.OutPutLogErr(ex)
        End Try
    End Sub

End Class
