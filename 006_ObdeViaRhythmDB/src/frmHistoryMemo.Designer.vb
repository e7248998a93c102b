<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistoryMemo
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pctMemoFile = New System.Windows.Forms.PictureBox
        Me.btnRefFile = New System.Windows.Forms.Button
        Me.lnkFile = New System.Windows.Forms.LinkLabel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBody = New System.Windows.Forms.TextBox
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.udtHistoryDate = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
        Me.btnReturn = New System.Windows.Forms.Button
        Me.btnEntryItem = New System.Windows.Forms.Button
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.pctMemoFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udtHistoryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pctMemoFile
        '
        Me.pctMemoFile.BackColor = System.Drawing.Color.Transparent
        Me.pctMemoFile.Image = My.Resources.Resources.ファイルオープン
        Me.pctMemoFile.Location = New System.Drawing.Point(57, 201)
        Me.pctMemoFile.Name = "pctMemoFile"
        Me.pctMemoFile.Size = New System.Drawing.Size(29, 26)
        Me.pctMemoFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctMemoFile.TabIndex = 236
        Me.pctMemoFile.TabStop = False
        Me.pctMemoFile.Visible = False
        '
        'btnRefFile
        '
        Me.btnRefFile.BackColor = System.Drawing.Color.Transparent
        Me.btnRefFile.Location = New System.Drawing.Point(302, 203)
        Me.btnRefFile.Name = "btnRefFile"
        Me.btnRefFile.Size = New System.Drawing.Size(42, 21)
        Me.btnRefFile.TabIndex = 5
        Me.btnRefFile.Text = "参照"
        Me.btnRefFile.UseVisualStyleBackColor = False
        '
        'lnkFile
        '
        Me.lnkFile.BackColor = System.Drawing.Color.Transparent
        Me.lnkFile.Location = New System.Drawing.Point(87, 207)
        Me.lnkFile.Name = "lnkFile"
        Me.lnkFile.Size = New System.Drawing.Size(210, 16)
        Me.lnkFile.TabIndex = 4
        Me.lnkFile.TabStop = True
        Me.lnkFile.Text = "LinkLabel1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 24)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "・関連" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ファイル"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "・メモ"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 12)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "・件名"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "・日付"
        '
        'txtBody
        '
        Me.txtBody.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBody.Location = New System.Drawing.Point(57, 64)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBody.Size = New System.Drawing.Size(240, 130)
        Me.txtBody.TabIndex = 3
        Me.txtBody.Text = "123456789012345678901234567890"
        '
        'txtSubject
        '
        Me.txtSubject.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSubject.Location = New System.Drawing.Point(57, 39)
        Me.txtSubject.MaxLength = 50
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(240, 19)
        Me.txtSubject.TabIndex = 2
        '
        'udtHistoryDate
        '
        Me.udtHistoryDate.Location = New System.Drawing.Point(57, 12)
        Me.udtHistoryDate.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.udtHistoryDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.udtHistoryDate.Name = "udtHistoryDate"
        Me.udtHistoryDate.Nullable = False
        Me.udtHistoryDate.Size = New System.Drawing.Size(133, 21)
        Me.udtHistoryDate.TabIndex = 1
        '
        'btnReturn
        '
        Me.btnReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReturn.AutoSize = True
        Me.btnReturn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnReturn.BackColor = System.Drawing.Color.Transparent
        Me.btnReturn.FlatAppearance.BorderSize = 0
        Me.btnReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReturn.Image = My.Resources.Resources.fast_left_b_48
        Me.btnReturn.Location = New System.Drawing.Point(291, 234)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(54, 74)
        Me.btnReturn.TabIndex = 7
        Me.btnReturn.Text = "戻　る"
        Me.btnReturn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnReturn, "メインフォームに戻ります。")
        Me.btnReturn.UseVisualStyleBackColor = False
        '
        'btnEntryItem
        '
        Me.btnEntryItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEntryItem.AutoSize = True
        Me.btnEntryItem.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEntryItem.BackColor = System.Drawing.Color.Transparent
        Me.btnEntryItem.FlatAppearance.BorderSize = 0
        Me.btnEntryItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntryItem.Image = My.Resources.Resources.save_b_48
        Me.btnEntryItem.Location = New System.Drawing.Point(221, 238)
        Me.btnEntryItem.Name = "btnEntryItem"
        Me.btnEntryItem.Size = New System.Drawing.Size(54, 70)
        Me.btnEntryItem.TabIndex = 6
        Me.btnEntryItem.Text = "登　録"
        Me.btnEntryItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEntryItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip.SetToolTip(Me.btnEntryItem, "入力した内容で登録します。")
        Me.btnEntryItem.UseVisualStyleBackColor = False
        '
        'frmHistoryMemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(356, 312)
        Me.Controls.Add(Me.pctMemoFile)
        Me.Controls.Add(Me.btnRefFile)
        Me.Controls.Add(Me.txtBody)
        Me.Controls.Add(Me.lnkFile)
        Me.Controls.Add(Me.btnEntryItem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnReturn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.udtHistoryDate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHistoryMemo"
        Me.Text = "frmHistoryMemo"
        CType(Me.pctMemoFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udtHistoryDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnEntryItem As System.Windows.Forms.Button
    Friend WithEvents udtHistoryDate As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents btnRefFile As System.Windows.Forms.Button
    Friend WithEvents lnkFile As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents pctMemoFile As System.Windows.Forms.PictureBox
End Class
