' Shows one customer's name and prints that customer's history memos as a report. Callers pass in
' the customer table, the note table and the MDI parent through write-only properties before
' showing the form. Load clears the screen and then fills the label from the first customer row.
' The print button builds the report from every note, or from a date-filtered view of them when
' the checkbox is on, and shows it in a maximized report window inside the MDI parent. It then
' closes this form.
Imports ObdeVia.Rhythm.Shared.EnumDef
Imports ObdeVia.Rhythm.Shared

Public Class frmPrintMemo


    ''' <summary>顧客情報</summary>
    Private m_dtCustomer As RhythmDBDataSet.CustomerDataTable
    ''' <summary>顧客履歴メモ情報</summary>
    Private m_dtNote As RhythmDBDataSet.CustomerNoteDataTable

    ''' <summary>
    ''' This is the parent for the report window. The MDI property sets it, and PrintMemo replaces
    ''' it with a new window when no open form is named MDIParent.
    ''' </summary>
    Private m_frmMDI As MDIParent

    ''' <summary>履歴メモ区分（受電[1]、傾聴[2]、入庫[3]、回収[4]、入金[5]、解約[6]、自社[9]）</summary>
    Private m_bytResultDiv As Byte
    ''' <summary>フォームを修正したか否か</summary>
    Private m_blnModify As Boolean = False
    ''' <summary>修正イベントの有効／無効設定</summary>
    ''' <remarks></remarks>
    Private m_blnNoModifyEvent As Boolean = False


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     フォームロード処理</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Private Sub frmInputResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' 修正フラグをクリア
        m_blnModify = False

        ' 内容をクリア
        Call DispClear()

        ' 内容を表示
        Call DispAppointment()


    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     画面情報の表示クリア</summary>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Private Sub DispClear()

        '修正フラグを一時保存してからクリア（OFFする）
        Dim blnNoModify As Boolean = m_blnNoModifyEvent
        ' 修正イベントを無効化
        m_blnNoModifyEvent = True

        ' These resets run while modify events are suppressed. If the box was checked, unchecking
        ' it raises CheckedChanged, which disables the note grid.
        lblCustomer.Text = ""
        chkInputNote.Checked = False

        ' 修正イベントの有効／無効設定を元に戻す
        m_blnNoModifyEvent = blnNoModify

    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     画面情報の表示</summary>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Private Sub DispAppointment()
        ' Customer must be set with at least one row before the form loads, because only row 0 is
        ' read here and an empty or unset table fails.
        lblCustomer.Text = m_dtCustomer(0).CustomerName
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     画面破棄処理</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Private Sub frmInputResult_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     データの取得・格納</summary>
    ''' <value></value>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public WriteOnly Property Customer() As RhythmDBDataSet.CustomerDataTable
        Set(ByVal value As RhythmDBDataSet.CustomerDataTable)
            ' The table is kept and read later by DispAppointment and PrintMemo, so it must be
            ' assigned before Show.
            m_dtCustomer = value
        End Set
    End Property


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     データの取得・格納</summary>
    ''' <value></value>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public WriteOnly Property NoteList() As RhythmDBDataSet.CustomerNoteDataTable
        Set(ByVal value As RhythmDBDataSet.CustomerNoteDataTable)
            ' PrintMemo reads this table as the report source, either whole or through a date
            ' filter.
            m_dtNote = value
        End Set
    End Property


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     MDIをセットします。</summary>
    ''' <value></value>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2008/10/30</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Public WriteOnly Property MDI() As MDIParent
        Set(ByVal value As MDIParent)
            m_frmMDI = value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     戻るボタン押下</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnReturn.Click

        Me.Close()

    End Sub


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     印刷ボタン押下</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    ''' <history>
    ''' <para>作成　2010/03/12</para>
    ''' </history>
    ''' -----------------------------------------------------------------------------
    Private Sub btnEntryItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles btnPrint.Click


        ' PrintMemo can return early without showing a report when no memos match, but the form
        ' still closes in both cases.
        Call PrintMemo()

        Me.Close()


    End Sub

    Private Sub chkInputNote_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInputNote.CheckedChanged

        ' This local hides the chkInputNote field inside the handler. The sender is the checkbox
        ' that raised the event.
        Dim chkInputNote As CheckBox = DirectCast(sender, CheckBox)
        ' The same checked state decides in PrintMemo whether the date range is applied.
        ugrCustomerNote.Enabled = chkInputNote.Checked

    End Sub

    Private Sub PrintMemo()

        Dim frm As New frmReport
        Dim rpt As New CustomerMemoReport

        rpt.txtHeadTitle.Text = "顧客メモリスト"
        rpt.txtHeadDate.Text = ""
        rpt.txtHeadCompanyName.Text = ""
        ' As in DispAppointment, only the first customer row supplies the name.
        rpt.txtCustomer.Text = "顧客名　" & m_dtCustomer(0).CustomerName & " 様"

        Dim dt As DataTable

        If chkInputNote.Checked Then
            ' The header shows the range from the two pickers, formatted as dates only.
            rpt.txtDateScope.Text = dtpFrom.Value.ToString("yyyy/MM/dd") & "～" & dtpTo.Value.ToString("yyyy/MM/dd")
            Dim dv As New DataView
            dv.Table = m_dtNote
            ' ActDate is compared with eight-digit yyyyMMdd numbers built from the pickers. Both
            ' ends are inclusive and any time of day is dropped. This assumes ActDate holds dates
            ' in that numeric form.
            dv.RowFilter = "ActDate >= " & dtpFrom.Value.ToString("yyyyMMdd") & "and ActDate <= " & dtpTo.Value.ToString("yyyyMMdd")
            ' ToTable copies only the rows that pass the filter into a new table, which then
            ' becomes the report source.
            dt = dv.ToTable()
        Else
            rpt.txtDateScope.Text = ""

            ' With the filter off, every note row is reported.
            dt = m_dtNote
        End If

        ' This catches an empty filter result or an empty note table. A message is shown and the
        ' method returns before the report or any window is created.
        If dt.Rows.Count <= 0 Then
            MessageBox_Rhythm.Show("履歴メモが抽出されませんでした。", MessageBoxIconMode.Informational)
            Exit Sub
        End If

        rpt.DataSource = dt
        ' Run must finish generating the document before the viewer is given it.
        rpt.Run()
        frm.Text = "顧客メモレポート"
        frm.Viewer.Document = rpt.Document

        Dim appOpenFlag As Boolean = False
        ' Open forms are matched by their Name, not by type, to find an existing main window.
        For Each f As Form In My.Application.OpenForms

            If f.Name = "MDIParent" Then
                'メインフォームが開かれていればTrue
                appOpenFlag = True
                ' When a match is found, m_frmMDI stays as set through the MDI property, not the
                ' form that was found.
                Exit For
            End If

        Next

        'メインフォームが開かれていなければ
        If appOpenFlag = False Then
            'メインフォームを新規格納
            m_frmMDI = New MDIParent
            'メインフォームを最大化
            m_frmMDI.WindowState = FormWindowState.Maximized
            'メインフォームを表示
            m_frmMDI.Show()
            ' Only the newly created main window is set to stay on top.
            m_frmMDI.TopMost = True
        End If

        ' The report window becomes an MDI child of whichever parent m_frmMDI now holds.
        frm.MdiParent = m_frmMDI
        frm.WindowState = FormWindowState.Maximized
        frm.Show()


    End Sub

End Class
