<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageRetouch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImageRetouch))
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.imgRetouch = New ObdeVia.RhythmDB.ImageRetouch
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.AutoSize = True
        Me.btnOk.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOk.BackColor = System.Drawing.Color.Transparent
        Me.btnOk.FlatAppearance.BorderSize = 0
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Image = My.Resources.Resources.save_b_48
        Me.btnOk.Location = New System.Drawing.Point(634, 347)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(54, 70)
        Me.btnOk.TabIndex = 80
        Me.btnOk.Text = "保存"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnOk, "表示している画像を顧客データとして保存します。")
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(634, 259)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(54, 74)
        Me.btnCancel.TabIndex = 83
        Me.btnCancel.Text = "   戻る"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnCancel, "メインフォームに戻ります。")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'UltraGroupBox1
        '
        Appearance25.BackColor = System.Drawing.Color.White
        Appearance25.BackColor2 = System.Drawing.Color.White
        Appearance25.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Appearance25.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraGroupBox1.Appearance = Appearance25
        Me.UltraGroupBox1.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.UltraGroupBox1.Controls.Add(Me.imgRetouch)
        Me.UltraGroupBox1.Controls.Add(Me.btnOk)
        Me.UltraGroupBox1.Controls.Add(Me.btnCancel)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(704, 433)
        Me.UltraGroupBox1.TabIndex = 84
        '
        'imgRetouch
        '
        Me.imgRetouch.BackButtonDisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.imgRetouch.BackColor = System.Drawing.Color.Silver
        Me.imgRetouch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imgRetouch.ClearImageButtonVisible = False
        Me.imgRetouch.ExportImagePixelSize = New System.Drawing.Size(320, 240)
        Me.imgRetouch.ExportImagePixelSizeMode = ObdeVia.RhythmDB.ImageRetouch.ExportImagePixelSize_Enum.QVGA
        Me.imgRetouch.HistoryNum = 5
        Me.imgRetouch.Location = New System.Drawing.Point(4, 3)
        Me.imgRetouch.Name = "imgRetouch"
        Me.imgRetouch.OpenButtonDisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.imgRetouch.OriginImage = Nothing
        Me.imgRetouch.OutputEventMsg = False
        Me.imgRetouch.SelectRangeButtonDisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.imgRetouch.SelectRangeRate = New System.Drawing.Size(4, 3)
        Me.imgRetouch.Size = New System.Drawing.Size(622, 427)
        Me.imgRetouch.SlectRangeLabelVisible = False
        Me.imgRetouch.TabIndex = 0
        Me.imgRetouch.TrimmingButtonDisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        '
        'ToolTip1
        '
        '
        'frmImageRetouch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 433)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImageRetouch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmImageRetouch"
        Me.TopMost = True
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgRetouch As ImageRetouch
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
