<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataExtract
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
        Dim appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgvExtract = New System.Windows.Forms.DataGridView
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.smiCsvCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.smiTabCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnSendMail = New System.Windows.Forms.Button
        Me.btnMail2ReleaseCheck = New System.Windows.Forms.Button
        Me.btnMail1ReleaseCheck = New System.Windows.Forms.Button
        Me.btnMail2AllCheck = New System.Windows.Forms.Button
        Me.btnMail1AllCheck = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnReturn = New System.Windows.Forms.Button
        Me.btnSaveCsvFileSelect = New System.Windows.Forms.Button
        Me.btnSaveCsvFileAll = New System.Windows.Forms.Button
        CType(Me.dgvExtract, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvExtract
        '
        Me.dgvExtract.AllowUserToAddRows = False
        Me.dgvExtract.AllowUserToDeleteRows = False
        Me.dgvExtract.AllowUserToOrderColumns = True
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.dgvExtract.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.dgvExtract.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvExtract.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
        Me.dgvExtract.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExtract.ContextMenuStrip = Me.cmsMenu
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvExtract.DefaultCellStyle = dataGridViewCellStyle3
        Me.dgvExtract.Location = New System.Drawing.Point(12, 12)
        Me.dgvExtract.Name = "dgvExtract"
        Me.dgvExtract.ReadOnly = True
        dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        dataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvExtract.RowHeadersDefaultCellStyle = dataGridViewCellStyle4
        Me.dgvExtract.RowTemplate.Height = 21
        Me.dgvExtract.Size = New System.Drawing.Size(768, 422)
        Me.dgvExtract.TabIndex = 1
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiCsvCopy, Me.smiTabCopy})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(219, 48)
        '
        'smiCsvCopy
        '
        Me.smiCsvCopy.Name = "smiCsvCopy"
        Me.smiCsvCopy.Size = New System.Drawing.Size(218, 22)
        Me.smiCsvCopy.Text = "CSV形式コピー"
        Me.smiCsvCopy.ToolTipText = "選択しているデータをCSV形式でクリップボードにコピーします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリップボードのデータはExcel等に貼り付けることができます。"
        '
        'smiTabCopy
        '
        Me.smiTabCopy.Name = "smiTabCopy"
        Me.smiTabCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.smiTabCopy.Size = New System.Drawing.Size(218, 22)
        Me.smiTabCopy.Text = "タブ区切り形式でコピー"
        Me.smiTabCopy.ToolTipText = "選択しているデータをタブ区切り形式でクリップボードにコピーします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "クリップボードのデータはExcel等に貼り付けることができます。"
        '
        'UltraGroupBox1
        '
        appearance2.BackColor = System.Drawing.Color.White
        appearance2.BackColor2 = System.Drawing.Color.White
        appearance2.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = appearance2
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.Solid
        Me.UltraGroupBox1.Controls.Add(Me.btnSendMail)
        Me.UltraGroupBox1.Controls.Add(Me.btnMail2ReleaseCheck)
        Me.UltraGroupBox1.Controls.Add(Me.btnMail1ReleaseCheck)
        Me.UltraGroupBox1.Controls.Add(Me.btnMail2AllCheck)
        Me.UltraGroupBox1.Controls.Add(Me.btnMail1AllCheck)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(792, 518)
        Me.UltraGroupBox1.TabIndex = 253
        '
        'btnSendMail
        '
        Me.btnSendMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSendMail.FlatAppearance.BorderSize = 0
        Me.btnSendMail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSendMail.Image = My.Resources.Resources.mail_send_48
        Me.btnSendMail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSendMail.Location = New System.Drawing.Point(195, 446)
        Me.btnSendMail.Name = "btnSendMail"
        Me.btnSendMail.Size = New System.Drawing.Size(126, 65)
        Me.btnSendMail.TabIndex = 256
        Me.btnSendMail.Text = "チェックされたメールアドレスにメール一括送信"
        Me.btnSendMail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnSendMail, "チェックされたメールアドレスをBCCとしてメールを一括送信します。")
        Me.btnSendMail.UseVisualStyleBackColor = True
        '
        'btnMail2ReleaseCheck
        '
        Me.btnMail2ReleaseCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMail2ReleaseCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnMail2ReleaseCheck.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMail2ReleaseCheck.FlatAppearance.BorderSize = 0
        Me.btnMail2ReleaseCheck.Image = My.Resources.Resources.square_b_32
        Me.btnMail2ReleaseCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMail2ReleaseCheck.Location = New System.Drawing.Point(104, 479)
        Me.btnMail2ReleaseCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMail2ReleaseCheck.Name = "btnMail2ReleaseCheck"
        Me.btnMail2ReleaseCheck.Size = New System.Drawing.Size(84, 36)
        Me.btnMail2ReleaseCheck.TabIndex = 255
        Me.btnMail2ReleaseCheck.Text = "メール2全解除"
        Me.btnMail2ReleaseCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMail2ReleaseCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMail2ReleaseCheck.UseVisualStyleBackColor = False
        '
        'btnMail1ReleaseCheck
        '
        Me.btnMail1ReleaseCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMail1ReleaseCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnMail1ReleaseCheck.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMail1ReleaseCheck.FlatAppearance.BorderSize = 0
        Me.btnMail1ReleaseCheck.Image = My.Resources.Resources.square_b_32
        Me.btnMail1ReleaseCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMail1ReleaseCheck.Location = New System.Drawing.Point(104, 439)
        Me.btnMail1ReleaseCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMail1ReleaseCheck.Name = "btnMail1ReleaseCheck"
        Me.btnMail1ReleaseCheck.Size = New System.Drawing.Size(84, 36)
        Me.btnMail1ReleaseCheck.TabIndex = 255
        Me.btnMail1ReleaseCheck.Text = "メール1全解除"
        Me.btnMail1ReleaseCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMail1ReleaseCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMail1ReleaseCheck.UseVisualStyleBackColor = False
        '
        'btnMail2AllCheck
        '
        Me.btnMail2AllCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMail2AllCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnMail2AllCheck.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMail2AllCheck.FlatAppearance.BorderSize = 0
        Me.btnMail2AllCheck.Image = My.Resources.Resources.check_white_check_b_32
        Me.btnMail2AllCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMail2AllCheck.Location = New System.Drawing.Point(14, 479)
        Me.btnMail2AllCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMail2AllCheck.Name = "btnMail2AllCheck"
        Me.btnMail2AllCheck.Size = New System.Drawing.Size(82, 36)
        Me.btnMail2AllCheck.TabIndex = 254
        Me.btnMail2AllCheck.Text = "メール2全選択"
        Me.btnMail2AllCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMail2AllCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMail2AllCheck.UseVisualStyleBackColor = False
        '
        'btnMail1AllCheck
        '
        Me.btnMail1AllCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMail1AllCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnMail1AllCheck.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMail1AllCheck.FlatAppearance.BorderSize = 0
        Me.btnMail1AllCheck.Image = My.Resources.Resources.check_white_check_b_32
        Me.btnMail1AllCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMail1AllCheck.Location = New System.Drawing.Point(14, 439)
        Me.btnMail1AllCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMail1AllCheck.Name = "btnMail1AllCheck"
        Me.btnMail1AllCheck.Size = New System.Drawing.Size(82, 36)
        Me.btnMail1AllCheck.TabIndex = 254
        Me.btnMail1AllCheck.Text = "メール1全選択"
        Me.btnMail1AllCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMail1AllCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnMail1AllCheck.UseVisualStyleBackColor = False
        '
        'btnReturn
        '
        Me.btnReturn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReturn.AutoSize = True
        Me.btnReturn.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnReturn.BackColor = System.Drawing.Color.White
        Me.btnReturn.FlatAppearance.BorderSize = 0
        Me.btnReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReturn.Image = My.Resources.Resources.fast_left_b_48
        Me.btnReturn.Location = New System.Drawing.Point(726, 440)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(54, 74)
        Me.btnReturn.TabIndex = 252
        Me.btnReturn.Text = "戻　る"
        Me.btnReturn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnReturn, "メインフォームに戻ります。")
        Me.btnReturn.UseVisualStyleBackColor = False
        '
        'btnSaveCsvFileSelect
        '
        Me.btnSaveCsvFileSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveCsvFileSelect.BackColor = System.Drawing.Color.White
        Me.btnSaveCsvFileSelect.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSaveCsvFileSelect.FlatAppearance.BorderSize = 0
        Me.btnSaveCsvFileSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveCsvFileSelect.Image = My.Resources.Resources.win_grille_pen_b_48
        Me.btnSaveCsvFileSelect.Location = New System.Drawing.Point(585, 449)
        Me.btnSaveCsvFileSelect.Name = "btnSaveCsvFileSelect"
        Me.btnSaveCsvFileSelect.Size = New System.Drawing.Size(125, 65)
        Me.btnSaveCsvFileSelect.TabIndex = 3
        Me.btnSaveCsvFileSelect.Text = "選択範囲をCSVファイルに保存"
        Me.btnSaveCsvFileSelect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveCsvFileSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnSaveCsvFileSelect, "選択した範囲のみをCSVファイルとして保存します。")
        Me.btnSaveCsvFileSelect.UseVisualStyleBackColor = False
        '
        'btnSaveCsvFileAll
        '
        Me.btnSaveCsvFileAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveCsvFileAll.BackColor = System.Drawing.Color.White
        Me.btnSaveCsvFileAll.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSaveCsvFileAll.FlatAppearance.BorderSize = 0
        Me.btnSaveCsvFileAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveCsvFileAll.Image = My.Resources.Resources.win_grille_bl_b_48
        Me.btnSaveCsvFileAll.Location = New System.Drawing.Point(453, 449)
        Me.btnSaveCsvFileAll.Name = "btnSaveCsvFileAll"
        Me.btnSaveCsvFileAll.Size = New System.Drawing.Size(125, 65)
        Me.btnSaveCsvFileAll.TabIndex = 3
        Me.btnSaveCsvFileAll.Text = "全てをCSVファイルに保存"
        Me.btnSaveCsvFileAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveCsvFileAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnSaveCsvFileAll, "表示している全データをCSVファイルとして保存します。")
        Me.btnSaveCsvFileAll.UseVisualStyleBackColor = False
        '
        'frmDataExtract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 518)
        Me.Controls.Add(Me.btnReturn)
        Me.Controls.Add(Me.btnSaveCsvFileSelect)
        Me.Controls.Add(Me.btnSaveCsvFileAll)
        Me.Controls.Add(Me.dgvExtract)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.Name = "frmDataExtract"
        CType(Me.dgvExtract, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvExtract As System.Windows.Forms.DataGridView
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents smiCsvCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSaveCsvFileSelect As System.Windows.Forms.Button
    Friend WithEvents btnSaveCsvFileAll As System.Windows.Forms.Button
    Friend WithEvents smiTabCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSendMail As System.Windows.Forms.Button
    Friend WithEvents btnMail2ReleaseCheck As System.Windows.Forms.Button
    Friend WithEvents btnMail1ReleaseCheck As System.Windows.Forms.Button
    Friend WithEvents btnMail2AllCheck As System.Windows.Forms.Button
    Friend WithEvents btnMail1AllCheck As System.Windows.Forms.Button
End Class
