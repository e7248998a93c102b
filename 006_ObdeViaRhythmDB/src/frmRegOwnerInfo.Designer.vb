<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegOwnerInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegOwnerInfo))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblMessage = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.picList6 = New System.Windows.Forms.PictureBox
        Me.picList5 = New System.Windows.Forms.PictureBox
        Me.picList4 = New System.Windows.Forms.PictureBox
        Me.picList3 = New System.Windows.Forms.PictureBox
        Me.picList2 = New System.Windows.Forms.PictureBox
        Me.picList1 = New System.Windows.Forms.PictureBox
        Me.gboName = New System.Windows.Forms.GroupBox
        Me.lblMessage2 = New System.Windows.Forms.Label
        Me.cboItemSelect = New System.Windows.Forms.ComboBox
        Me.cmdAllCancel = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.gboOwnerInfo = New System.Windows.Forms.GroupBox
        Me.cboOwnerAddress1 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSearch_OwnerZipCode = New System.Windows.Forms.Button
        Me.lblTitle_OwnerURL = New System.Windows.Forms.Label
        Me.lblTitle_OwnerMail = New System.Windows.Forms.Label
        Me.lblTitle_OwnerCellularPhone = New System.Windows.Forms.Label
        Me.lblTitle_OwnerTel = New System.Windows.Forms.Label
        Me.lblTitle_OwnerAddress = New System.Windows.Forms.Label
        Me.lblTitle_OwnerZipCode = New System.Windows.Forms.Label
        Me.lblTitle_OwnerBirthday = New System.Windows.Forms.Label
        Me.lblTitle_OwnerKana = New System.Windows.Forms.Label
        Me.lblTitle_OwnerName = New System.Windows.Forms.Label
        Me.txtOwnerURL = New System.Windows.Forms.TextBox
        Me.txtOwnerMail = New System.Windows.Forms.TextBox
        Me.txtOwnerCellularPhone = New System.Windows.Forms.TextBox
        Me.txtOwnerTel = New System.Windows.Forms.TextBox
        Me.txtOwnerAddress3 = New System.Windows.Forms.TextBox
        Me.txtOwnerAddress2 = New System.Windows.Forms.TextBox
        Me.txtOwnerZipCode = New System.Windows.Forms.TextBox
        Me.cboOwnerBirthday_Day = New System.Windows.Forms.ComboBox
        Me.lblOwnerBirthday_Day = New System.Windows.Forms.Label
        Me.txtOwnerName = New System.Windows.Forms.TextBox
        Me.cboOwnerBirthday_Year = New System.Windows.Forms.ComboBox
        Me.cboOwnerBirthday_Month = New System.Windows.Forms.ComboBox
        Me.lblOwnerBirthday_Month = New System.Windows.Forms.Label
        Me.lblOwnerBirthday_Year = New System.Windows.Forms.Label
        Me.txtOwnerKana = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvNameList = New ObdeVia.RhythmDB.DataGridViewEx
        Me.GroupBox1.SuspendLayout()
        CType(Me.picList6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picList5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picList4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picList3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picList1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboName.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gboOwnerInfo.SuspendLayout()
        CType(Me.dgvNameList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(766, 485)
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(766, 485)
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(766, 485)
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(766, 485)
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(766, 485)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(57, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "使用者情報"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(57, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "職　業"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(57, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "認知媒体"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(57, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "アンケート項目"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(57, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "アンケート詳細"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(57, 157)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "ランク／状態"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(28, 15)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(71, 16)
        Me.lblMessage.TabIndex = 21
        Me.lblMessage.Text = "Label10"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.picList6)
        Me.GroupBox1.Controls.Add(Me.picList5)
        Me.GroupBox1.Controls.Add(Me.picList4)
        Me.GroupBox1.Controls.Add(Me.picList3)
        Me.GroupBox1.Controls.Add(Me.picList2)
        Me.GroupBox1.Controls.Add(Me.picList1)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(379, 49)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 195)
        Me.GroupBox1.TabIndex = 340
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "■設 定 項 目"
        '
        'picList6
        '
        Me.picList6.Location = New System.Drawing.Point(31, 153)
        Me.picList6.Name = "picList6"
        Me.picList6.Size = New System.Drawing.Size(20, 20)
        Me.picList6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picList6.TabIndex = 7
        Me.picList6.TabStop = False
        '
        'picList5
        '
        Me.picList5.Location = New System.Drawing.Point(31, 127)
        Me.picList5.Name = "picList5"
        Me.picList5.Size = New System.Drawing.Size(20, 20)
        Me.picList5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picList5.TabIndex = 6
        Me.picList5.TabStop = False
        '
        'picList4
        '
        Me.picList4.Location = New System.Drawing.Point(31, 101)
        Me.picList4.Name = "picList4"
        Me.picList4.Size = New System.Drawing.Size(20, 20)
        Me.picList4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picList4.TabIndex = 5
        Me.picList4.TabStop = False
        '
        'picList3
        '
        Me.picList3.Location = New System.Drawing.Point(31, 75)
        Me.picList3.Name = "picList3"
        Me.picList3.Size = New System.Drawing.Size(20, 20)
        Me.picList3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picList3.TabIndex = 4
        Me.picList3.TabStop = False
        '
        'picList2
        '
        Me.picList2.Image = My.Resources.Resources.Yajirushi
        Me.picList2.Location = New System.Drawing.Point(31, 49)
        Me.picList2.Name = "picList2"
        Me.picList2.Size = New System.Drawing.Size(20, 20)
        Me.picList2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picList2.TabIndex = 3
        Me.picList2.TabStop = False
        '
        'picList1
        '
        Me.picList1.Image = CType(resources.GetObject("picList1.Image"), System.Drawing.Image)
        Me.picList1.Location = New System.Drawing.Point(31, 25)
        Me.picList1.Name = "picList1"
        Me.picList1.Size = New System.Drawing.Size(18, 18)
        Me.picList1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picList1.TabIndex = 2
        Me.picList1.TabStop = False
        '
        'gboName
        '
        Me.gboName.Controls.Add(Me.lblMessage2)
        Me.gboName.Controls.Add(Me.cboItemSelect)
        Me.gboName.Controls.Add(Me.dgvNameList)
        Me.gboName.Location = New System.Drawing.Point(19, 37)
        Me.gboName.Name = "gboName"
        Me.gboName.Size = New System.Drawing.Size(323, 356)
        Me.gboName.TabIndex = 349
        Me.gboName.TabStop = False
        '
        'lblMessage2
        '
        Me.lblMessage2.AutoSize = True
        Me.lblMessage2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage2.ForeColor = System.Drawing.Color.Red
        Me.lblMessage2.Location = New System.Drawing.Point(35, 326)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(71, 16)
        Me.lblMessage2.TabIndex = 351
        Me.lblMessage2.Text = "Label10"
        '
        'cboItemSelect
        '
        Me.cboItemSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemSelect.FormattingEnabled = True
        Me.cboItemSelect.Location = New System.Drawing.Point(24, 45)
        Me.cboItemSelect.Name = "cboItemSelect"
        Me.cboItemSelect.Size = New System.Drawing.Size(280, 20)
        Me.cboItemSelect.TabIndex = 350
        '
        'cmdAllCancel
        '
        Me.cmdAllCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAllCancel.FlatAppearance.BorderSize = 0
        Me.cmdAllCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAllCancel.Image = My.Resources.Resources.後で登録
        Me.cmdAllCancel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdAllCancel.Location = New System.Drawing.Point(321, 399)
        Me.cmdAllCancel.Name = "cmdAllCancel"
        Me.cmdAllCancel.Size = New System.Drawing.Size(70, 85)
        Me.cmdAllCancel.TabIndex = 338
        Me.cmdAllCancel.Text = "あとで登録"
        Me.cmdAllCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.cmdAllCancel, "設定を省略してRhythm DBを起動します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "これまで入力した設定内容は保存されます。")
        '
        'cmdBack
        '
        Me.cmdBack.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdBack.FlatAppearance.BorderSize = 0
        Me.cmdBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBack.Image = My.Resources.Resources.戻る
        Me.cmdBack.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdBack.Location = New System.Drawing.Point(85, 399)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(70, 85)
        Me.cmdBack.TabIndex = 337
        Me.cmdBack.Text = "戻　る"
        Me.cmdBack.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.cmdBack, "1つ前の設定項目に戻ります。")
        '
        'cmdNext
        '
        Me.cmdNext.FlatAppearance.BorderSize = 0
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNext.Image = My.Resources.Resources.進む
        Me.cmdNext.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdNext.Location = New System.Drawing.Point(203, 399)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(70, 85)
        Me.cmdNext.TabIndex = 336
        Me.cmdNext.Text = "進 む"
        Me.cmdNext.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.cmdNext, "1つ先の設定項目に進みます。")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(449, 344)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(131, 130)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'gboOwnerInfo
        '
        Me.gboOwnerInfo.Controls.Add(Me.cboOwnerAddress1)
        Me.gboOwnerInfo.Controls.Add(Me.Label1)
        Me.gboOwnerInfo.Controls.Add(Me.btnSearch_OwnerZipCode)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerURL)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerMail)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerCellularPhone)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerTel)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerAddress)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerZipCode)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerBirthday)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerKana)
        Me.gboOwnerInfo.Controls.Add(Me.lblTitle_OwnerName)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerURL)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerMail)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerCellularPhone)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerTel)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerAddress3)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerAddress2)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerZipCode)
        Me.gboOwnerInfo.Controls.Add(Me.cboOwnerBirthday_Day)
        Me.gboOwnerInfo.Controls.Add(Me.lblOwnerBirthday_Day)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerName)
        Me.gboOwnerInfo.Controls.Add(Me.cboOwnerBirthday_Year)
        Me.gboOwnerInfo.Controls.Add(Me.cboOwnerBirthday_Month)
        Me.gboOwnerInfo.Controls.Add(Me.lblOwnerBirthday_Month)
        Me.gboOwnerInfo.Controls.Add(Me.lblOwnerBirthday_Year)
        Me.gboOwnerInfo.Controls.Add(Me.txtOwnerKana)
        Me.gboOwnerInfo.Location = New System.Drawing.Point(364, 500)
        Me.gboOwnerInfo.Name = "gboOwnerInfo"
        Me.gboOwnerInfo.Size = New System.Drawing.Size(323, 343)
        Me.gboOwnerInfo.TabIndex = 350
        Me.gboOwnerInfo.TabStop = False
        '
        'cboOwnerAddress1
        '
        Me.cboOwnerAddress1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerAddress1.FormattingEnabled = True
        Me.cboOwnerAddress1.Location = New System.Drawing.Point(102, 144)
        Me.cboOwnerAddress1.Name = "cboOwnerAddress1"
        Me.cboOwnerAddress1.Size = New System.Drawing.Size(74, 20)
        Me.cboOwnerAddress1.TabIndex = 354
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(38, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 11)
        Me.Label1.TabIndex = 353
        Me.Label1.Text = "(※必須項目)"
        '
        'btnSearch_OwnerZipCode
        '
        Me.btnSearch_OwnerZipCode.Image = My.Resources.Resources.ポスト
        Me.btnSearch_OwnerZipCode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch_OwnerZipCode.Location = New System.Drawing.Point(169, 112)
        Me.btnSearch_OwnerZipCode.Name = "btnSearch_OwnerZipCode"
        Me.btnSearch_OwnerZipCode.Size = New System.Drawing.Size(77, 24)
        Me.btnSearch_OwnerZipCode.TabIndex = 340
        Me.btnSearch_OwnerZipCode.TabStop = False
        Me.btnSearch_OwnerZipCode.Text = "〒↔住所"
        Me.btnSearch_OwnerZipCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch_OwnerZipCode.UseVisualStyleBackColor = True
        '
        'lblTitle_OwnerURL
        '
        Me.lblTitle_OwnerURL.AutoSize = True
        Me.lblTitle_OwnerURL.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerURL.Location = New System.Drawing.Point(29, 298)
        Me.lblTitle_OwnerURL.Name = "lblTitle_OwnerURL"
        Me.lblTitle_OwnerURL.Size = New System.Drawing.Size(33, 12)
        Me.lblTitle_OwnerURL.TabIndex = 352
        Me.lblTitle_OwnerURL.Text = "・URL"
        '
        'lblTitle_OwnerMail
        '
        Me.lblTitle_OwnerMail.AutoSize = True
        Me.lblTitle_OwnerMail.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerMail.Location = New System.Drawing.Point(29, 268)
        Me.lblTitle_OwnerMail.Name = "lblTitle_OwnerMail"
        Me.lblTitle_OwnerMail.Size = New System.Drawing.Size(39, 12)
        Me.lblTitle_OwnerMail.TabIndex = 351
        Me.lblTitle_OwnerMail.Text = "・メール"
        '
        'lblTitle_OwnerCellularPhone
        '
        Me.lblTitle_OwnerCellularPhone.AutoSize = True
        Me.lblTitle_OwnerCellularPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerCellularPhone.Location = New System.Drawing.Point(29, 238)
        Me.lblTitle_OwnerCellularPhone.Name = "lblTitle_OwnerCellularPhone"
        Me.lblTitle_OwnerCellularPhone.Size = New System.Drawing.Size(59, 12)
        Me.lblTitle_OwnerCellularPhone.TabIndex = 350
        Me.lblTitle_OwnerCellularPhone.Text = "・携帯ＴＥＬ"
        '
        'lblTitle_OwnerTel
        '
        Me.lblTitle_OwnerTel.AutoSize = True
        Me.lblTitle_OwnerTel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerTel.Location = New System.Drawing.Point(29, 208)
        Me.lblTitle_OwnerTel.Name = "lblTitle_OwnerTel"
        Me.lblTitle_OwnerTel.Size = New System.Drawing.Size(35, 12)
        Me.lblTitle_OwnerTel.TabIndex = 349
        Me.lblTitle_OwnerTel.Text = "・ＴＥＬ"
        '
        'lblTitle_OwnerAddress
        '
        Me.lblTitle_OwnerAddress.AutoSize = True
        Me.lblTitle_OwnerAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerAddress.Location = New System.Drawing.Point(29, 148)
        Me.lblTitle_OwnerAddress.Name = "lblTitle_OwnerAddress"
        Me.lblTitle_OwnerAddress.Size = New System.Drawing.Size(35, 12)
        Me.lblTitle_OwnerAddress.TabIndex = 348
        Me.lblTitle_OwnerAddress.Text = "・住所"
        '
        'lblTitle_OwnerZipCode
        '
        Me.lblTitle_OwnerZipCode.AutoSize = True
        Me.lblTitle_OwnerZipCode.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerZipCode.Location = New System.Drawing.Point(29, 118)
        Me.lblTitle_OwnerZipCode.Name = "lblTitle_OwnerZipCode"
        Me.lblTitle_OwnerZipCode.Size = New System.Drawing.Size(23, 12)
        Me.lblTitle_OwnerZipCode.TabIndex = 347
        Me.lblTitle_OwnerZipCode.Text = "・〒"
        '
        'lblTitle_OwnerBirthday
        '
        Me.lblTitle_OwnerBirthday.AutoSize = True
        Me.lblTitle_OwnerBirthday.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerBirthday.Location = New System.Drawing.Point(29, 88)
        Me.lblTitle_OwnerBirthday.Name = "lblTitle_OwnerBirthday"
        Me.lblTitle_OwnerBirthday.Size = New System.Drawing.Size(59, 12)
        Me.lblTitle_OwnerBirthday.TabIndex = 346
        Me.lblTitle_OwnerBirthday.Text = "・生年月日"
        '
        'lblTitle_OwnerKana
        '
        Me.lblTitle_OwnerKana.AutoSize = True
        Me.lblTitle_OwnerKana.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerKana.Location = New System.Drawing.Point(29, 57)
        Me.lblTitle_OwnerKana.Name = "lblTitle_OwnerKana"
        Me.lblTitle_OwnerKana.Size = New System.Drawing.Size(66, 12)
        Me.lblTitle_OwnerKana.TabIndex = 345
        Me.lblTitle_OwnerKana.Text = "・使用者カナ"
        '
        'lblTitle_OwnerName
        '
        Me.lblTitle_OwnerName.AutoSize = True
        Me.lblTitle_OwnerName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerName.Location = New System.Drawing.Point(29, 27)
        Me.lblTitle_OwnerName.Name = "lblTitle_OwnerName"
        Me.lblTitle_OwnerName.Size = New System.Drawing.Size(59, 12)
        Me.lblTitle_OwnerName.TabIndex = 344
        Me.lblTitle_OwnerName.Text = "・使用者名"
        '
        'txtOwnerURL
        '
        Me.txtOwnerURL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerURL.Location = New System.Drawing.Point(102, 295)
        Me.txtOwnerURL.MaxLength = 50
        Me.txtOwnerURL.Name = "txtOwnerURL"
        Me.txtOwnerURL.Size = New System.Drawing.Size(214, 19)
        Me.txtOwnerURL.TabIndex = 339
        '
        'txtOwnerMail
        '
        Me.txtOwnerMail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerMail.Location = New System.Drawing.Point(102, 265)
        Me.txtOwnerMail.MaxLength = 50
        Me.txtOwnerMail.Name = "txtOwnerMail"
        Me.txtOwnerMail.Size = New System.Drawing.Size(214, 19)
        Me.txtOwnerMail.TabIndex = 338
        '
        'txtOwnerCellularPhone
        '
        Me.txtOwnerCellularPhone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerCellularPhone.Location = New System.Drawing.Point(102, 235)
        Me.txtOwnerCellularPhone.MaxLength = 50
        Me.txtOwnerCellularPhone.Name = "txtOwnerCellularPhone"
        Me.txtOwnerCellularPhone.Size = New System.Drawing.Size(214, 19)
        Me.txtOwnerCellularPhone.TabIndex = 337
        '
        'txtOwnerTel
        '
        Me.txtOwnerTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerTel.Location = New System.Drawing.Point(102, 205)
        Me.txtOwnerTel.MaxLength = 50
        Me.txtOwnerTel.Name = "txtOwnerTel"
        Me.txtOwnerTel.Size = New System.Drawing.Size(214, 19)
        Me.txtOwnerTel.TabIndex = 336
        '
        'txtOwnerAddress3
        '
        Me.txtOwnerAddress3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOwnerAddress3.Location = New System.Drawing.Point(102, 175)
        Me.txtOwnerAddress3.MaxLength = 50
        Me.txtOwnerAddress3.Name = "txtOwnerAddress3"
        Me.txtOwnerAddress3.Size = New System.Drawing.Size(214, 19)
        Me.txtOwnerAddress3.TabIndex = 335
        '
        'txtOwnerAddress2
        '
        Me.txtOwnerAddress2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOwnerAddress2.Location = New System.Drawing.Point(181, 145)
        Me.txtOwnerAddress2.MaxLength = 50
        Me.txtOwnerAddress2.Name = "txtOwnerAddress2"
        Me.txtOwnerAddress2.Size = New System.Drawing.Size(135, 19)
        Me.txtOwnerAddress2.TabIndex = 334
        '
        'txtOwnerZipCode
        '
        Me.txtOwnerZipCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerZipCode.Location = New System.Drawing.Point(102, 115)
        Me.txtOwnerZipCode.MaxLength = 8
        Me.txtOwnerZipCode.Name = "txtOwnerZipCode"
        Me.txtOwnerZipCode.Size = New System.Drawing.Size(64, 19)
        Me.txtOwnerZipCode.TabIndex = 333
        '
        'cboOwnerBirthday_Day
        '
        Me.cboOwnerBirthday_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerBirthday_Day.FormattingEnabled = True
        Me.cboOwnerBirthday_Day.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOwnerBirthday_Day.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboOwnerBirthday_Day.Location = New System.Drawing.Point(242, 84)
        Me.cboOwnerBirthday_Day.Name = "cboOwnerBirthday_Day"
        Me.cboOwnerBirthday_Day.Size = New System.Drawing.Size(43, 20)
        Me.cboOwnerBirthday_Day.TabIndex = 332
        '
        'lblOwnerBirthday_Day
        '
        Me.lblOwnerBirthday_Day.AutoSize = True
        Me.lblOwnerBirthday_Day.BackColor = System.Drawing.Color.Transparent
        Me.lblOwnerBirthday_Day.Location = New System.Drawing.Point(287, 88)
        Me.lblOwnerBirthday_Day.Name = "lblOwnerBirthday_Day"
        Me.lblOwnerBirthday_Day.Size = New System.Drawing.Size(17, 12)
        Me.lblOwnerBirthday_Day.TabIndex = 343
        Me.lblOwnerBirthday_Day.Text = "日"
        '
        'txtOwnerName
        '
        Me.txtOwnerName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOwnerName.Location = New System.Drawing.Point(102, 24)
        Me.txtOwnerName.MaxLength = 50
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(214, 19)
        Me.txtOwnerName.TabIndex = 328
        '
        'cboOwnerBirthday_Year
        '
        Me.cboOwnerBirthday_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerBirthday_Year.FormattingEnabled = True
        Me.cboOwnerBirthday_Year.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOwnerBirthday_Year.Items.AddRange(New Object() {"1974", "1975", "1976", "1977", "1978"})
        Me.cboOwnerBirthday_Year.Location = New System.Drawing.Point(102, 84)
        Me.cboOwnerBirthday_Year.Name = "cboOwnerBirthday_Year"
        Me.cboOwnerBirthday_Year.Size = New System.Drawing.Size(64, 20)
        Me.cboOwnerBirthday_Year.TabIndex = 330
        '
        'cboOwnerBirthday_Month
        '
        Me.cboOwnerBirthday_Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerBirthday_Month.FormattingEnabled = True
        Me.cboOwnerBirthday_Month.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOwnerBirthday_Month.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboOwnerBirthday_Month.Location = New System.Drawing.Point(183, 84)
        Me.cboOwnerBirthday_Month.Name = "cboOwnerBirthday_Month"
        Me.cboOwnerBirthday_Month.Size = New System.Drawing.Size(43, 20)
        Me.cboOwnerBirthday_Month.TabIndex = 331
        '
        'lblOwnerBirthday_Month
        '
        Me.lblOwnerBirthday_Month.AutoSize = True
        Me.lblOwnerBirthday_Month.BackColor = System.Drawing.Color.Transparent
        Me.lblOwnerBirthday_Month.Location = New System.Drawing.Point(225, 88)
        Me.lblOwnerBirthday_Month.Name = "lblOwnerBirthday_Month"
        Me.lblOwnerBirthday_Month.Size = New System.Drawing.Size(17, 12)
        Me.lblOwnerBirthday_Month.TabIndex = 341
        Me.lblOwnerBirthday_Month.Text = "月"
        '
        'lblOwnerBirthday_Year
        '
        Me.lblOwnerBirthday_Year.AutoSize = True
        Me.lblOwnerBirthday_Year.BackColor = System.Drawing.Color.Transparent
        Me.lblOwnerBirthday_Year.Location = New System.Drawing.Point(167, 88)
        Me.lblOwnerBirthday_Year.Name = "lblOwnerBirthday_Year"
        Me.lblOwnerBirthday_Year.Size = New System.Drawing.Size(17, 12)
        Me.lblOwnerBirthday_Year.TabIndex = 342
        Me.lblOwnerBirthday_Year.Text = "年"
        '
        'txtOwnerKana
        '
        Me.txtOwnerKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtOwnerKana.Location = New System.Drawing.Point(102, 54)
        Me.txtOwnerKana.MaxLength = 50
        Me.txtOwnerKana.Name = "txtOwnerKana"
        Me.txtOwnerKana.Size = New System.Drawing.Size(214, 19)
        Me.txtOwnerKana.TabIndex = 329
        '
        'dgvNameList
        '
        Me.dgvNameList.AllowUserToResizeColumns = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.dgvNameList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvNameList.BackgroundColor = System.Drawing.Color.White
        Me.dgvNameList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvNameList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvNameList.ColumnHeadersHeight = 30
        Me.dgvNameList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvNameList.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.dgvNameList.Location = New System.Drawing.Point(24, 74)
        Me.dgvNameList.Name = "dgvNameList"
        Me.dgvNameList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvNameList.RowTemplate.Height = 21
        Me.dgvNameList.Size = New System.Drawing.Size(280, 239)
        Me.dgvNameList.TabIndex = 349
        '
        'frmRegOwnerInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(612, 486)
        Me.ControlBox = False
        Me.Controls.Add(Me.gboOwnerInfo)
        Me.Controls.Add(Me.gboName)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdAllCancel)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmRegOwnerInfo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rhythm DB 初期設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picList6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picList5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picList4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picList3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picList1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboName.ResumeLayout(False)
        Me.gboName.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gboOwnerInfo.ResumeLayout(False)
        Me.gboOwnerInfo.PerformLayout()
        CType(Me.dgvNameList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picList1 As System.Windows.Forms.PictureBox
    Friend WithEvents picList2 As System.Windows.Forms.PictureBox
    Friend WithEvents picList3 As System.Windows.Forms.PictureBox
    Friend WithEvents picList4 As System.Windows.Forms.PictureBox
    Friend WithEvents picList5 As System.Windows.Forms.PictureBox
    Friend WithEvents picList6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdAllCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gboName As System.Windows.Forms.GroupBox
    Friend WithEvents cboItemSelect As System.Windows.Forms.ComboBox
    Friend WithEvents dgvNameList As ObdeVia.RhythmDB.DataGridViewEx
    Friend WithEvents lblMessage2 As System.Windows.Forms.Label
    Friend WithEvents gboOwnerInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch_OwnerZipCode As System.Windows.Forms.Button
    Friend WithEvents lblTitle_OwnerURL As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerMail As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerCellularPhone As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerTel As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerAddress As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerZipCode As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerBirthday As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerKana As System.Windows.Forms.Label
    Friend WithEvents lblTitle_OwnerName As System.Windows.Forms.Label
    Friend WithEvents txtOwnerURL As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerMail As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerCellularPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerTel As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtOwnerAddress2 As System.Windows.Forms.TextBox
    Private WithEvents txtOwnerZipCode As System.Windows.Forms.TextBox
    Friend WithEvents cboOwnerBirthday_Day As System.Windows.Forms.ComboBox
    Friend WithEvents lblOwnerBirthday_Day As System.Windows.Forms.Label
    Friend WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents cboOwnerBirthday_Year As System.Windows.Forms.ComboBox
    Friend WithEvents cboOwnerBirthday_Month As System.Windows.Forms.ComboBox
    Friend WithEvents lblOwnerBirthday_Month As System.Windows.Forms.Label
    Friend WithEvents lblOwnerBirthday_Year As System.Windows.Forms.Label
    Friend WithEvents txtOwnerKana As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboOwnerAddress1 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
