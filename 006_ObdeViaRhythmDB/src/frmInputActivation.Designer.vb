<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputActivation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInputActivation))
        Me.lblMessage = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtActivationClaim = New System.Windows.Forms.TextBox
        Me.cmdClipBoard = New System.Windows.Forms.Button
        Me.cmdMail = New System.Windows.Forms.Button
        Me.txtActivation4 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtActivation6 = New System.Windows.Forms.TextBox
        Me.cmdTest = New System.Windows.Forms.Button
        Me.txtProductID1 = New System.Windows.Forms.TextBox
        Me.lblSerialPart1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtProductID2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtProductID3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtProductID4 = New System.Windows.Forms.TextBox
        Me.txtProductID5 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(47, 167)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(171, 12)
        Me.lblMessage.TabIndex = 23
        Me.lblMessage.Text = "ここにユーザーへの説明が入ります。"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(245, 51)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "終了"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Rhythm DBを終了します。")
        '
        'cmdOK
        '
        Me.cmdOK.Enabled = False
        Me.cmdOK.Location = New System.Drawing.Point(15, 51)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(103, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "解除"
        Me.ToolTip1.SetToolTip(Me.cmdOK, "入力した認証解除キーで認証を行います。")
        '
        'txtActivationClaim
        '
        Me.txtActivationClaim.BackColor = System.Drawing.Color.White
        Me.txtActivationClaim.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtActivationClaim.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtActivationClaim.Location = New System.Drawing.Point(15, 23)
        Me.txtActivationClaim.MaxLength = 5
        Me.txtActivationClaim.Multiline = True
        Me.txtActivationClaim.Name = "txtActivationClaim"
        Me.txtActivationClaim.ReadOnly = True
        Me.txtActivationClaim.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtActivationClaim.Size = New System.Drawing.Size(107, 19)
        Me.txtActivationClaim.TabIndex = 0
        Me.txtActivationClaim.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtActivationClaim, "認証を解除するための要求キーです。")
        '
        'cmdClipBoard
        '
        Me.cmdClipBoard.Location = New System.Drawing.Point(15, 48)
        Me.cmdClipBoard.Name = "cmdClipBoard"
        Me.cmdClipBoard.Size = New System.Drawing.Size(127, 23)
        Me.cmdClipBoard.TabIndex = 24
        Me.cmdClipBoard.TabStop = False
        Me.cmdClipBoard.Text = "クリップボードにコピー"
        Me.ToolTip1.SetToolTip(Me.cmdClipBoard, "認証要求キーをクリップボードにコピーします。")
        '
        'cmdMail
        '
        Me.cmdMail.Location = New System.Drawing.Point(157, 48)
        Me.cmdMail.Name = "cmdMail"
        Me.cmdMail.Size = New System.Drawing.Size(127, 23)
        Me.cmdMail.TabIndex = 25
        Me.cmdMail.TabStop = False
        Me.cmdMail.Text = "要求キーをメール送信"
        Me.ToolTip1.SetToolTip(Me.cmdMail, "要求キーを送信するため、メーラーを起動します。")
        '
        'txtActivation4
        '
        Me.txtActivation4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtActivation4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtActivation4.Location = New System.Drawing.Point(15, 18)
        Me.txtActivation4.MaxLength = 4
        Me.txtActivation4.Name = "txtActivation4"
        Me.txtActivation4.Size = New System.Drawing.Size(61, 22)
        Me.txtActivation4.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtActivation4, "認証解除キーの最初の4桁を入力して下さい。")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdMail)
        Me.GroupBox1.Controls.Add(Me.cmdClipBoard)
        Me.GroupBox1.Controls.Add(Me.txtActivationClaim)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 76)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "認証要求キー"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtActivation6)
        Me.GroupBox2.Controls.Add(Me.cmdTest)
        Me.GroupBox2.Controls.Add(Me.txtActivation4)
        Me.GroupBox2.Controls.Add(Me.cmdCancel)
        Me.GroupBox2.Controls.Add(Me.cmdOK)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 207)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 85)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "認証解除キー"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(84, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(11, 12)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "-"
        '
        'txtActivation6
        '
        Me.txtActivation6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtActivation6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtActivation6.Location = New System.Drawing.Point(100, 18)
        Me.txtActivation6.MaxLength = 6
        Me.txtActivation6.Name = "txtActivation6"
        Me.txtActivation6.Size = New System.Drawing.Size(78, 22)
        Me.txtActivation6.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtActivation6, "認証解除キーの後ろの6桁を入力して下さい。")
        '
        'cmdTest
        '
        Me.cmdTest.Location = New System.Drawing.Point(130, 51)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(103, 23)
        Me.cmdTest.TabIndex = 3
        Me.cmdTest.Text = "解除せずに使用"
        Me.ToolTip1.SetToolTip(Me.cmdTest, "認証せずに使用します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "認証しない場合は30日間のご利用が可能です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtProductID1
        '
        Me.txtProductID1.BackColor = System.Drawing.Color.White
        Me.txtProductID1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtProductID1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtProductID1.Location = New System.Drawing.Point(15, 23)
        Me.txtProductID1.MaxLength = 5
        Me.txtProductID1.Multiline = True
        Me.txtProductID1.Name = "txtProductID1"
        Me.txtProductID1.ReadOnly = True
        Me.txtProductID1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtProductID1.Size = New System.Drawing.Size(53, 19)
        Me.txtProductID1.TabIndex = 26
        Me.txtProductID1.Tag = ""
        Me.txtProductID1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSerialPart1
        '
        Me.lblSerialPart1.AutoSize = True
        Me.lblSerialPart1.Location = New System.Drawing.Point(70, 27)
        Me.lblSerialPart1.Name = "lblSerialPart1"
        Me.lblSerialPart1.Size = New System.Drawing.Size(11, 12)
        Me.lblSerialPart1.TabIndex = 27
        Me.lblSerialPart1.Text = "-"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(140, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "-"
        '
        'txtProductID2
        '
        Me.txtProductID2.BackColor = System.Drawing.Color.White
        Me.txtProductID2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtProductID2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtProductID2.Location = New System.Drawing.Point(83, 23)
        Me.txtProductID2.MaxLength = 5
        Me.txtProductID2.Multiline = True
        Me.txtProductID2.Name = "txtProductID2"
        Me.txtProductID2.ReadOnly = True
        Me.txtProductID2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtProductID2.Size = New System.Drawing.Size(53, 19)
        Me.txtProductID2.TabIndex = 28
        Me.txtProductID2.Tag = ""
        Me.txtProductID2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(211, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "-"
        '
        'txtProductID3
        '
        Me.txtProductID3.BackColor = System.Drawing.Color.White
        Me.txtProductID3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtProductID3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtProductID3.Location = New System.Drawing.Point(154, 23)
        Me.txtProductID3.MaxLength = 5
        Me.txtProductID3.Multiline = True
        Me.txtProductID3.Name = "txtProductID3"
        Me.txtProductID3.ReadOnly = True
        Me.txtProductID3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtProductID3.Size = New System.Drawing.Size(53, 19)
        Me.txtProductID3.TabIndex = 30
        Me.txtProductID3.Tag = ""
        Me.txtProductID3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(281, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "-"
        '
        'txtProductID4
        '
        Me.txtProductID4.BackColor = System.Drawing.Color.White
        Me.txtProductID4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtProductID4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtProductID4.Location = New System.Drawing.Point(225, 23)
        Me.txtProductID4.MaxLength = 5
        Me.txtProductID4.Multiline = True
        Me.txtProductID4.Name = "txtProductID4"
        Me.txtProductID4.ReadOnly = True
        Me.txtProductID4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtProductID4.Size = New System.Drawing.Size(53, 19)
        Me.txtProductID4.TabIndex = 32
        Me.txtProductID4.Tag = ""
        Me.txtProductID4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtProductID5
        '
        Me.txtProductID5.BackColor = System.Drawing.Color.White
        Me.txtProductID5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtProductID5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtProductID5.Location = New System.Drawing.Point(296, 23)
        Me.txtProductID5.MaxLength = 5
        Me.txtProductID5.Multiline = True
        Me.txtProductID5.Name = "txtProductID5"
        Me.txtProductID5.ReadOnly = True
        Me.txtProductID5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtProductID5.Size = New System.Drawing.Size(53, 19)
        Me.txtProductID5.TabIndex = 34
        Me.txtProductID5.Tag = ""
        Me.txtProductID5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtProductID1)
        Me.GroupBox3.Controls.Add(Me.txtProductID5)
        Me.GroupBox3.Controls.Add(Me.txtProductID2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblSerialPart1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtProductID4)
        Me.GroupBox3.Controls.Add(Me.txtProductID3)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 99)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(360, 56)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "プロダクトID"
        '
        'frmInputActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(392, 316)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmInputActivation"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rhythm DB 認証解除キー入力"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents txtActivationClaim As System.Windows.Forms.TextBox
    Friend WithEvents cmdClipBoard As System.Windows.Forms.Button
    Friend WithEvents cmdMail As System.Windows.Forms.Button
    Friend WithEvents txtActivation4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtActivation6 As System.Windows.Forms.TextBox
    Friend WithEvents txtProductID1 As System.Windows.Forms.TextBox
    Friend WithEvents txtProductID5 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtProductID4 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProductID3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtProductID2 As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialPart1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
