''' <summary>
''' 例外ハンドリングクラス
''' </summary>
''' <remarks></remarks>
Public Class ExceptionErrLogOut

    ''' <summary>未処理例外発生時のメッセージ</summary>
    Private Const c_strErrMsg As String = "予期しないエラーが発生しました。" & vbCrLf & _
                                         "アプリケーションを終了します。" & vbCrLf & _
                                         "このエラーが度々発生する場合は開発元にご連絡ください。" & vbCrLf & vbCrLf & "エラー内容:"

    ''' <summary>
    ''' Both handlers and OutPutLogErr read this shared field, for the message box and for the event
    ''' source name, so it should be set before the handlers are attached. Until then it holds 0,
    ''' which is not a member of the product enum.
    ''' </summary>
    Public Shared m_ProductName As EnumDef.ProductName


    ''' <summary>
    ''' 未処理例外のハンドリング
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Shared Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        ' The signature fits Application.ThreadException. An ApplicationException or a type
        ' derived from it is shown as a warning and the application keeps running. Any other
        ' exception is shown with the fixed prefix, logged, and ends the process with exit code
        ' -1.
        If TypeOf e.Exception Is ApplicationException Then
            MessageBox_Rhythm.Show(m_ProductName, e.Exception.Message, EnumDef.MessageBoxIconMode.Warn)
        Else
            '未処理のエラーが発生しました。
            MessageBox_Rhythm.Show(m_ProductName, c_strErrMsg & e.Exception.Message, EnumDef.MessageBoxIconMode.Err)

            'イベントログにエラー内容を書き込む
            ExceptionErrLogOut.OutPutLogErr(e.Exception)

            Environment.Exit(-1)
        End If
    End Sub

    ''' <summary>
    ''' 未処理例外処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Shared Sub Application_UnhandledException(ByVal sender As Object, ByVal e As System.UnhandledExceptionEventArgs)
        ' ExceptionObject is typed as Object. The Nothing check skips all handling when it holds
        ' no exception.
        Dim ex As Exception = CType(e.ExceptionObject, Exception)
        If ex IsNot Nothing Then
            If TypeOf ex Is ApplicationException Then
                MessageBox_Rhythm.Show(m_ProductName, ex.Message, EnumDef.MessageBoxIconMode.Warn)
            Else
                '未処理のエラーが発生しました。
                MessageBox_Rhythm.Show(m_ProductName, c_strErrMsg & ex.Message, EnumDef.MessageBoxIconMode.Err)

                'イベントログにエラー内容を書き込む
                ExceptionErrLogOut.OutPutLogErr(ex)

                Environment.Exit(-1)
            End If
        End If
    End Sub

    ''' <summary>
    '''  例外ログ出力（イベントログ）
    ''' </summary>
    ''' <param name="e">出力する例外オブジェクト</param>
    ''' <remarks></remarks>
    Public Shared Sub OutPutLogErr(ByVal e As Exception)

        Try
            ' The event source name is the product's display text from ProdcutName.
            Dim strLogName As String = CStr(GetEnumLiteral.ProdcutName(m_ProductName))

            ' The source is created first because WriteEntry writes under that source name.
            If Not EventLog.SourceExists(strLogName) Then    'イベントソースの作成
                EventLog.CreateEventSource(strLogName, "")
            End If

            Dim strLocation As String   'エラー内容とスタックトレースを示す文字列
            Dim bytAppDate() As Byte = {}   'イベントに付加するバイナリデータ
            'エラー時書き込み用
            strLocation = "例外：" & vbCrLf _
                        & e.Message & vbCrLf _
                        & "例外スタックトレース" & vbCrLf _
                        & e.StackTrace & vbCrLf

            ' Only one level of inner exception is written. Deeper inner exceptions are not
            ' appended.
            If e.InnerException IsNot Nothing Then
                'ネストのエラー時書き込み用
                strLocation = strLocation & "InnerException:" & vbCrLf & e.InnerException.Message & vbCrLf _
                            & "InnerExceptionスタックトレース:" & vbCrLf & e.InnerException.StackTrace
            End If

            ' Any failure in the lookup, the creation or the write ends in the empty Catch, so
            ' logging never throws to its caller. This matters because the handlers call it right
            ' before ending the process.
            EventLog.WriteEntry(strLogName, strLocation, EventLogEntryType.Error, 1, CShort(1000), bytAppDate)

        Catch ex As Exception

        End Try

    End Sub

End Class
