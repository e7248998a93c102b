<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataExtractCondition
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim UltraGroupBox1_Appearance As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox()
        Me.btnReleaseCheck = New System.Windows.Forms.Button()
        Me.btnAllCheck = New System.Windows.Forms.Button()
        Me.dgvCond = New System.Windows.Forms.DataGridView()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnReturn = New System.Windows.Forms.Button()
        Me.btnEntryItem = New System.Windows.Forms.Button()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.dgvCond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        UltraGroupBox1_Appearance.BackColor = System.Drawing.Color.White
        UltraGroupBox1_Appearance.BackColor2 = System.Drawing.Color.White
        UltraGroupBox1_Appearance.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        UltraGroupBox1_Appearance.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraGroupBox1.Appearance = UltraGroupBox1_Appearance
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.UltraGroupBox1.Controls.Add(Me.btnReleaseCheck)
        Me.UltraGroupBox1.Controls.Add(Me.btnAllCheck)
        Me.UltraGroupBox1.Controls.Add(Me.dgvCond)
        Me.UltraGroupBox1.Controls.Add(Me.lblInfo)
        Me.UltraGroupBox1.Controls.Add(Me.btnReturn)
        Me.UltraGroupBox1.Controls.Add(Me.btnEntryItem)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(307, 398)
        Me.UltraGroupBox1.TabIndex = 3
        '
        'btnReleaseCheck
        '
        Me.btnReleaseCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReleaseCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnReleaseCheck.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnReleaseCheck.FlatAppearance.BorderSize = 0
        Me.btnReleaseCheck.Image = My.Resources.Resources.square_b_32
        Me.btnReleaseCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReleaseCheck.Location = New System.Drawing.Point(12, 361)
        Me.btnReleaseCheck.Name = "btnReleaseCheck"
        Me.btnReleaseCheck.Size = New System.Drawing.Size(83, 29)
        Me.btnReleaseCheck.TabIndex = 2
        Me.btnReleaseCheck.Text = "全解除"
        Me.btnReleaseCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnReleaseCheck.UseVisualStyleBackColor = False
        '
        'btnAllCheck
        '
        Me.btnAllCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAllCheck.BackColor = System.Drawing.Color.Transparent
        Me.btnAllCheck.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAllCheck.FlatAppearance.BorderSize = 0
        Me.btnAllCheck.Image = My.Resources.Resources.check_white_check_b_32
        Me.btnAllCheck.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAllCheck.Location = New System.Drawing.Point(12, 326)
        Me.btnAllCheck.Name = "btnAllCheck"
        Me.btnAllCheck.Size = New System.Drawing.Size(83, 29)
        Me.btnAllCheck.TabIndex = 1
        Me.btnAllCheck.Text = "全選択"
        Me.btnAllCheck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAllCheck.UseVisualStyleBackColor = False
        '
        'dgvCond
        '
        Me.dgvCond.AllowUserToAddRows = False
        Me.dgvCond.AllowUserToDeleteRows = False
        Me.dgvCond.AllowUserToResizeColumns = False
        Me.dgvCond.AllowUserToResizeRows = False
        Me.dgvCond.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvCond.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvCond.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvCond.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCond.ColumnHeadersVisible = False
        Me.dgvCond.GridColor = System.Drawing.Color.White
        Me.dgvCond.Location = New System.Drawing.Point(12, 52)
        Me.dgvCond.MultiSelect = False
        Me.dgvCond.Name = "dgvCond"
        Me.dgvCond.RowHeadersVisible = False
        Me.dgvCond.RowTemplate.Height = 21
        Me.dgvCond.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvCond.Size = New System.Drawing.Size(282, 254)
        Me.dgvCond.TabIndex = 0
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Location = New System.Drawing.Point(16, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(277, 37)
        Me.lblInfo.TabIndex = 9
        Me.lblInfo.Text = "の抽出条件を指定してください。チェックした項目が抽出条件に含まれます。"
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
        Me.btnReturn.Location = New System.Drawing.Point(249, 320)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(54, 74)
        Me.btnReturn.TabIndex = 4
        Me.btnReturn.Text = "戻 る"
        Me.btnReturn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.btnEntryItem.Location = New System.Drawing.Point(177, 324)
        Me.btnEntryItem.Name = "btnEntryItem"
        Me.btnEntryItem.Size = New System.Drawing.Size(54, 70)
        Me.btnEntryItem.TabIndex = 3
        Me.btnEntryItem.Text = "設 定"
        Me.btnEntryItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEntryItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnEntryItem.UseVisualStyleBackColor = False
        '
        'frmDataExtractCondition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 398)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataExtractCondition"
        Me.Text = "frmDataExtractCondition"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.dgvCond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnEntryItem As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents dgvCond As System.Windows.Forms.DataGridView
    Friend WithEvents btnReleaseCheck As System.Windows.Forms.Button
    Friend WithEvents btnAllCheck As System.Windows.Forms.Button
End Class
