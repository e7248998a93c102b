<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataImport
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvDataImport = New System.Windows.Forms.DataGridView()
        Me.chkTitleHeader = New System.Windows.Forms.CheckBox()
        Me.btnAutoNumber = New System.Windows.Forms.Button()
        Me.btnClearCustomerNo = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnReleaseCheck = New System.Windows.Forms.Button()
        Me.btnAllCheck = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnSample = New System.Windows.Forms.Button()
        Me.btnReturn = New System.Windows.Forms.Button()
        Me.btnReadCsvFile = New System.Windows.Forms.Button()
        CType(Me.dgvDataImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvDataImport
        '
        Me.dgvDataImport.AllowDrop = True
        Me.dgvDataImport.AllowUserToAddRows = False
        Me.dgvDataImport.AllowUserToDeleteRows = False
        Me.dgvDataImport.AllowUserToOrderColumns = True
        Me.dgvDataImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgvDataImport.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDataImport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvDataImport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDataImport.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDataImport.EnableHeadersVisualStyles = False
        Me.dgvDataImport.Location = New System.Drawing.Point(34, 71)
        Me.dgvDataImport.Name = "dgvDataImport"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.MistyRose
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDataImport.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDataImport.RowHeadersVisible = False
        Me.dgvDataImport.RowTemplate.Height = 21
        Me.dgvDataImport.Size = New System.Drawing.Size(946, 340)
        Me.dgvDataImport.TabIndex = 2
        '
        'chkTitleHeader
        '
        Me.chkTitleHeader.Checked = True
        Me.chkTitleHeader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTitleHeader.Location = New System.Drawing.Point(667, 41)
        Me.chkTitleHeader.Name = "chkTitleHeader"
        Me.chkTitleHeader.Size = New System.Drawing.Size(214, 24)
        Me.chkTitleHeader.TabIndex = 255
        Me.chkTitleHeader.Text = "１行目は列名なので取り込まない"
        Me.chkTitleHeader.UseVisualStyleBackColor = True
        Me.chkTitleHeader.Visible = False
        '
        'btnAutoNumber
        '
        Me.btnAutoNumber.BackColor = System.Drawing.Color.Transparent
        Me.btnAutoNumber.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAutoNumber.Location = New System.Drawing.Point(298, 36)
        Me.btnAutoNumber.Name = "btnAutoNumber"
        Me.btnAutoNumber.Size = New System.Drawing.Size(119, 29)
        Me.btnAutoNumber.TabIndex = 261
        Me.btnAutoNumber.Text = "顧客№を自動採番"
        Me.ToolTip.SetToolTip(Me.btnAutoNumber, "顧客№を自動的に割り振ります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "読込んだデータに顧客№が割り振られている場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "重複する可" & _
                "能性があるので、自動で割り振ることができません。")
        Me.btnAutoNumber.UseVisualStyleBackColor = False
        '
        'btnClearCustomerNo
        '
        Me.btnClearCustomerNo.BackColor = System.Drawing.Color.Transparent
        Me.btnClearCustomerNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearCustomerNo.Location = New System.Drawing.Point(426, 36)
        Me.btnClearCustomerNo.Name = "btnClearCustomerNo"
        Me.btnClearCustomerNo.Size = New System.Drawing.Size(119, 29)
        Me.btnClearCustomerNo.TabIndex = 262
        Me.btnClearCustomerNo.Text = "顧客№を全クリア"
        Me.ToolTip.SetToolTip(Me.btnClearCustomerNo, "表示している顧客№を全部クリアします。")
        Me.btnClearCustomerNo.UseVisualStyleBackColor = False
        '
        'btnReleaseCheck
        '
        Me.btnReleaseCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnReleaseCheck.Image = My.Resources.Resources.square_b_32
        Me.btnReleaseCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReleaseCheck.Location = New System.Drawing.Point(170, 36)
        Me.btnReleaseCheck.Name = "btnReleaseCheck"
        Me.btnReleaseCheck.Size = New System.Drawing.Size(119, 29)
        Me.btnReleaseCheck.TabIndex = 259
        Me.btnReleaseCheck.Text = "全解除"
        Me.ToolTip.SetToolTip(Me.btnReleaseCheck, "インポート除外に全チェックを解除します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnReleaseCheck.UseVisualStyleBackColor = False
        '
        'btnAllCheck
        '
        Me.btnAllCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnAllCheck.Image = My.Resources.Resources.check_white_check_b_32
        Me.btnAllCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAllCheck.Location = New System.Drawing.Point(42, 36)
        Me.btnAllCheck.Name = "btnAllCheck"
        Me.btnAllCheck.Size = New System.Drawing.Size(119, 29)
        Me.btnAllCheck.TabIndex = 258
        Me.btnAllCheck.Text = "全チェック"
        Me.ToolTip.SetToolTip(Me.btnAllCheck, "インポート除外に全チェックをつけます。")
        Me.btnAllCheck.UseVisualStyleBackColor = False
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.AutoSize = True
        Me.btnImport.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImport.BackColor = System.Drawing.Color.Transparent
        Me.btnImport.Enabled = False
        Me.btnImport.FlatAppearance.BorderSize = 0
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Image = My.Resources.Resources.reload_b_48
        Me.btnImport.Location = New System.Drawing.Point(882, 423)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(61, 70)
        Me.btnImport.TabIndex = 257
        Me.btnImport.Text = "インポート"
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnImport.UseVisualStyleBackColor = False
        '
        'btnSample
        '
        Me.btnSample.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSample.AutoSize = True
        Me.btnSample.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSample.BackColor = System.Drawing.Color.Transparent
        Me.btnSample.FlatAppearance.BorderSize = 0
        Me.btnSample.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSample.Image = My.Resources.Resources.file_text1_b_48
        Me.btnSample.Location = New System.Drawing.Point(723, 423)
        Me.btnSample.Name = "btnSample"
        Me.btnSample.Size = New System.Drawing.Size(83, 70)
        Me.btnSample.TabIndex = 256
        Me.btnSample.Text = "ﾚｲｱｳﾄｻﾝﾌﾟﾙ"
        Me.btnSample.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSample.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSample.UseVisualStyleBackColor = False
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
        Me.btnReturn.Location = New System.Drawing.Point(957, 419)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(54, 74)
        Me.btnReturn.TabIndex = 254
        Me.btnReturn.Text = "戻　る"
        Me.btnReturn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReturn.UseVisualStyleBackColor = False
        '
        'btnReadCsvFile
        '
        Me.btnReadCsvFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReadCsvFile.AutoSize = True
        Me.btnReadCsvFile.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnReadCsvFile.BackColor = System.Drawing.Color.Transparent
        Me.btnReadCsvFile.FlatAppearance.BorderSize = 0
        Me.btnReadCsvFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReadCsvFile.Image = My.Resources.Resources.win_grille_pen_b_48
        Me.btnReadCsvFile.Location = New System.Drawing.Point(812, 423)
        Me.btnReadCsvFile.Name = "btnReadCsvFile"
        Me.btnReadCsvFile.Size = New System.Drawing.Size(54, 70)
        Me.btnReadCsvFile.TabIndex = 253
        Me.btnReadCsvFile.Text = " 読込み"
        Me.btnReadCsvFile.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReadCsvFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnReadCsvFile.UseVisualStyleBackColor = False
        '
        'frmDataImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1014, 496)
        Me.Controls.Add(Me.btnClearCustomerNo)
        Me.Controls.Add(Me.btnAutoNumber)
        Me.Controls.Add(Me.btnReleaseCheck)
        Me.Controls.Add(Me.btnAllCheck)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnSample)
        Me.Controls.Add(Me.chkTitleHeader)
        Me.Controls.Add(Me.btnReturn)
        Me.Controls.Add(Me.btnReadCsvFile)
        Me.Controls.Add(Me.dgvDataImport)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "データのインポート"
        CType(Me.dgvDataImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvDataImport As System.Windows.Forms.DataGridView
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnReadCsvFile As System.Windows.Forms.Button
    Friend WithEvents chkTitleHeader As System.Windows.Forms.CheckBox
    Friend WithEvents btnSample As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnReleaseCheck As System.Windows.Forms.Button
    Friend WithEvents btnAllCheck As System.Windows.Forms.Button
    Friend WithEvents btnAutoNumber As System.Windows.Forms.Button
    Friend WithEvents btnClearCustomerNo As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
