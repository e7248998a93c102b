<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImageRetouch
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImageRetouch))
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblTurn = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblSelectRange = New System.Windows.Forms.ToolStripLabel()
        Me.btnSelectRange = New System.Windows.Forms.ToolStripButton()
        Me.btnCanselSelectRange = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnTrimming = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusBar = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSpaceFilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFilePath = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSpaceImageSize = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblImageSize = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSpacePointerLocatin = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPointerLocatin = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picWorkingImage = New System.Windows.Forms.PictureBox()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnClearImage = New System.Windows.Forms.ToolStripButton()
        Me.btnBack = New System.Windows.Forms.ToolStripButton()
        Me.btnLeftTurn = New System.Windows.Forms.ToolStripButton()
        Me.btnRightTurn = New System.Windows.Forms.ToolStripButton()
        Me.ToolBar.SuspendLayout()
        Me.StatusBar.SuspendLayout()
        CType(Me.picWorkingImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.btnClearImage, Me.btnBack, Me.ToolStripSeparator1, Me.lblTurn, Me.btnLeftTurn, Me.btnRightTurn, Me.ToolStripSeparator2, Me.lblSelectRange, Me.btnSelectRange, Me.btnCanselSelectRange, Me.ToolStripSeparator3, Me.btnTrimming, Me.toolStripSeparator})
        Me.ToolBar.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(511, 25)
        Me.ToolBar.TabIndex = 0
        Me.ToolBar.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lblTurn
        '
        Me.lblTurn.Name = "lblTurn"
        Me.lblTurn.Size = New System.Drawing.Size(29, 22)
        Me.lblTurn.Text = "回転"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lblSelectRange
        '
        Me.lblSelectRange.Name = "lblSelectRange"
        Me.lblSelectRange.Size = New System.Drawing.Size(53, 22)
        Me.lblSelectRange.Text = "選択範囲"
        '
        'btnSelectRange
        '
        Me.btnSelectRange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSelectRange.Image = CType(resources.GetObject("btnSelectRange.Image"), System.Drawing.Image)
        Me.btnSelectRange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSelectRange.Name = "btnSelectRange"
        Me.btnSelectRange.Size = New System.Drawing.Size(23, 22)
        Me.btnSelectRange.Text = "選択範囲の指定"
        Me.btnSelectRange.ToolTipText = "選択範囲の指定"
        '
        'btnCanselSelectRange
        '
        Me.btnCanselSelectRange.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCanselSelectRange.Image = CType(resources.GetObject("btnCanselSelectRange.Image"), System.Drawing.Image)
        Me.btnCanselSelectRange.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCanselSelectRange.Name = "btnCanselSelectRange"
        Me.btnCanselSelectRange.Size = New System.Drawing.Size(23, 22)
        Me.btnCanselSelectRange.Text = "選択範囲の解除"
        Me.btnCanselSelectRange.ToolTipText = "選択範囲の解除"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnTrimming
        '
        Me.btnTrimming.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnTrimming.Image = CType(resources.GetObject("btnTrimming.Image"), System.Drawing.Image)
        Me.btnTrimming.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTrimming.Name = "btnTrimming"
        Me.btnTrimming.Size = New System.Drawing.Size(23, 22)
        Me.btnTrimming.Text = "トリミング(切り抜き)"
        Me.btnTrimming.ToolTipText = "選択範囲に合わせてトリミング(切り抜き)"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.lblSpaceFilePath, Me.lblFilePath, Me.lblSpaceImageSize, Me.lblImageSize, Me.lblSpacePointerLocatin, Me.lblPointerLocatin})
        Me.StatusBar.Location = New System.Drawing.Point(0, 379)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusBar.ShowItemToolTips = True
        Me.StatusBar.Size = New System.Drawing.Size(511, 22)
        Me.StatusBar.TabIndex = 2
        Me.StatusBar.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 17)
        Me.lblStatus.Text = "処理中..."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSpaceFilePath
        '
        Me.lblSpaceFilePath.Name = "lblSpaceFilePath"
        Me.lblSpaceFilePath.Size = New System.Drawing.Size(13, 17)
        Me.lblSpaceFilePath.Text = "  "
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = False
        Me.lblFilePath.AutoToolTip = True
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(80, 17)
        Me.lblFilePath.Text = "0123456789123"
        Me.lblFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFilePath.ToolTipText = "処理中のファイル"
        '
        'lblSpaceImageSize
        '
        Me.lblSpaceImageSize.Name = "lblSpaceImageSize"
        Me.lblSpaceImageSize.Size = New System.Drawing.Size(13, 17)
        Me.lblSpaceImageSize.Text = "  "
        '
        'lblImageSize
        '
        Me.lblImageSize.AutoSize = False
        Me.lblImageSize.AutoToolTip = True
        Me.lblImageSize.Image = CType(resources.GetObject("lblImageSize.Image"), System.Drawing.Image)
        Me.lblImageSize.Name = "lblImageSize"
        Me.lblImageSize.Size = New System.Drawing.Size(80, 17)
        Me.lblImageSize.Text = "現在のイメージサイズ"
        Me.lblImageSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblImageSize.ToolTipText = "現在のイメージサイズ"
        '
        'lblSpacePointerLocatin
        '
        Me.lblSpacePointerLocatin.Name = "lblSpacePointerLocatin"
        Me.lblSpacePointerLocatin.Size = New System.Drawing.Size(13, 17)
        Me.lblSpacePointerLocatin.Text = "  "
        '
        'lblPointerLocatin
        '
        Me.lblPointerLocatin.AutoSize = False
        Me.lblPointerLocatin.AutoToolTip = True
        Me.lblPointerLocatin.Image = CType(resources.GetObject("lblPointerLocatin.Image"), System.Drawing.Image)
        Me.lblPointerLocatin.Name = "lblPointerLocatin"
        Me.lblPointerLocatin.Size = New System.Drawing.Size(80, 17)
        Me.lblPointerLocatin.Text = "現在のイメージたサイズに対するマウスの位置"
        Me.lblPointerLocatin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPointerLocatin.ToolTipText = "現在のイメージたサイズに対するマウスの位置"
        '
        'picWorkingImage
        '
        Me.picWorkingImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.picWorkingImage.Location = New System.Drawing.Point(0, 28)
        Me.picWorkingImage.Name = "picWorkingImage"
        Me.picWorkingImage.Size = New System.Drawing.Size(245, 200)
        Me.picWorkingImage.TabIndex = 1
        Me.picWorkingImage.TabStop = False
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(23, 22)
        Me.btnOpen.Text = "開く"
        Me.btnOpen.ToolTipText = "画像を開く"
        '
        'btnClearImage
        '
        Me.btnClearImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnClearImage.Image = CType(resources.GetObject("btnClearImage.Image"), System.Drawing.Image)
        Me.btnClearImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClearImage.Name = "btnClearImage"
        Me.btnClearImage.Size = New System.Drawing.Size(23, 22)
        Me.btnClearImage.Text = "画像をクリア"
        '
        'btnBack
        '
        Me.btnBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnBack.Image = CType(resources.GetObject("btnBack.Image"), System.Drawing.Image)
        Me.btnBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(23, 22)
        Me.btnBack.Text = "元に戻す"
        '
        'btnLeftTurn
        '
        Me.btnLeftTurn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLeftTurn.Image = CType(resources.GetObject("btnLeftTurn.Image"), System.Drawing.Image)
        Me.btnLeftTurn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLeftTurn.Name = "btnLeftTurn"
        Me.btnLeftTurn.Size = New System.Drawing.Size(23, 22)
        Me.btnLeftTurn.Text = "ToolStripButton1"
        Me.btnLeftTurn.ToolTipText = "左に90度回転"
        '
        'btnRightTurn
        '
        Me.btnRightTurn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRightTurn.Image = CType(resources.GetObject("btnRightTurn.Image"), System.Drawing.Image)
        Me.btnRightTurn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRightTurn.Name = "btnRightTurn"
        Me.btnRightTurn.Size = New System.Drawing.Size(23, 22)
        Me.btnRightTurn.Text = "ToolStripButton1"
        Me.btnRightTurn.ToolTipText = "右に90度回転"
        '
        'PrinovioImageRetouch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.picWorkingImage)
        Me.Controls.Add(Me.ToolBar)
        Me.Name = "PrinovioImageRetouch"
        Me.Size = New System.Drawing.Size(511, 401)
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        CType(Me.picWorkingImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBar As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLeftTurn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRightTurn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCanselSelectRange As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSelectRange As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnTrimming As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents picWorkingImage As System.Windows.Forms.PictureBox
    Friend WithEvents lblTurn As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblSelectRange As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnClearImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSpaceFilePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblFilePath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSpaceImageSize As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblImageSize As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSpacePointerLocatin As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPointerLocatin As System.Windows.Forms.ToolStripStatusLabel

End Class
