<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPasswordSetting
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblHelp = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.rdoNonPassword = New System.Windows.Forms.RadioButton
        Me.rdoUsePassword = New System.Windows.Forms.RadioButton
        Me.txtAnswer = New System.Windows.Forms.TextBox
        Me.cmbQuestion = New System.Windows.Forms.ComboBox
        Me.txtPasswdConfirm = New System.Windows.Forms.TextBox
        Me.txtPasswd = New System.Windows.Forms.TextBox
        Me.lblAnswer = New System.Windows.Forms.Label
        Me.lblQuestion = New System.Windows.Forms.Label
        Me.lblPasswdConfirm = New System.Windows.Forms.Label
        Me.lblPasswd = New System.Windows.Forms.Label
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.ButtonControl
        Me.UltraGroupBox1.Controls.Add(Me.lblHelp)
        Me.UltraGroupBox1.Controls.Add(Me.btnCancel)
        Me.UltraGroupBox1.Controls.Add(Me.btnOK)
        Me.UltraGroupBox1.Controls.Add(Me.rdoNonPassword)
        Me.UltraGroupBox1.Controls.Add(Me.rdoUsePassword)
        Me.UltraGroupBox1.Controls.Add(Me.txtAnswer)
        Me.UltraGroupBox1.Controls.Add(Me.cmbQuestion)
        Me.UltraGroupBox1.Controls.Add(Me.txtPasswdConfirm)
        Me.UltraGroupBox1.Controls.Add(Me.txtPasswd)
        Me.UltraGroupBox1.Controls.Add(Me.lblAnswer)
        Me.UltraGroupBox1.Controls.Add(Me.lblQuestion)
        Me.UltraGroupBox1.Controls.Add(Me.lblPasswdConfirm)
        Me.UltraGroupBox1.Controls.Add(Me.lblPasswd)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(401, 291)
        Me.UltraGroupBox1.TabIndex = 1
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Location = New System.Drawing.Point(116, 46)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(277, 12)
        Me.lblHelp.TabIndex = 12
        Me.lblHelp.Text = "(パスワードは8文字以上20文字未満で設定してください。)"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Image = My.Resources.Resources.back_Sales
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.Location = New System.Drawing.Point(330, 214)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 73)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "戻る"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Image = My.Resources.Resources.save_Sales
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.Location = New System.Drawing.Point(257, 214)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 73)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "保存"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'rdoNonPassword
        '
        Me.rdoNonPassword.AutoSize = True
        Me.rdoNonPassword.BackColor = System.Drawing.Color.Transparent
        Me.rdoNonPassword.Location = New System.Drawing.Point(12, 12)
        Me.rdoNonPassword.Name = "rdoNonPassword"
        Me.rdoNonPassword.Size = New System.Drawing.Size(121, 16)
        Me.rdoNonPassword.TabIndex = 0
        Me.rdoNonPassword.Text = "パスワードを使わない"
        Me.rdoNonPassword.UseVisualStyleBackColor = False
        '
        'rdoUsePassword
        '
        Me.rdoUsePassword.AutoSize = True
        Me.rdoUsePassword.BackColor = System.Drawing.Color.Transparent
        Me.rdoUsePassword.Location = New System.Drawing.Point(12, 44)
        Me.rdoUsePassword.Name = "rdoUsePassword"
        Me.rdoUsePassword.Size = New System.Drawing.Size(98, 16)
        Me.rdoUsePassword.TabIndex = 1
        Me.rdoUsePassword.Text = "パスワードを使う"
        Me.rdoUsePassword.UseVisualStyleBackColor = False
        '
        'txtAnswer
        '
        Me.txtAnswer.Location = New System.Drawing.Point(134, 158)
        Me.txtAnswer.MaxLength = 50
        Me.txtAnswer.Name = "txtAnswer"
        Me.txtAnswer.Size = New System.Drawing.Size(259, 19)
        Me.txtAnswer.TabIndex = 9
        '
        'cmbQuestion
        '
        Me.cmbQuestion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuestion.FormattingEnabled = True
        Me.cmbQuestion.Location = New System.Drawing.Point(134, 131)
        Me.cmbQuestion.Name = "cmbQuestion"
        Me.cmbQuestion.Size = New System.Drawing.Size(259, 20)
        Me.cmbQuestion.TabIndex = 7
        '
        'txtPasswdConfirm
        '
        Me.txtPasswdConfirm.Location = New System.Drawing.Point(134, 93)
        Me.txtPasswdConfirm.MaxLength = 20
        Me.txtPasswdConfirm.Name = "txtPasswdConfirm"
        Me.txtPasswdConfirm.Size = New System.Drawing.Size(259, 19)
        Me.txtPasswdConfirm.TabIndex = 5
        Me.txtPasswdConfirm.UseSystemPasswordChar = True
        '
        'txtPasswd
        '
        Me.txtPasswd.Location = New System.Drawing.Point(134, 66)
        Me.txtPasswd.MaxLength = 20
        Me.txtPasswd.Name = "txtPasswd"
        Me.txtPasswd.Size = New System.Drawing.Size(259, 19)
        Me.txtPasswd.TabIndex = 3
        Me.txtPasswd.UseSystemPasswordChar = True
        '
        'lblAnswer
        '
        Me.lblAnswer.AutoSize = True
        Me.lblAnswer.BackColor = System.Drawing.Color.Transparent
        Me.lblAnswer.Location = New System.Drawing.Point(28, 161)
        Me.lblAnswer.Name = "lblAnswer"
        Me.lblAnswer.Size = New System.Drawing.Size(66, 12)
        Me.lblAnswer.TabIndex = 8
        Me.lblAnswer.Text = "・質問の答え"
        '
        'lblQuestion
        '
        Me.lblQuestion.AutoSize = True
        Me.lblQuestion.BackColor = System.Drawing.Color.Transparent
        Me.lblQuestion.Location = New System.Drawing.Point(28, 134)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(35, 12)
        Me.lblQuestion.TabIndex = 6
        Me.lblQuestion.Text = "・質問"
        '
        'lblPasswdConfirm
        '
        Me.lblPasswdConfirm.AutoSize = True
        Me.lblPasswdConfirm.BackColor = System.Drawing.Color.Transparent
        Me.lblPasswdConfirm.Location = New System.Drawing.Point(28, 96)
        Me.lblPasswdConfirm.Name = "lblPasswdConfirm"
        Me.lblPasswdConfirm.Size = New System.Drawing.Size(102, 12)
        Me.lblPasswdConfirm.TabIndex = 4
        Me.lblPasswdConfirm.Text = "・新パスワード(確認)"
        '
        'lblPasswd
        '
        Me.lblPasswd.AutoSize = True
        Me.lblPasswd.BackColor = System.Drawing.Color.Transparent
        Me.lblPasswd.Location = New System.Drawing.Point(28, 69)
        Me.lblPasswd.Name = "lblPasswd"
        Me.lblPasswd.Size = New System.Drawing.Size(70, 12)
        Me.lblPasswd.TabIndex = 2
        Me.lblPasswd.Text = "・新パスワード"
        '
        'frmPasswordSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPasswordSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmPasswordSetting"
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rdoNonPassword As System.Windows.Forms.RadioButton
    Friend WithEvents rdoUsePassword As System.Windows.Forms.RadioButton
    Friend WithEvents txtAnswer As System.Windows.Forms.TextBox
    Friend WithEvents cmbQuestion As System.Windows.Forms.ComboBox
    Friend WithEvents txtPasswdConfirm As System.Windows.Forms.TextBox
    Friend WithEvents txtPasswd As System.Windows.Forms.TextBox
    Friend WithEvents lblAnswer As System.Windows.Forms.Label
    Friend WithEvents lblQuestion As System.Windows.Forms.Label
    Friend WithEvents lblPasswdConfirm As System.Windows.Forms.Label
    Friend WithEvents lblPasswd As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
End Class
