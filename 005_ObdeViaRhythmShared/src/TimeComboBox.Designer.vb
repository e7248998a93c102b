<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TimeComboBox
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.combo = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'combo
        '
        Me.combo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.combo.FormattingEnabled = True
        Me.combo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.combo.Location = New System.Drawing.Point(0, 0)
        Me.combo.Name = "combo"
        Me.combo.Size = New System.Drawing.Size(108, 20)
        Me.combo.TabIndex = 0
        '
        'TimeComboBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.combo)
        Me.Name = "TimeComboBox"
        Me.Size = New System.Drawing.Size(108, 20)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents combo As System.Windows.Forms.ComboBox

End Class
