<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerSelect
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.dgvCustomerSelect = New System.Windows.Forms.DataGridView
        Me.txtKana = New System.Windows.Forms.TextBox
        Me.btnSearch_Customer = New System.Windows.Forms.Button
        Me.lblTitle_MemberKana1 = New System.Windows.Forms.Label
        Me.btnReturn = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.dgvCustomerSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvCustomerSelect
        '
        Me.dgvCustomerSelect.AllowUserToAddRows = False
        Me.dgvCustomerSelect.AllowUserToDeleteRows = False
        Me.dgvCustomerSelect.AllowUserToOrderColumns = True
        Me.dgvCustomerSelect.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.dgvCustomerSelect.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvCustomerSelect.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCustomerSelect.BackgroundColor = System.Drawing.Color.White
        Me.dgvCustomerSelect.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCustomerSelect.Location = New System.Drawing.Point(5, 44)
        Me.dgvCustomerSelect.Name = "dgvCustomerSelect"
        Me.dgvCustomerSelect.RowTemplate.Height = 21
        Me.dgvCustomerSelect.Size = New System.Drawing.Size(617, 309)
        Me.dgvCustomerSelect.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.dgvCustomerSelect, "[削除]にチェックを付けた顧客が削除対象になります。")
        '
        'txtKana
        '
        Me.txtKana.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKana.Location = New System.Drawing.Point(45, 15)
        Me.txtKana.Name = "txtKana"
        Me.txtKana.Size = New System.Drawing.Size(155, 23)
        Me.txtKana.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtKana, "検索したい顧客のカナを入力して下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "カナの一部でも検索が可能です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "未入力の場合は登録されている全顧客を表示" & _
                "します。")
        '
        'btnSearch_Customer
        '
        Me.btnSearch_Customer.BackColor = System.Drawing.Color.Transparent
        Me.btnSearch_Customer.Image = My.Resources.Resources.職業
        Me.btnSearch_Customer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_Customer.Location = New System.Drawing.Point(205, 12)
        Me.btnSearch_Customer.Name = "btnSearch_Customer"
        Me.btnSearch_Customer.Size = New System.Drawing.Size(70, 28)
        Me.btnSearch_Customer.TabIndex = 1
        Me.btnSearch_Customer.TabStop = False
        Me.btnSearch_Customer.Text = "検　索"
        Me.btnSearch_Customer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnSearch_Customer, "入力されたカナに該当する顧客を検索します。")
        Me.btnSearch_Customer.UseVisualStyleBackColor = False
        '
        'lblTitle_MemberKana1
        '
        Me.lblTitle_MemberKana1.AutoSize = True
        Me.lblTitle_MemberKana1.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_MemberKana1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle_MemberKana1.Location = New System.Drawing.Point(10, 18)
        Me.lblTitle_MemberKana1.Name = "lblTitle_MemberKana1"
        Me.lblTitle_MemberKana1.Size = New System.Drawing.Size(32, 16)
        Me.lblTitle_MemberKana1.TabIndex = 183
        Me.lblTitle_MemberKana1.Text = "カナ"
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
        Me.btnReturn.Location = New System.Drawing.Point(572, 367)
        Me.btnReturn.Name = "btnReturn"
        Me.btnReturn.Size = New System.Drawing.Size(54, 74)
        Me.btnReturn.TabIndex = 184
        Me.btnReturn.Text = "戻　る"
        Me.btnReturn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReturn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnReturn, "メインフォームに戻ります。")
        Me.btnReturn.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.AutoSize = True
        Me.btnDel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDel.BackColor = System.Drawing.Color.Transparent
        Me.btnDel.FlatAppearance.BorderSize = 0
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Image = My.Resources.Resources.trash_b_48
        Me.btnDel.Location = New System.Drawing.Point(500, 371)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(54, 70)
        Me.btnDel.TabIndex = 185
        Me.btnDel.Text = "削除"
        Me.btnDel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.btnDel, "選択された削除対象の顧客を削除します。")
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'UltraGroupBox1
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.White
        Appearance1.BackGradientAlignment = Infragistics.Win.GradientAlignment.Element
        Me.UltraGroupBox1.Appearance = Appearance1
        Me.UltraGroupBox1.BorderStyle = CType(4, Infragistics.Win.Misc.GroupBoxBorderStyle)
        Me.UltraGroupBox1.Controls.Add(Me.btnSearch_Customer)
        Me.UltraGroupBox1.Controls.Add(Me.lblTitle_MemberKana1)
        Me.UltraGroupBox1.Controls.Add(Me.btnReturn)
        Me.UltraGroupBox1.Controls.Add(Me.btnDel)
        Me.UltraGroupBox1.Controls.Add(Me.dgvCustomerSelect)
        Me.UltraGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(626, 441)
        Me.UltraGroupBox1.TabIndex = 186
        '
        'frmCustomerSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 441)
        Me.Controls.Add(Me.txtKana)
        Me.Controls.Add(Me.UltraGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerSelect"
        Me.Text = "顧客選択"
        CType(Me.dgvCustomerSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvCustomerSelect As System.Windows.Forms.DataGridView
    Friend WithEvents txtKana As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch_Customer As System.Windows.Forms.Button
    Friend WithEvents lblTitle_MemberKana1 As System.Windows.Forms.Label
    Friend WithEvents btnReturn As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
