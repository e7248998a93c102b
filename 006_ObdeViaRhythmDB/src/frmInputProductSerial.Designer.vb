<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputProductSerial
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
    Friend WithEvents txtSerialPart1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputProductSerial))
        Me.txtSerialPart1 = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblSerialPart1 = New System.Windows.Forms.Label
        Me.txtSerialPart2 = New System.Windows.Forms.TextBox
        Me.txtSerialPart3 = New System.Windows.Forms.TextBox
        Me.lblSerialPart2 = New System.Windows.Forms.Label
        Me.txtSerialPart4 = New System.Windows.Forms.TextBox
        Me.lblSerialPart3 = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.grbInputSerial = New System.Windows.Forms.GroupBox
        Me.txtSerialPart5 = New System.Windows.Forms.TextBox
        Me.lblSerialPart4 = New System.Windows.Forms.Label
        Me.btnTestUse = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnShowHP = New System.Windows.Forms.Button
        Me.grbInputSerial.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSerialPart1
        '
        Me.txtSerialPart1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSerialPart1.Location = New System.Drawing.Point(5, 19)
        Me.txtSerialPart1.MaxLength = 5
        Me.txtSerialPart1.Name = "txtSerialPart1"
        Me.txtSerialPart1.Size = New System.Drawing.Size(56, 19)
        Me.txtSerialPart1.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.Enabled = False
        Me.cmdOK.Location = New System.Drawing.Point(60, 188)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(120, 23)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "&OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(200, 188)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(120, 23)
        Me.cmdCancel.TabIndex = 5
        Me.cmdCancel.Text = "キャンセル(&C)"
        '
        'lblSerialPart1
        '
        Me.lblSerialPart1.AutoSize = True
        Me.lblSerialPart1.Location = New System.Drawing.Point(64, 22)
        Me.lblSerialPart1.Name = "lblSerialPart1"
        Me.lblSerialPart1.Size = New System.Drawing.Size(11, 12)
        Me.lblSerialPart1.TabIndex = 6
        Me.lblSerialPart1.Text = "-"
        '
        'txtSerialPart2
        '
        Me.txtSerialPart2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSerialPart2.Location = New System.Drawing.Point(78, 19)
        Me.txtSerialPart2.MaxLength = 5
        Me.txtSerialPart2.Name = "txtSerialPart2"
        Me.txtSerialPart2.Size = New System.Drawing.Size(56, 19)
        Me.txtSerialPart2.TabIndex = 2
        '
        'txtSerialPart3
        '
        Me.txtSerialPart3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSerialPart3.Location = New System.Drawing.Point(151, 19)
        Me.txtSerialPart3.MaxLength = 5
        Me.txtSerialPart3.Name = "txtSerialPart3"
        Me.txtSerialPart3.Size = New System.Drawing.Size(56, 19)
        Me.txtSerialPart3.TabIndex = 3
        '
        'lblSerialPart2
        '
        Me.lblSerialPart2.AutoSize = True
        Me.lblSerialPart2.Location = New System.Drawing.Point(137, 22)
        Me.lblSerialPart2.Name = "lblSerialPart2"
        Me.lblSerialPart2.Size = New System.Drawing.Size(11, 12)
        Me.lblSerialPart2.TabIndex = 9
        Me.lblSerialPart2.Text = "-"
        '
        'txtSerialPart4
        '
        Me.txtSerialPart4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSerialPart4.Location = New System.Drawing.Point(224, 19)
        Me.txtSerialPart4.MaxLength = 5
        Me.txtSerialPart4.Name = "txtSerialPart4"
        Me.txtSerialPart4.Size = New System.Drawing.Size(56, 19)
        Me.txtSerialPart4.TabIndex = 4
        '
        'lblSerialPart3
        '
        Me.lblSerialPart3.AutoSize = True
        Me.lblSerialPart3.Location = New System.Drawing.Point(210, 22)
        Me.lblSerialPart3.Name = "lblSerialPart3"
        Me.lblSerialPart3.Size = New System.Drawing.Size(11, 12)
        Me.lblSerialPart3.TabIndex = 11
        Me.lblSerialPart3.Text = "-"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(15, 31)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(171, 12)
        Me.lblMessage.TabIndex = 12
        Me.lblMessage.Text = "ここにユーザーへの説明が入ります。"
        '
        'grbInputSerial
        '
        Me.grbInputSerial.Controls.Add(Me.txtSerialPart5)
        Me.grbInputSerial.Controls.Add(Me.lblSerialPart4)
        Me.grbInputSerial.Controls.Add(Me.lblSerialPart3)
        Me.grbInputSerial.Controls.Add(Me.txtSerialPart4)
        Me.grbInputSerial.Controls.Add(Me.lblSerialPart2)
        Me.grbInputSerial.Controls.Add(Me.txtSerialPart3)
        Me.grbInputSerial.Controls.Add(Me.txtSerialPart2)
        Me.grbInputSerial.Controls.Add(Me.lblSerialPart1)
        Me.grbInputSerial.Controls.Add(Me.txtSerialPart1)
        Me.grbInputSerial.Location = New System.Drawing.Point(12, 95)
        Me.grbInputSerial.Name = "grbInputSerial"
        Me.grbInputSerial.Size = New System.Drawing.Size(360, 51)
        Me.grbInputSerial.TabIndex = 0
        Me.grbInputSerial.TabStop = False
        Me.grbInputSerial.Text = "プロダクトID"
        '
        'txtSerialPart5
        '
        Me.txtSerialPart5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSerialPart5.Location = New System.Drawing.Point(297, 19)
        Me.txtSerialPart5.MaxLength = 5
        Me.txtSerialPart5.Name = "txtSerialPart5"
        Me.txtSerialPart5.Size = New System.Drawing.Size(56, 19)
        Me.txtSerialPart5.TabIndex = 5
        '
        'lblSerialPart4
        '
        Me.lblSerialPart4.AutoSize = True
        Me.lblSerialPart4.Location = New System.Drawing.Point(283, 22)
        Me.lblSerialPart4.Name = "lblSerialPart4"
        Me.lblSerialPart4.Size = New System.Drawing.Size(11, 12)
        Me.lblSerialPart4.TabIndex = 14
        Me.lblSerialPart4.Text = "-"
        '
        'btnTestUse
        '
        Me.btnTestUse.Location = New System.Drawing.Point(60, 233)
        Me.btnTestUse.Name = "btnTestUse"
        Me.btnTestUse.Size = New System.Drawing.Size(260, 23)
        Me.btnTestUse.TabIndex = 13
        Me.btnTestUse.Text = "フリー版として使用"
        Me.ToolTip1.SetToolTip(Me.btnTestUse, "フリー版での使用になります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "フリー版では、登録できる顧客は30人までの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "機能制限がついております。")
        '
        'btnShowHP
        '
        Me.btnShowHP.Location = New System.Drawing.Point(252, 70)
        Me.btnShowHP.Name = "btnShowHP"
        Me.btnShowHP.Size = New System.Drawing.Size(120, 23)
        Me.btnShowHP.TabIndex = 14
        Me.btnShowHP.Text = "ご購入はこちらへ"
        Me.ToolTip1.SetToolTip(Me.btnShowHP, "Sample株式会社のＨＰへジャンプします。")
        '
        'frmInputProductSerial
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(394, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnShowHP)
        Me.Controls.Add(Me.btnTestUse)
        Me.Controls.Add(Me.grbInputSerial)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInputProductSerial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rhythm DB プロダクトID入力"
        Me.grbInputSerial.ResumeLayout(False)
        Me.grbInputSerial.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSerialPart1 As System.Windows.Forms.Label
    Friend WithEvents txtSerialPart2 As System.Windows.Forms.TextBox
    Friend WithEvents txtSerialPart3 As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialPart2 As System.Windows.Forms.Label
    Friend WithEvents txtSerialPart4 As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialPart3 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents grbInputSerial As System.Windows.Forms.GroupBox
    Friend WithEvents txtSerialPart5 As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialPart4 As System.Windows.Forms.Label
    Friend WithEvents btnTestUse As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnShowHP As System.Windows.Forms.Button
End Class
