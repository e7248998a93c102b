Partial Class frmMain
    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.udmMember_Search = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMainUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow3 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.utcRhythmSales = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.uciRhythmSales1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.uclRhythmSales1 = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.cnsCopyPaste = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmCut = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmAllSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.cnsMemberNote = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cnsMemberNoteModify = New System.Windows.Forms.ToolStripMenuItem
        Me.cnsMemberNoteMail = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ofDlg = New System.Windows.Forms.OpenFileDialog
        Me.UltraPrintDocument1 = New Infragistics.Win.Printing.UltraPrintDocument(Me.components)
        Me.ugbMemberInfo1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblTitle_MemberNo1 = New System.Windows.Forms.Label
        Me.txtMemberNo1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblTitle_MemberName1 = New System.Windows.Forms.Label
        Me.txtMemberName1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblTitle_MemberKana1 = New System.Windows.Forms.Label
        Me.txtMemberKana1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ugbMemberAttribute = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_Birthday = New System.Windows.Forms.Label
        Me.cboBirthday_Year = New System.Windows.Forms.ComboBox
        Me.lblBirthday_Year = New System.Windows.Forms.Label
        Me.cboBirthday_Month = New System.Windows.Forms.ComboBox
        Me.lblBirthday_Month = New System.Windows.Forms.Label
        Me.cboBirthday_Day = New System.Windows.Forms.ComboBox
        Me.lblBirthday_Day = New System.Windows.Forms.Label
        Me.lblTitle_Age = New System.Windows.Forms.Label
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.lblAge_Age = New System.Windows.Forms.Label
        Me.lblTitle_Horoscope = New System.Windows.Forms.Label
        Me.cboHoroscope = New System.Windows.Forms.ComboBox
        Me.lblAge_Constellation = New System.Windows.Forms.Label
        Me.lblTitle_Sex = New System.Windows.Forms.Label
        Me.cboSex = New System.Windows.Forms.ComboBox
        Me.lblTitle_BloodType = New System.Windows.Forms.Label
        Me.cboBloodType = New System.Windows.Forms.ComboBox
        Me.lblBloodType_Constellation = New System.Windows.Forms.Label
        Me.lblTitle_ZipCode = New System.Windows.Forms.Label
        Me.txtZipCode = New System.Windows.Forms.TextBox
        Me.btnSearch_ZipCode = New System.Windows.Forms.Button
        Me.lblTitle_Address = New System.Windows.Forms.Label
        Me.cboAddress1 = New System.Windows.Forms.ComboBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.btnShow_Map = New System.Windows.Forms.Button
        Me.lblTitle_Address2 = New System.Windows.Forms.Label
        Me.txtAddress3 = New System.Windows.Forms.TextBox
        Me.lblTitle_Tel = New System.Windows.Forms.Label
        Me.txtTel = New System.Windows.Forms.TextBox
        Me.lblTitle_Fax = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblTitle_CellularPhone = New System.Windows.Forms.Label
        Me.txtCellularPhone = New System.Windows.Forms.TextBox
        Me.lblTitle_PCMail = New System.Windows.Forms.Label
        Me.txtPCMail = New System.Windows.Forms.TextBox
        Me.btnMail1 = New System.Windows.Forms.Button
        Me.lblTitle_SubMail = New System.Windows.Forms.Label
        Me.txtSubMail = New System.Windows.Forms.TextBox
        Me.btnMail2 = New System.Windows.Forms.Button
        Me.lblTitle_Occupation = New System.Windows.Forms.Label
        Me.cboOccupation = New System.Windows.Forms.ComboBox
        Me.UltraGroupBox1 = New Infragistics.Win.Misc.UltraGroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.UltraGroupBox2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ugbMemberOfficeInfo = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_OfficeName = New System.Windows.Forms.Label
        Me.txtOfficeName = New System.Windows.Forms.TextBox
        Me.lblTitle_OfficeZipCode = New System.Windows.Forms.Label
        Me.txtOfficeZipCode = New System.Windows.Forms.TextBox
        Me.btnSearch_OfficeZipCode = New System.Windows.Forms.Button
        Me.lblTitle_OfficeAddress = New System.Windows.Forms.Label
        Me.cboOfficeAddress1 = New System.Windows.Forms.ComboBox
        Me.txtOfficeAddress2 = New System.Windows.Forms.TextBox
        Me.btnShow_OfficeMap = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOfficeAddress3 = New System.Windows.Forms.TextBox
        Me.lblTitle_Post = New System.Windows.Forms.Label
        Me.txtPost = New System.Windows.Forms.TextBox
        Me.lblTitle_Position = New System.Windows.Forms.Label
        Me.txtPosition = New System.Windows.Forms.TextBox
        Me.lblOfficeTel = New System.Windows.Forms.Label
        Me.txtOfficeTel = New System.Windows.Forms.TextBox
        Me.lblOfficeFax = New System.Windows.Forms.Label
        Me.txtOfficeFax = New System.Windows.Forms.TextBox
        Me.lblTitle_URL = New System.Windows.Forms.Label
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.btnShow_Site = New System.Windows.Forms.Button
        Me.lblTitle_Remarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.RichTextBox
        Me.UltraGroupBox10 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnTab1NewEntry = New System.Windows.Forms.Button
        Me.btnTab1Save = New System.Windows.Forms.Button
        Me.btnTab1EndProgram = New System.Windows.Forms.Button
        Me.ugbMemberInfo2 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_MemberNo2 = New System.Windows.Forms.Label
        Me.txtMemberNo2 = New System.Windows.Forms.TextBox
        Me.lblTitle_MemberName2 = New System.Windows.Forms.Label
        Me.txtMemberName2 = New System.Windows.Forms.TextBox
        Me.lblTitle_MemberKana2 = New System.Windows.Forms.Label
        Me.txtMemberKana2 = New System.Windows.Forms.TextBox
        Me.ugbAnniversary = New Infragistics.Win.Misc.UltraGroupBox
        Me.txtlblAnniversary1 = New System.Windows.Forms.TextBox
        Me.cboAnniversary_Year1 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Year1 = New System.Windows.Forms.Label
        Me.cboAnniversary_Month1 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Month1 = New System.Windows.Forms.Label
        Me.cboAnniversary_Day1 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Day1 = New System.Windows.Forms.Label
        Me.txtlblAnniversary2 = New System.Windows.Forms.TextBox
        Me.cboAnniversary_Year2 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Year2 = New System.Windows.Forms.Label
        Me.cboAnniversary_Month2 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Month2 = New System.Windows.Forms.Label
        Me.cboAnniversary_Day2 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Day2 = New System.Windows.Forms.Label
        Me.txtlblAnniversary3 = New System.Windows.Forms.TextBox
        Me.cboAnniversary_Year3 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Year3 = New System.Windows.Forms.Label
        Me.cboAnniversary_Month3 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Month3 = New System.Windows.Forms.Label
        Me.cboAnniversary_Day3 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Day3 = New System.Windows.Forms.Label
        Me.txtlblAnniversary4 = New System.Windows.Forms.TextBox
        Me.cboAnniversary_Year4 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Year4 = New System.Windows.Forms.Label
        Me.cboAnniversary_Month4 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Month4 = New System.Windows.Forms.Label
        Me.cboAnniversary_Day4 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Day4 = New System.Windows.Forms.Label
        Me.txtlblAnniversary5 = New System.Windows.Forms.TextBox
        Me.cboAnniversary_Year5 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Year5 = New System.Windows.Forms.Label
        Me.cboAnniversary_Month5 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Month5 = New System.Windows.Forms.Label
        Me.cboAnniversary_Day5 = New System.Windows.Forms.ComboBox
        Me.lblAnniversary_Day5 = New System.Windows.Forms.Label
        Me.ugrMemberUnquete = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_Unquete1 = New System.Windows.Forms.Label
        Me.cboUnquete1 = New System.Windows.Forms.ComboBox
        Me.lblTitle_Unquete2 = New System.Windows.Forms.Label
        Me.cboUnquete2 = New System.Windows.Forms.ComboBox
        Me.lblTitle_Unquete3 = New System.Windows.Forms.Label
        Me.cboUnquete3 = New System.Windows.Forms.ComboBox
        Me.lblTitle_Unquete4 = New System.Windows.Forms.Label
        Me.cboUnquete4 = New System.Windows.Forms.ComboBox
        Me.lblTitle_Unquete5 = New System.Windows.Forms.Label
        Me.cboUnquete5 = New System.Windows.Forms.ComboBox
        Me.ugrMemberMedia = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_Media = New System.Windows.Forms.Label
        Me.cboMedia = New System.Windows.Forms.ComboBox
        Me.lblTitle_MediaDetails = New System.Windows.Forms.Label
        Me.txtMediaDetails = New System.Windows.Forms.TextBox
        Me.ugrMemberLabelPrint = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_AddressLabel = New System.Windows.Forms.Label
        Me.cboAddressLabel = New System.Windows.Forms.ComboBox
        Me.ugbPhotoInfo = New Infragistics.Win.Misc.UltraGroupBox
        Me.picPhoto1 = New System.Windows.Forms.PictureBox
        Me.picPhoto2 = New System.Windows.Forms.PictureBox
        Me.btnPhoto1Del = New System.Windows.Forms.Button
        Me.btnPhoto2Del = New System.Windows.Forms.Button
        Me.lblPhotoComment = New System.Windows.Forms.Label
        Me.txtPhotoComment1 = New System.Windows.Forms.TextBox
        Me.txtPhotoComment2 = New System.Windows.Forms.TextBox
        Me.UltraGroupBox6 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnTab2Save = New System.Windows.Forms.Button
        Me.ugbMemberInfo4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_MemberNo3 = New System.Windows.Forms.Label
        Me.txtMemberNo3 = New System.Windows.Forms.TextBox
        Me.lblTitle_MemberName3 = New System.Windows.Forms.Label
        Me.txtMemberName3 = New System.Windows.Forms.TextBox
        Me.lblTitle_MemberKana3 = New System.Windows.Forms.Label
        Me.txtMemberKana3 = New System.Windows.Forms.TextBox
        Me.ugrRecordCalender = New Infragistics.Win.Misc.UltraGroupBox
        Me.umvmRecordCalender = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.ugrMemberNote = New Infragistics.Win.Misc.UltraGroupBox
        Me.dgvMemberNote = New System.Windows.Forms.DataGridView
        Me.UltraGroupBox9 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnInputHistoryMemo = New System.Windows.Forms.Button
        Me.btnMemoMail = New System.Windows.Forms.Button
        Me.btnMemoReport = New System.Windows.Forms.Button
        Me.UltraGroupBox8 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitleCosutomerMemoDatail = New System.Windows.Forms.Label
        Me.txtMemberNoteDetails = New System.Windows.Forms.RichTextBox
        Me.pctMemoFile = New System.Windows.Forms.PictureBox
        Me.lnkMemoFilePath = New System.Windows.Forms.LinkLabel
        Me.UltraGroupBox7 = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnTab4Save = New System.Windows.Forms.Button
        Me.cboStatus1 = New System.Windows.Forms.ComboBox
        Me.colMemberNote_Del = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colMemberNote_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMemberNote_Title = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ugbOutputCondition = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkCondBirthYear = New System.Windows.Forms.CheckBox
        Me.cboCondBirthYearFrom = New System.Windows.Forms.ComboBox
        Me.cboCondBirthYearTo = New System.Windows.Forms.ComboBox
        Me.chkCondBirthMonth = New System.Windows.Forms.CheckBox
        Me.cboCondBirthMonthFrom = New System.Windows.Forms.ComboBox
        Me.cboCondBirthMonthTo = New System.Windows.Forms.ComboBox
        Me.chkCondBirthDay = New System.Windows.Forms.CheckBox
        Me.cboCondBirthDayFrom = New System.Windows.Forms.ComboBox
        Me.cboCondBirthDayTo = New System.Windows.Forms.ComboBox
        Me.chkCondAge = New System.Windows.Forms.CheckBox
        Me.cboCondAgeFrom = New System.Windows.Forms.ComboBox
        Me.cboCondAgeTo = New System.Windows.Forms.ComboBox
        Me.chkCondSex = New System.Windows.Forms.CheckBox
        Me.btnCondSex = New System.Windows.Forms.Button
        Me.lblCondSex = New System.Windows.Forms.Label
        Me.chkCondHoroscope = New System.Windows.Forms.CheckBox
        Me.btnCondHoroscope = New System.Windows.Forms.Button
        Me.lblCondHoroscope = New System.Windows.Forms.Label
        Me.chkCondBloodType = New System.Windows.Forms.CheckBox
        Me.btnCondBloodType = New System.Windows.Forms.Button
        Me.lblCondBloodType = New System.Windows.Forms.Label
        Me.chkCondAnniversaryMonth = New System.Windows.Forms.CheckBox
        Me.btnCondAnniversaryMonth = New System.Windows.Forms.Button
        Me.lblCondAnniversaryMonth = New System.Windows.Forms.Label
        Me.chkCondAnniversaryDay = New System.Windows.Forms.CheckBox
        Me.btnCondAnniversaryDay = New System.Windows.Forms.Button
        Me.lblCondAnniversaryDay = New System.Windows.Forms.Label
        Me.chkCondPref = New System.Windows.Forms.CheckBox
        Me.btnCondPref = New System.Windows.Forms.Button
        Me.lblCondPref = New System.Windows.Forms.Label
        Me.chkCondAddress = New System.Windows.Forms.CheckBox
        Me.txtCondAddress = New System.Windows.Forms.TextBox
        Me.chkCondStatus = New System.Windows.Forms.CheckBox
        Me.btnCondStatus = New System.Windows.Forms.Button
        Me.lblCondStatus = New System.Windows.Forms.Label
        Me.chkCondOccupation = New System.Windows.Forms.CheckBox
        Me.btnCondOccupation = New System.Windows.Forms.Button
        Me.lblCondOccupation = New System.Windows.Forms.Label
        Me.chkCondMedia = New System.Windows.Forms.CheckBox
        Me.btnCondMedia = New System.Windows.Forms.Button
        Me.lblCondMedia = New System.Windows.Forms.Label
        Me.chkCondEnquete1 = New System.Windows.Forms.CheckBox
        Me.btnCondEnquete1 = New System.Windows.Forms.Button
        Me.lblCondEnquete1 = New System.Windows.Forms.Label
        Me.chkCondEnquete2 = New System.Windows.Forms.CheckBox
        Me.btnCondEnquete2 = New System.Windows.Forms.Button
        Me.lblCondEnquete2 = New System.Windows.Forms.Label
        Me.chkCondEnquete3 = New System.Windows.Forms.CheckBox
        Me.btnCondEnquete3 = New System.Windows.Forms.Button
        Me.lblCondEnquete3 = New System.Windows.Forms.Label
        Me.chkCondEnquete4 = New System.Windows.Forms.CheckBox
        Me.btnCondEnquete4 = New System.Windows.Forms.Button
        Me.lblCondEnquete4 = New System.Windows.Forms.Label
        Me.chkCondEnquete5 = New System.Windows.Forms.CheckBox
        Me.btnCondEnquete5 = New System.Windows.Forms.Button
        Me.lblCondEnquete5 = New System.Windows.Forms.Label
        Me.ugbOutPutData = New Infragistics.Win.Misc.UltraGroupBox
        Me.chkCustomerNo = New System.Windows.Forms.CheckBox
        Me.chkCustomerName = New System.Windows.Forms.CheckBox
        Me.chkCustomerKana = New System.Windows.Forms.CheckBox
        Me.chkSex = New System.Windows.Forms.CheckBox
        Me.chkBirthday = New System.Windows.Forms.CheckBox
        Me.chkAge = New System.Windows.Forms.CheckBox
        Me.chkHoroScope = New System.Windows.Forms.CheckBox
        Me.chkBloodType = New System.Windows.Forms.CheckBox
        Me.chkZipCode = New System.Windows.Forms.CheckBox
        Me.chkAddressPref = New System.Windows.Forms.CheckBox
        Me.chkAddr = New System.Windows.Forms.CheckBox
        Me.chkTel = New System.Windows.Forms.CheckBox
        Me.chkFax = New System.Windows.Forms.CheckBox
        Me.chkKeitaiTel = New System.Windows.Forms.CheckBox
        Me.chkPCMailAddress = New System.Windows.Forms.CheckBox
        Me.chkKeitaiMailAddr = New System.Windows.Forms.CheckBox
        Me.chkRemarks = New System.Windows.Forms.CheckBox
        Me.chkOfficeZipCode = New System.Windows.Forms.CheckBox
        Me.chkOfficeAddrPref = New System.Windows.Forms.CheckBox
        Me.chkOfficeAddr = New System.Windows.Forms.CheckBox
        Me.chkOfficeTel = New System.Windows.Forms.CheckBox
        Me.chkOfficeFax = New System.Windows.Forms.CheckBox
        Me.chkOffice = New System.Windows.Forms.CheckBox
        Me.chkSection = New System.Windows.Forms.CheckBox
        Me.chkPost = New System.Windows.Forms.CheckBox
        Me.chkURL = New System.Windows.Forms.CheckBox
        Me.chkStatus = New System.Windows.Forms.CheckBox
        Me.chkOccupation = New System.Windows.Forms.CheckBox
        Me.chkMedia = New System.Windows.Forms.CheckBox
        Me.chkMediaDetail = New System.Windows.Forms.CheckBox
        Me.chkEnquete1 = New System.Windows.Forms.CheckBox
        Me.chkEnquete2 = New System.Windows.Forms.CheckBox
        Me.chkEnquete3 = New System.Windows.Forms.CheckBox
        Me.chkEnquete4 = New System.Windows.Forms.CheckBox
        Me.chkEnquete5 = New System.Windows.Forms.CheckBox
        Me.btnAllCheck = New System.Windows.Forms.Button
        Me.btnReleaseCheck = New System.Windows.Forms.Button
        Me.btnTab7Extract = New System.Windows.Forms.Button
        Me.btnPrintLabel = New System.Windows.Forms.Button
        Me.UltraGroupBox3 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_OwnerName = New System.Windows.Forms.Label
        Me.txtOwnerName = New System.Windows.Forms.TextBox
        Me.lblTitle_OwnerKana = New System.Windows.Forms.Label
        Me.txtOwnerKana = New System.Windows.Forms.TextBox
        Me.lblTitle_OwnerBirthday = New System.Windows.Forms.Label
        Me.cboOwnerBirthday_Year = New System.Windows.Forms.ComboBox
        Me.lblOwnerBirthday_Year = New System.Windows.Forms.Label
        Me.cboOwnerBirthday_Month = New System.Windows.Forms.ComboBox
        Me.lblOwnerBirthday_Month = New System.Windows.Forms.Label
        Me.cboOwnerBirthday_Day = New System.Windows.Forms.ComboBox
        Me.lblOwnerBirthday_Day = New System.Windows.Forms.Label
        Me.UltraGroupBox4 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_OwnerZipCode = New System.Windows.Forms.Label
        Me.txtOwnerZipCode = New System.Windows.Forms.TextBox
        Me.btnSearch_OwnerZipCode = New System.Windows.Forms.Button
        Me.lblTitle_OwnerAddress = New System.Windows.Forms.Label
        Me.cboOwnerAddress1 = New System.Windows.Forms.ComboBox
        Me.txtOwnerAddress2 = New System.Windows.Forms.TextBox
        Me.txtOwnerAddress3 = New System.Windows.Forms.TextBox
        Me.lblTitle_OwnerTel = New System.Windows.Forms.Label
        Me.txtOwnerTel = New System.Windows.Forms.TextBox
        Me.lblTitle_OwnerCellularPhone = New System.Windows.Forms.Label
        Me.txtOwnerCellularPhone = New System.Windows.Forms.TextBox
        Me.lblTitle_OwnerMail = New System.Windows.Forms.Label
        Me.txtOwnerMail = New System.Windows.Forms.TextBox
        Me.lblTitle_OwnerURL = New System.Windows.Forms.Label
        Me.txtOwnerURL = New System.Windows.Forms.TextBox
        Me.UltraGroupBox5 = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblTitle_ProductID = New System.Windows.Forms.Label
        Me.txtProductID = New System.Windows.Forms.TextBox
        Me.btnPasswdSetting = New System.Windows.Forms.Button
        Me.ugbNameSettings = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnSelectOccupation = New System.Windows.Forms.Button
        Me.btnSelectMedia = New System.Windows.Forms.Button
        Me.btnSelectCondition = New System.Windows.Forms.Button
        Me.btnSelectEnqueteItem = New System.Windows.Forms.Button
        Me.btnSelectEnqueteDetail = New System.Windows.Forms.Button
        Me.cboItemSelect = New System.Windows.Forms.ComboBox
        Me.dgvNameList = New System.Windows.Forms.DataGridView
        Me.btnMasterSave = New System.Windows.Forms.Button
        Me.btnDataBackup = New System.Windows.Forms.Button
        Me.btnDataRestore = New System.Windows.Forms.Button
        Me.btnDataImport = New System.Windows.Forms.Button
        Me.btnCustomerDel = New System.Windows.Forms.Button
        Me.btnZipCodeUpdate = New System.Windows.Forms.Button
        Me.cmdHelp = New System.Windows.Forms.Button
        Me.btnForum = New System.Windows.Forms.Button
        Me.pnlMember_Search = New System.Windows.Forms.Panel
        Me.btnMemberSearch_A = New System.Windows.Forms.Button
        Me.btnMemberSearch_Ka = New System.Windows.Forms.Button
        Me.btnMemberSearch_Sa = New System.Windows.Forms.Button
        Me.btnMemberSearch_Ta = New System.Windows.Forms.Button
        Me.btnMemberSearch_Na = New System.Windows.Forms.Button
        Me.btnMemberSearch_Ha = New System.Windows.Forms.Button
        Me.btnMemberSearch_Ma = New System.Windows.Forms.Button
        Me.btnMemberSearch_Ya = New System.Windows.Forms.Button
        Me.btnMemberSearch_Ra = New System.Windows.Forms.Button
        Me.btnMemberSearch_Wa = New System.Windows.Forms.Button
        Me.btnMemberSearch_VA = New System.Windows.Forms.Button
        Me.btnMemberSearch_VI = New System.Windows.Forms.Button
        Me.btnMemberSearch_VU = New System.Windows.Forms.Button
        Me.btnMemberSearch_VE = New System.Windows.Forms.Button
        Me.btnMemberSearch_V = New System.Windows.Forms.Button
        Me.btnMemberSearch_VAll = New System.Windows.Forms.Button
        Me.btnMemberSearch_All = New System.Windows.Forms.Button
        Me.dgvMemberSearch = New System.Windows.Forms.DataGridView
        Me.btnDockClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTelSearch = New System.Windows.Forms.TextBox
        Me.dgvTelSearch = New System.Windows.Forms.DataGridView
        Me.btnDockClose2 = New System.Windows.Forms.Button
        CType(Me.udmMember_Search, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.utcRhythmSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.utcRhythmSales.SuspendLayout()
        Me._frmMainAutoHideControl.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.cnsCopyPaste.SuspendLayout()
        Me.cnsMemberNote.SuspendLayout()
        CType(Me.ugbMemberInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMemberInfo1.SuspendLayout()
        CType(Me.ugbMemberAttribute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMemberAttribute.SuspendLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugbMemberOfficeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMemberOfficeInfo.SuspendLayout()
        CType(Me.UltraGroupBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox10.SuspendLayout()
        CType(Me.ugbMemberInfo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMemberInfo2.SuspendLayout()
        CType(Me.ugbAnniversary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbAnniversary.SuspendLayout()
        CType(Me.ugrMemberUnquete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrMemberUnquete.SuspendLayout()
        CType(Me.ugrMemberMedia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrMemberMedia.SuspendLayout()
        CType(Me.ugrMemberLabelPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrMemberLabelPrint.SuspendLayout()
        CType(Me.ugbPhotoInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbPhotoInfo.SuspendLayout()
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox6.SuspendLayout()
        CType(Me.ugbMemberInfo4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbMemberInfo4.SuspendLayout()
        CType(Me.ugrRecordCalender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrRecordCalender.SuspendLayout()
        CType(Me.umvmRecordCalender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ugrMemberNote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugrMemberNote.SuspendLayout()
        CType(Me.dgvMemberNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox9.SuspendLayout()
        CType(Me.UltraGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox8.SuspendLayout()
        CType(Me.pctMemoFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox7.SuspendLayout()
        CType(Me.ugbOutputCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbOutputCondition.SuspendLayout()
        CType(Me.ugbOutPutData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbOutPutData.SuspendLayout()
        Me.pnlMember_Search.SuspendLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox3.SuspendLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox4.SuspendLayout()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraGroupBox5.SuspendLayout()
        CType(Me.ugbNameSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ugbNameSettings.SuspendLayout()
        CType(Me.dgvNameList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvMemberSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTelSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraTabPageControl2 (part A: contents of tab 1 "基本情報")
        '
        Me.UltraTabPageControl2.Controls.Add(Me.ugbMemberInfo1)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbMemberAttribute)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox1)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox2)
        Me.UltraTabPageControl2.Controls.Add(Me.ugbMemberOfficeInfo)
        Me.UltraTabPageControl2.Controls.Add(Me.UltraGroupBox10)
        '
        'ugbMemberInfo1
        '
        Me.ugbMemberInfo1.Controls.Add(Me.Label10)
        Me.ugbMemberInfo1.Controls.Add(Me.txtMemberKana1)
        Me.ugbMemberInfo1.Controls.Add(Me.lblTitle_MemberKana1)
        Me.ugbMemberInfo1.Controls.Add(Me.Label9)
        Me.ugbMemberInfo1.Controls.Add(Me.txtMemberName1)
        Me.ugbMemberInfo1.Controls.Add(Me.lblTitle_MemberName1)
        Me.ugbMemberInfo1.Controls.Add(Me.Label8)
        Me.ugbMemberInfo1.Controls.Add(Me.txtMemberNo1)
        Me.ugbMemberInfo1.Controls.Add(Me.lblTitle_MemberNo1)
        Me.ugbMemberInfo1.Controls.Add(Me.Label7)
        Me.ugbMemberInfo1.Location = New System.Drawing.Point(8, 6)
        Me.ugbMemberInfo1.Name = "ugbMemberInfo1"
        Me.ugbMemberInfo1.Size = New System.Drawing.Size(468, 110)
        Me.ugbMemberInfo1.TabIndex = 0
        Me.ugbMemberInfo1.Text = "顧客情報"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(12, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(7, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "※"
        '
        'lblTitle_MemberNo1
        '
        Me.lblTitle_MemberNo1.AutoSize = True
        Me.lblTitle_MemberNo1.Location = New System.Drawing.Point(26, 27)
        Me.lblTitle_MemberNo1.Name = "lblTitle_MemberNo1"
        Me.lblTitle_MemberNo1.Size = New System.Drawing.Size(31, 12)
        Me.lblTitle_MemberNo1.TabIndex = 1
        Me.lblTitle_MemberNo1.Text = "顧客№"
        '
        'txtMemberNo1
        '
        Me.txtMemberNo1.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberNo1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtMemberNo1.Location = New System.Drawing.Point(90, 24)
        Me.txtMemberNo1.MaxLength = 9
        Me.txtMemberNo1.Name = "txtMemberNo1"
        Me.txtMemberNo1.Size = New System.Drawing.Size(90, 19)
        Me.txtMemberNo1.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(12, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(7, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "※"
        '
        'lblTitle_MemberName1
        '
        Me.lblTitle_MemberName1.AutoSize = True
        Me.lblTitle_MemberName1.Location = New System.Drawing.Point(26, 55)
        Me.lblTitle_MemberName1.Name = "lblTitle_MemberName1"
        Me.lblTitle_MemberName1.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_MemberName1.TabIndex = 4
        Me.lblTitle_MemberName1.Text = "顧客氏名"
        '
        'txtMemberName1
        '
        Me.txtMemberName1.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberName1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemberName1.Location = New System.Drawing.Point(90, 52)
        Me.txtMemberName1.MaxLength = 50
        Me.txtMemberName1.Name = "txtMemberName1"
        Me.txtMemberName1.Size = New System.Drawing.Size(260, 19)
        Me.txtMemberName1.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(12, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(7, 12)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "※"
        '
        'lblTitle_MemberKana1
        '
        Me.lblTitle_MemberKana1.AutoSize = True
        Me.lblTitle_MemberKana1.Location = New System.Drawing.Point(26, 83)
        Me.lblTitle_MemberKana1.Name = "lblTitle_MemberKana1"
        Me.lblTitle_MemberKana1.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_MemberKana1.TabIndex = 7
        Me.lblTitle_MemberKana1.Text = "顧客カナ"
        '
        'txtMemberKana1
        '
        Me.txtMemberKana1.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberKana1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtMemberKana1.Location = New System.Drawing.Point(90, 80)
        Me.txtMemberKana1.MaxLength = 50
        Me.txtMemberKana1.Name = "txtMemberKana1"
        Me.txtMemberKana1.Size = New System.Drawing.Size(260, 19)
        Me.txtMemberKana1.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(356, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 12)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "(半角カナ)"
        '
        'ugbMemberAttribute
        '
        Me.ugbMemberAttribute.Controls.Add(Me.cboOccupation)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Occupation)
        Me.ugbMemberAttribute.Controls.Add(Me.btnMail2)
        Me.ugbMemberAttribute.Controls.Add(Me.txtSubMail)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_SubMail)
        Me.ugbMemberAttribute.Controls.Add(Me.btnMail1)
        Me.ugbMemberAttribute.Controls.Add(Me.txtPCMail)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_PCMail)
        Me.ugbMemberAttribute.Controls.Add(Me.txtCellularPhone)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_CellularPhone)
        Me.ugbMemberAttribute.Controls.Add(Me.txtFax)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Fax)
        Me.ugbMemberAttribute.Controls.Add(Me.txtTel)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Tel)
        Me.ugbMemberAttribute.Controls.Add(Me.txtAddress3)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Address2)
        Me.ugbMemberAttribute.Controls.Add(Me.btnShow_Map)
        Me.ugbMemberAttribute.Controls.Add(Me.txtAddress2)
        Me.ugbMemberAttribute.Controls.Add(Me.cboAddress1)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Address)
        Me.ugbMemberAttribute.Controls.Add(Me.btnSearch_ZipCode)
        Me.ugbMemberAttribute.Controls.Add(Me.txtZipCode)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_ZipCode)
        Me.ugbMemberAttribute.Controls.Add(Me.lblBloodType_Constellation)
        Me.ugbMemberAttribute.Controls.Add(Me.cboBloodType)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_BloodType)
        Me.ugbMemberAttribute.Controls.Add(Me.cboSex)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Sex)
        Me.ugbMemberAttribute.Controls.Add(Me.lblAge_Constellation)
        Me.ugbMemberAttribute.Controls.Add(Me.cboHoroscope)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Horoscope)
        Me.ugbMemberAttribute.Controls.Add(Me.lblAge_Age)
        Me.ugbMemberAttribute.Controls.Add(Me.txtAge)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Age)
        Me.ugbMemberAttribute.Controls.Add(Me.lblBirthday_Day)
        Me.ugbMemberAttribute.Controls.Add(Me.cboBirthday_Day)
        Me.ugbMemberAttribute.Controls.Add(Me.lblBirthday_Month)
        Me.ugbMemberAttribute.Controls.Add(Me.cboBirthday_Month)
        Me.ugbMemberAttribute.Controls.Add(Me.lblBirthday_Year)
        Me.ugbMemberAttribute.Controls.Add(Me.cboBirthday_Year)
        Me.ugbMemberAttribute.Controls.Add(Me.lblTitle_Birthday)
        Me.ugbMemberAttribute.Location = New System.Drawing.Point(8, 122)
        Me.ugbMemberAttribute.Name = "ugbMemberAttribute"
        Me.ugbMemberAttribute.Size = New System.Drawing.Size(468, 306)
        Me.ugbMemberAttribute.TabIndex = 1
        Me.ugbMemberAttribute.Text = "個人情報"
        '
        'lblTitle_Birthday
        '
        Me.lblTitle_Birthday.AutoSize = True
        Me.lblTitle_Birthday.Location = New System.Drawing.Point(12, 27)
        Me.lblTitle_Birthday.Name = "lblTitle_Birthday"
        Me.lblTitle_Birthday.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_Birthday.TabIndex = 0
        Me.lblTitle_Birthday.Text = "生年月日"
        '
        'cboBirthday_Year
        '
        Me.cboBirthday_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthday_Year.FormattingEnabled = True
        Me.cboBirthday_Year.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboBirthday_Year.Location = New System.Drawing.Point(90, 24)
        Me.cboBirthday_Year.Name = "cboBirthday_Year"
        Me.cboBirthday_Year.Size = New System.Drawing.Size(60, 20)
        Me.cboBirthday_Year.TabIndex = 1
        '
        'lblBirthday_Year
        '
        Me.lblBirthday_Year.AutoSize = True
        Me.lblBirthday_Year.Location = New System.Drawing.Point(152, 28)
        Me.lblBirthday_Year.Name = "lblBirthday_Year"
        Me.lblBirthday_Year.Size = New System.Drawing.Size(13, 12)
        Me.lblBirthday_Year.TabIndex = 2
        Me.lblBirthday_Year.Text = "年"
        '
        'cboBirthday_Month
        '
        Me.cboBirthday_Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthday_Month.FormattingEnabled = True
        Me.cboBirthday_Month.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboBirthday_Month.Location = New System.Drawing.Point(170, 24)
        Me.cboBirthday_Month.Name = "cboBirthday_Month"
        Me.cboBirthday_Month.Size = New System.Drawing.Size(42, 20)
        Me.cboBirthday_Month.TabIndex = 3
        '
        'lblBirthday_Month
        '
        Me.lblBirthday_Month.AutoSize = True
        Me.lblBirthday_Month.Location = New System.Drawing.Point(214, 28)
        Me.lblBirthday_Month.Name = "lblBirthday_Month"
        Me.lblBirthday_Month.Size = New System.Drawing.Size(13, 12)
        Me.lblBirthday_Month.TabIndex = 4
        Me.lblBirthday_Month.Text = "月"
        '
        'cboBirthday_Day
        '
        Me.cboBirthday_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthday_Day.FormattingEnabled = True
        Me.cboBirthday_Day.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboBirthday_Day.Location = New System.Drawing.Point(232, 24)
        Me.cboBirthday_Day.Name = "cboBirthday_Day"
        Me.cboBirthday_Day.Size = New System.Drawing.Size(42, 20)
        Me.cboBirthday_Day.TabIndex = 5
        '
        'lblBirthday_Day
        '
        Me.lblBirthday_Day.AutoSize = True
        Me.lblBirthday_Day.Location = New System.Drawing.Point(276, 28)
        Me.lblBirthday_Day.Name = "lblBirthday_Day"
        Me.lblBirthday_Day.Size = New System.Drawing.Size(13, 12)
        Me.lblBirthday_Day.TabIndex = 6
        Me.lblBirthday_Day.Text = "日"
        '
        'lblTitle_Age
        '
        Me.lblTitle_Age.AutoSize = True
        Me.lblTitle_Age.Location = New System.Drawing.Point(310, 28)
        Me.lblTitle_Age.Name = "lblTitle_Age"
        Me.lblTitle_Age.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Age.TabIndex = 7
        Me.lblTitle_Age.Text = "年齢"
        '
        'txtAge
        '
        Me.txtAge.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtAge.Location = New System.Drawing.Point(346, 24)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.ReadOnly = True
        Me.txtAge.Size = New System.Drawing.Size(36, 19)
        Me.txtAge.TabIndex = 8
        Me.txtAge.TabStop = False
        Me.txtAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAge_Age
        '
        Me.lblAge_Age.AutoSize = True
        Me.lblAge_Age.Location = New System.Drawing.Point(384, 28)
        Me.lblAge_Age.Name = "lblAge_Age"
        Me.lblAge_Age.Size = New System.Drawing.Size(13, 12)
        Me.lblAge_Age.TabIndex = 9
        Me.lblAge_Age.Text = "歳"
        '
        'lblTitle_Horoscope
        '
        Me.lblTitle_Horoscope.AutoSize = True
        Me.lblTitle_Horoscope.Location = New System.Drawing.Point(12, 56)
        Me.lblTitle_Horoscope.Name = "lblTitle_Horoscope"
        Me.lblTitle_Horoscope.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Horoscope.TabIndex = 10
        Me.lblTitle_Horoscope.Text = "星座"
        '
        'cboHoroscope
        '
        Me.cboHoroscope.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHoroscope.FormattingEnabled = True
        Me.cboHoroscope.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboHoroscope.Location = New System.Drawing.Point(90, 52)
        Me.cboHoroscope.Name = "cboHoroscope"
        Me.cboHoroscope.Size = New System.Drawing.Size(80, 20)
        Me.cboHoroscope.TabIndex = 11
        '
        'lblAge_Constellation
        '
        Me.lblAge_Constellation.AutoSize = True
        Me.lblAge_Constellation.Location = New System.Drawing.Point(172, 56)
        Me.lblAge_Constellation.Name = "lblAge_Constellation"
        Me.lblAge_Constellation.Size = New System.Drawing.Size(13, 12)
        Me.lblAge_Constellation.TabIndex = 12
        Me.lblAge_Constellation.Text = "座"
        '
        'lblTitle_Sex
        '
        Me.lblTitle_Sex.AutoSize = True
        Me.lblTitle_Sex.Location = New System.Drawing.Point(200, 56)
        Me.lblTitle_Sex.Name = "lblTitle_Sex"
        Me.lblTitle_Sex.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Sex.TabIndex = 13
        Me.lblTitle_Sex.Text = "性別"
        '
        'cboSex
        '
        Me.cboSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSex.FormattingEnabled = True
        Me.cboSex.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboSex.Location = New System.Drawing.Point(236, 52)
        Me.cboSex.Name = "cboSex"
        Me.cboSex.Size = New System.Drawing.Size(60, 20)
        Me.cboSex.TabIndex = 14
        '
        'lblTitle_BloodType
        '
        Me.lblTitle_BloodType.AutoSize = True
        Me.lblTitle_BloodType.Location = New System.Drawing.Point(310, 56)
        Me.lblTitle_BloodType.Name = "lblTitle_BloodType"
        Me.lblTitle_BloodType.Size = New System.Drawing.Size(37, 12)
        Me.lblTitle_BloodType.TabIndex = 15
        Me.lblTitle_BloodType.Text = "血液型"
        '
        'cboBloodType
        '
        Me.cboBloodType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBloodType.FormattingEnabled = True
        Me.cboBloodType.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboBloodType.Location = New System.Drawing.Point(356, 52)
        Me.cboBloodType.Name = "cboBloodType"
        Me.cboBloodType.Size = New System.Drawing.Size(50, 20)
        Me.cboBloodType.TabIndex = 16
        '
        'lblBloodType_Constellation
        '
        Me.lblBloodType_Constellation.AutoSize = True
        Me.lblBloodType_Constellation.Location = New System.Drawing.Point(408, 56)
        Me.lblBloodType_Constellation.Name = "lblBloodType_Constellation"
        Me.lblBloodType_Constellation.Size = New System.Drawing.Size(13, 12)
        Me.lblBloodType_Constellation.TabIndex = 17
        Me.lblBloodType_Constellation.Text = "型"
        '
        'lblTitle_ZipCode
        '
        Me.lblTitle_ZipCode.AutoSize = True
        Me.lblTitle_ZipCode.Location = New System.Drawing.Point(12, 83)
        Me.lblTitle_ZipCode.Name = "lblTitle_ZipCode"
        Me.lblTitle_ZipCode.Size = New System.Drawing.Size(13, 12)
        Me.lblTitle_ZipCode.TabIndex = 18
        Me.lblTitle_ZipCode.Text = "〒"
        '
        'txtZipCode
        '
        Me.txtZipCode.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtZipCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZipCode.Location = New System.Drawing.Point(90, 80)
        Me.txtZipCode.MaxLength = 8
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(70, 19)
        Me.txtZipCode.TabIndex = 19
        '
        'btnSearch_ZipCode
        '
        Me.btnSearch_ZipCode.Enabled = False
        Me.btnSearch_ZipCode.Location = New System.Drawing.Point(166, 78)
        Me.btnSearch_ZipCode.Name = "btnSearch_ZipCode"
        Me.btnSearch_ZipCode.Size = New System.Drawing.Size(84, 23)
        Me.btnSearch_ZipCode.TabIndex = 20
        Me.btnSearch_ZipCode.TabStop = False
        Me.btnSearch_ZipCode.Text = "〒⇔住所"
        Me.btnSearch_ZipCode.UseVisualStyleBackColor = True
        '
        'lblTitle_Address
        '
        Me.lblTitle_Address.AutoSize = True
        Me.lblTitle_Address.Location = New System.Drawing.Point(12, 112)
        Me.lblTitle_Address.Name = "lblTitle_Address"
        Me.lblTitle_Address.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Address.TabIndex = 21
        Me.lblTitle_Address.Text = "住所"
        '
        'cboAddress1
        '
        Me.cboAddress1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAddress1.FormattingEnabled = True
        Me.cboAddress1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAddress1.Location = New System.Drawing.Point(90, 108)
        Me.cboAddress1.Name = "cboAddress1"
        Me.cboAddress1.Size = New System.Drawing.Size(80, 20)
        Me.cboAddress1.TabIndex = 22
        '
        'txtAddress2
        '
        Me.txtAddress2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtAddress2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAddress2.Location = New System.Drawing.Point(174, 108)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(200, 19)
        Me.txtAddress2.TabIndex = 23
        '
        'btnShow_Map
        '
        Me.btnShow_Map.Location = New System.Drawing.Point(380, 106)
        Me.btnShow_Map.Name = "btnShow_Map"
        Me.btnShow_Map.Size = New System.Drawing.Size(76, 23)
        Me.btnShow_Map.TabIndex = 24
        Me.btnShow_Map.TabStop = False
        Me.btnShow_Map.Text = "地図"
        Me.btnShow_Map.UseVisualStyleBackColor = True
        '
        'lblTitle_Address2
        '
        Me.lblTitle_Address2.AutoSize = True
        Me.lblTitle_Address2.Location = New System.Drawing.Point(12, 139)
        Me.lblTitle_Address2.Name = "lblTitle_Address2"
        Me.lblTitle_Address2.Size = New System.Drawing.Size(61, 12)
        Me.lblTitle_Address2.TabIndex = 25
        Me.lblTitle_Address2.Text = "番地・建物"
        '
        'txtAddress3
        '
        Me.txtAddress3.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtAddress3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAddress3.Location = New System.Drawing.Point(90, 136)
        Me.txtAddress3.MaxLength = 50
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(284, 19)
        Me.txtAddress3.TabIndex = 26
        '
        'lblTitle_Tel
        '
        Me.lblTitle_Tel.AutoSize = True
        Me.lblTitle_Tel.Location = New System.Drawing.Point(12, 167)
        Me.lblTitle_Tel.Name = "lblTitle_Tel"
        Me.lblTitle_Tel.Size = New System.Drawing.Size(37, 12)
        Me.lblTitle_Tel.TabIndex = 27
        Me.lblTitle_Tel.Text = "ＴＥＬ"
        '
        'txtTel
        '
        Me.txtTel.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel.Location = New System.Drawing.Point(90, 164)
        Me.txtTel.MaxLength = 50
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(130, 19)
        Me.txtTel.TabIndex = 28
        '
        'lblTitle_Fax
        '
        Me.lblTitle_Fax.AutoSize = True
        Me.lblTitle_Fax.Location = New System.Drawing.Point(236, 167)
        Me.lblTitle_Fax.Name = "lblTitle_Fax"
        Me.lblTitle_Fax.Size = New System.Drawing.Size(37, 12)
        Me.lblTitle_Fax.TabIndex = 29
        Me.lblTitle_Fax.Text = "ＦＡＸ"
        '
        'txtFax
        '
        Me.txtFax.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFax.Location = New System.Drawing.Point(280, 164)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(130, 19)
        Me.txtFax.TabIndex = 30
        '
        'lblTitle_CellularPhone
        '
        Me.lblTitle_CellularPhone.AutoSize = True
        Me.lblTitle_CellularPhone.Location = New System.Drawing.Point(12, 195)
        Me.lblTitle_CellularPhone.Name = "lblTitle_CellularPhone"
        Me.lblTitle_CellularPhone.Size = New System.Drawing.Size(61, 12)
        Me.lblTitle_CellularPhone.TabIndex = 31
        Me.lblTitle_CellularPhone.Text = "携帯ＴＥＬ"
        '
        'txtCellularPhone
        '
        Me.txtCellularPhone.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtCellularPhone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCellularPhone.Location = New System.Drawing.Point(90, 192)
        Me.txtCellularPhone.MaxLength = 50
        Me.txtCellularPhone.Name = "txtCellularPhone"
        Me.txtCellularPhone.Size = New System.Drawing.Size(130, 19)
        Me.txtCellularPhone.TabIndex = 32
        '
        'lblTitle_PCMail
        '
        Me.lblTitle_PCMail.AutoSize = True
        Me.lblTitle_PCMail.Location = New System.Drawing.Point(12, 223)
        Me.lblTitle_PCMail.Name = "lblTitle_PCMail"
        Me.lblTitle_PCMail.Size = New System.Drawing.Size(61, 12)
        Me.lblTitle_PCMail.TabIndex = 33
        Me.lblTitle_PCMail.Text = "ＰＣメール"
        '
        'txtPCMail
        '
        Me.txtPCMail.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtPCMail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPCMail.Location = New System.Drawing.Point(90, 220)
        Me.txtPCMail.MaxLength = 50
        Me.txtPCMail.Name = "txtPCMail"
        Me.txtPCMail.Size = New System.Drawing.Size(284, 19)
        Me.txtPCMail.TabIndex = 34
        '
        'btnMail1
        '
        Me.btnMail1.Location = New System.Drawing.Point(380, 218)
        Me.btnMail1.Name = "btnMail1"
        Me.btnMail1.Size = New System.Drawing.Size(76, 23)
        Me.btnMail1.TabIndex = 35
        Me.btnMail1.TabStop = False
        Me.btnMail1.Text = "メール"
        Me.btnMail1.UseVisualStyleBackColor = True
        '
        'lblTitle_SubMail
        '
        Me.lblTitle_SubMail.AutoSize = True
        Me.lblTitle_SubMail.Location = New System.Drawing.Point(12, 251)
        Me.lblTitle_SubMail.Name = "lblTitle_SubMail"
        Me.lblTitle_SubMail.Size = New System.Drawing.Size(61, 12)
        Me.lblTitle_SubMail.TabIndex = 36
        Me.lblTitle_SubMail.Text = "携帯メール"
        '
        'txtSubMail
        '
        Me.txtSubMail.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtSubMail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSubMail.Location = New System.Drawing.Point(90, 248)
        Me.txtSubMail.MaxLength = 50
        Me.txtSubMail.Name = "txtSubMail"
        Me.txtSubMail.Size = New System.Drawing.Size(284, 19)
        Me.txtSubMail.TabIndex = 37
        '
        'btnMail2
        '
        Me.btnMail2.Location = New System.Drawing.Point(380, 246)
        Me.btnMail2.Name = "btnMail2"
        Me.btnMail2.Size = New System.Drawing.Size(76, 23)
        Me.btnMail2.TabIndex = 38
        Me.btnMail2.TabStop = False
        Me.btnMail2.Text = "メール"
        Me.btnMail2.UseVisualStyleBackColor = True
        '
        'lblTitle_Occupation
        '
        Me.lblTitle_Occupation.AutoSize = True
        Me.lblTitle_Occupation.Location = New System.Drawing.Point(12, 280)
        Me.lblTitle_Occupation.Name = "lblTitle_Occupation"
        Me.lblTitle_Occupation.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Occupation.TabIndex = 39
        Me.lblTitle_Occupation.Text = "職業"
        '
        'cboOccupation
        '
        Me.cboOccupation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOccupation.FormattingEnabled = True
        Me.cboOccupation.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOccupation.Location = New System.Drawing.Point(90, 276)
        Me.cboOccupation.Name = "cboOccupation"
        Me.cboOccupation.Size = New System.Drawing.Size(160, 20)
        Me.cboOccupation.TabIndex = 40
        '
        'UltraGroupBox1
        '
        Me.UltraGroupBox1.Controls.Add(Me.Label6)
        Me.UltraGroupBox1.Controls.Add(Me.PictureBox1)
        Me.UltraGroupBox1.Location = New System.Drawing.Point(8, 434)
        Me.UltraGroupBox1.Name = "UltraGroupBox1"
        Me.UltraGroupBox1.Size = New System.Drawing.Size(468, 74)
        Me.UltraGroupBox1.TabIndex = 2
        Me.UltraGroupBox1.Text = "入力について"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(34, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "※印の項目は必須入力です。"
        '
        'UltraGroupBox2
        '
        Me.UltraGroupBox2.Controls.Add(Me.Label13)
        Me.UltraGroupBox2.Controls.Add(Me.PictureBox2)
        Me.UltraGroupBox2.Location = New System.Drawing.Point(8, 514)
        Me.UltraGroupBox2.Name = "UltraGroupBox2"
        Me.UltraGroupBox2.Size = New System.Drawing.Size(468, 76)
        Me.UltraGroupBox2.TabIndex = 3
        Me.UltraGroupBox2.Text = "キー操作"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(12, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(34, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(343, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Enterキーで次の項目へ移動します。（備考欄では改行します）"
        '
        'ugbMemberOfficeInfo
        '
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtRemarks)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblTitle_Remarks)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.btnShow_Site)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtURL)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblTitle_URL)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtOfficeFax)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblOfficeFax)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtOfficeTel)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblOfficeTel)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtPosition)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblTitle_Position)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtPost)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblTitle_Post)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtOfficeAddress3)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.Label11)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.btnShow_OfficeMap)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtOfficeAddress2)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.cboOfficeAddress1)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblTitle_OfficeAddress)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.btnSearch_OfficeZipCode)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtOfficeZipCode)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblTitle_OfficeZipCode)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.txtOfficeName)
        Me.ugbMemberOfficeInfo.Controls.Add(Me.lblTitle_OfficeName)
        Me.ugbMemberOfficeInfo.Location = New System.Drawing.Point(484, 6)
        Me.ugbMemberOfficeInfo.Name = "ugbMemberOfficeInfo"
        Me.ugbMemberOfficeInfo.Size = New System.Drawing.Size(468, 584)
        Me.ugbMemberOfficeInfo.TabIndex = 4
        Me.ugbMemberOfficeInfo.Text = "勤務先情報"
        '
        'lblTitle_OfficeName
        '
        Me.lblTitle_OfficeName.AutoSize = True
        Me.lblTitle_OfficeName.Location = New System.Drawing.Point(12, 27)
        Me.lblTitle_OfficeName.Name = "lblTitle_OfficeName"
        Me.lblTitle_OfficeName.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_OfficeName.TabIndex = 0
        Me.lblTitle_OfficeName.Text = "勤務先名"
        '
        'txtOfficeName
        '
        Me.txtOfficeName.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOfficeName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOfficeName.Location = New System.Drawing.Point(90, 24)
        Me.txtOfficeName.MaxLength = 50
        Me.txtOfficeName.Name = "txtOfficeName"
        Me.txtOfficeName.Size = New System.Drawing.Size(284, 19)
        Me.txtOfficeName.TabIndex = 1
        '
        'lblTitle_OfficeZipCode
        '
        Me.lblTitle_OfficeZipCode.AutoSize = True
        Me.lblTitle_OfficeZipCode.Location = New System.Drawing.Point(12, 55)
        Me.lblTitle_OfficeZipCode.Name = "lblTitle_OfficeZipCode"
        Me.lblTitle_OfficeZipCode.Size = New System.Drawing.Size(13, 12)
        Me.lblTitle_OfficeZipCode.TabIndex = 2
        Me.lblTitle_OfficeZipCode.Text = "〒"
        '
        'txtOfficeZipCode
        '
        Me.txtOfficeZipCode.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOfficeZipCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOfficeZipCode.Location = New System.Drawing.Point(90, 52)
        Me.txtOfficeZipCode.MaxLength = 8
        Me.txtOfficeZipCode.Name = "txtOfficeZipCode"
        Me.txtOfficeZipCode.Size = New System.Drawing.Size(70, 19)
        Me.txtOfficeZipCode.TabIndex = 3
        '
        'btnSearch_OfficeZipCode
        '
        Me.btnSearch_OfficeZipCode.Enabled = False
        Me.btnSearch_OfficeZipCode.Location = New System.Drawing.Point(166, 50)
        Me.btnSearch_OfficeZipCode.Name = "btnSearch_OfficeZipCode"
        Me.btnSearch_OfficeZipCode.Size = New System.Drawing.Size(84, 23)
        Me.btnSearch_OfficeZipCode.TabIndex = 4
        Me.btnSearch_OfficeZipCode.TabStop = False
        Me.btnSearch_OfficeZipCode.Text = "〒⇔住所"
        Me.btnSearch_OfficeZipCode.UseVisualStyleBackColor = True
        '
        'lblTitle_OfficeAddress
        '
        Me.lblTitle_OfficeAddress.AutoSize = True
        Me.lblTitle_OfficeAddress.Location = New System.Drawing.Point(12, 84)
        Me.lblTitle_OfficeAddress.Name = "lblTitle_OfficeAddress"
        Me.lblTitle_OfficeAddress.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_OfficeAddress.TabIndex = 5
        Me.lblTitle_OfficeAddress.Text = "住所"
        '
        'cboOfficeAddress1
        '
        Me.cboOfficeAddress1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOfficeAddress1.FormattingEnabled = True
        Me.cboOfficeAddress1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOfficeAddress1.Location = New System.Drawing.Point(90, 80)
        Me.cboOfficeAddress1.Name = "cboOfficeAddress1"
        Me.cboOfficeAddress1.Size = New System.Drawing.Size(80, 20)
        Me.cboOfficeAddress1.TabIndex = 6
        '
        'txtOfficeAddress2
        '
        Me.txtOfficeAddress2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOfficeAddress2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOfficeAddress2.Location = New System.Drawing.Point(174, 80)
        Me.txtOfficeAddress2.MaxLength = 50
        Me.txtOfficeAddress2.Name = "txtOfficeAddress2"
        Me.txtOfficeAddress2.Size = New System.Drawing.Size(200, 19)
        Me.txtOfficeAddress2.TabIndex = 7
        '
        'btnShow_OfficeMap
        '
        Me.btnShow_OfficeMap.Location = New System.Drawing.Point(380, 78)
        Me.btnShow_OfficeMap.Name = "btnShow_OfficeMap"
        Me.btnShow_OfficeMap.Size = New System.Drawing.Size(76, 23)
        Me.btnShow_OfficeMap.TabIndex = 8
        Me.btnShow_OfficeMap.TabStop = False
        Me.btnShow_OfficeMap.Text = "地図"
        Me.btnShow_OfficeMap.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 12)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "番地・建物"
        '
        'txtOfficeAddress3
        '
        Me.txtOfficeAddress3.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOfficeAddress3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOfficeAddress3.Location = New System.Drawing.Point(90, 108)
        Me.txtOfficeAddress3.MaxLength = 50
        Me.txtOfficeAddress3.Name = "txtOfficeAddress3"
        Me.txtOfficeAddress3.Size = New System.Drawing.Size(284, 19)
        Me.txtOfficeAddress3.TabIndex = 10
        '
        'lblTitle_Post
        '
        Me.lblTitle_Post.AutoSize = True
        Me.lblTitle_Post.Location = New System.Drawing.Point(12, 139)
        Me.lblTitle_Post.Name = "lblTitle_Post"
        Me.lblTitle_Post.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Post.TabIndex = 11
        Me.lblTitle_Post.Text = "部署"
        '
        'txtPost
        '
        Me.txtPost.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtPost.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtPost.Location = New System.Drawing.Point(90, 136)
        Me.txtPost.MaxLength = 50
        Me.txtPost.Name = "txtPost"
        Me.txtPost.Size = New System.Drawing.Size(130, 19)
        Me.txtPost.TabIndex = 12
        '
        'lblTitle_Position
        '
        Me.lblTitle_Position.AutoSize = True
        Me.lblTitle_Position.Location = New System.Drawing.Point(236, 139)
        Me.lblTitle_Position.Name = "lblTitle_Position"
        Me.lblTitle_Position.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Position.TabIndex = 13
        Me.lblTitle_Position.Text = "役職"
        '
        'txtPosition
        '
        Me.txtPosition.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtPosition.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtPosition.Location = New System.Drawing.Point(280, 136)
        Me.txtPosition.MaxLength = 50
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(130, 19)
        Me.txtPosition.TabIndex = 14
        '
        'lblOfficeTel
        '
        Me.lblOfficeTel.AutoSize = True
        Me.lblOfficeTel.Location = New System.Drawing.Point(12, 167)
        Me.lblOfficeTel.Name = "lblOfficeTel"
        Me.lblOfficeTel.Size = New System.Drawing.Size(37, 12)
        Me.lblOfficeTel.TabIndex = 15
        Me.lblOfficeTel.Text = "ＴＥＬ"
        '
        'txtOfficeTel
        '
        Me.txtOfficeTel.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOfficeTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOfficeTel.Location = New System.Drawing.Point(90, 164)
        Me.txtOfficeTel.MaxLength = 50
        Me.txtOfficeTel.Name = "txtOfficeTel"
        Me.txtOfficeTel.Size = New System.Drawing.Size(130, 19)
        Me.txtOfficeTel.TabIndex = 16
        '
        'lblOfficeFax
        '
        Me.lblOfficeFax.AutoSize = True
        Me.lblOfficeFax.Location = New System.Drawing.Point(236, 167)
        Me.lblOfficeFax.Name = "lblOfficeFax"
        Me.lblOfficeFax.Size = New System.Drawing.Size(37, 12)
        Me.lblOfficeFax.TabIndex = 17
        Me.lblOfficeFax.Text = "ＦＡＸ"
        '
        'txtOfficeFax
        '
        Me.txtOfficeFax.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOfficeFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOfficeFax.Location = New System.Drawing.Point(280, 164)
        Me.txtOfficeFax.MaxLength = 50
        Me.txtOfficeFax.Name = "txtOfficeFax"
        Me.txtOfficeFax.Size = New System.Drawing.Size(130, 19)
        Me.txtOfficeFax.TabIndex = 18
        '
        'lblTitle_URL
        '
        Me.lblTitle_URL.AutoSize = True
        Me.lblTitle_URL.Location = New System.Drawing.Point(12, 195)
        Me.lblTitle_URL.Name = "lblTitle_URL"
        Me.lblTitle_URL.Size = New System.Drawing.Size(37, 12)
        Me.lblTitle_URL.TabIndex = 19
        Me.lblTitle_URL.Text = "ＵＲＬ"
        '
        'txtURL
        '
        Me.txtURL.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtURL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtURL.Location = New System.Drawing.Point(90, 192)
        Me.txtURL.MaxLength = 100
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(284, 19)
        Me.txtURL.TabIndex = 20
        '
        'btnShow_Site
        '
        Me.btnShow_Site.Location = New System.Drawing.Point(380, 190)
        Me.btnShow_Site.Name = "btnShow_Site"
        Me.btnShow_Site.Size = New System.Drawing.Size(76, 23)
        Me.btnShow_Site.TabIndex = 21
        Me.btnShow_Site.TabStop = False
        Me.btnShow_Site.Text = "サイト"
        Me.btnShow_Site.UseVisualStyleBackColor = True
        '
        'lblTitle_Remarks
        '
        Me.lblTitle_Remarks.AutoSize = True
        Me.lblTitle_Remarks.Location = New System.Drawing.Point(12, 223)
        Me.lblTitle_Remarks.Name = "lblTitle_Remarks"
        Me.lblTitle_Remarks.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Remarks.TabIndex = 22
        Me.lblTitle_Remarks.Text = "備考"
        '
        'txtRemarks
        '
        Me.txtRemarks.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtRemarks.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtRemarks.Location = New System.Drawing.Point(90, 220)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(366, 352)
        Me.txtRemarks.TabIndex = 23
        Me.txtRemarks.Text = ""
        '
        'UltraGroupBox10
        '
        Me.UltraGroupBox10.Controls.Add(Me.btnTab1EndProgram)
        Me.UltraGroupBox10.Controls.Add(Me.btnTab1Save)
        Me.UltraGroupBox10.Controls.Add(Me.btnTab1NewEntry)
        Me.UltraGroupBox10.Location = New System.Drawing.Point(8, 596)
        Me.UltraGroupBox10.Name = "UltraGroupBox10"
        Me.UltraGroupBox10.Size = New System.Drawing.Size(944, 78)
        Me.UltraGroupBox10.TabIndex = 5
        '
        'btnTab1NewEntry
        '
        Me.btnTab1NewEntry.Location = New System.Drawing.Point(594, 20)
        Me.btnTab1NewEntry.Name = "btnTab1NewEntry"
        Me.btnTab1NewEntry.Size = New System.Drawing.Size(110, 44)
        Me.btnTab1NewEntry.TabIndex = 0
        Me.btnTab1NewEntry.Text = "新規登録"
        Me.btnTab1NewEntry.UseVisualStyleBackColor = True
        '
        'btnTab1Save
        '
        Me.btnTab1Save.Enabled = False
        Me.btnTab1Save.Location = New System.Drawing.Point(710, 20)
        Me.btnTab1Save.Name = "btnTab1Save"
        Me.btnTab1Save.Size = New System.Drawing.Size(110, 44)
        Me.btnTab1Save.TabIndex = 1
        Me.btnTab1Save.Text = "保存"
        Me.btnTab1Save.UseVisualStyleBackColor = True
        '
        'btnTab1EndProgram
        '
        Me.btnTab1EndProgram.Location = New System.Drawing.Point(826, 20)
        Me.btnTab1EndProgram.Name = "btnTab1EndProgram"
        Me.btnTab1EndProgram.Size = New System.Drawing.Size(110, 44)
        Me.btnTab1EndProgram.TabIndex = 2
        Me.btnTab1EndProgram.Text = "終了"
        Me.btnTab1EndProgram.UseVisualStyleBackColor = True
        Me.UltraTabPageControl3.Controls.Add(Me.ugbMemberInfo2)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbAnniversary)
        Me.UltraTabPageControl3.Controls.Add(Me.ugrMemberUnquete)
        Me.UltraTabPageControl3.Controls.Add(Me.ugrMemberMedia)
        Me.UltraTabPageControl3.Controls.Add(Me.ugrMemberLabelPrint)
        Me.UltraTabPageControl3.Controls.Add(Me.ugbPhotoInfo)
        Me.UltraTabPageControl3.Controls.Add(Me.UltraGroupBox6)
        Me.UltraTabPageControl4.Controls.Add(Me.ugbMemberInfo4)
        Me.UltraTabPageControl4.Controls.Add(Me.ugrRecordCalender)
        Me.UltraTabPageControl4.Controls.Add(Me.ugrMemberNote)
        Me.UltraTabPageControl4.Controls.Add(Me.UltraGroupBox7)
        Me.ugbMemberAttribute.Controls.Add(Me.cboStatus1)
        '
        'ugbMemberInfo2
        '
        Me.ugbMemberInfo2.Controls.Add(Me.lblTitle_MemberNo2)
        Me.ugbMemberInfo2.Controls.Add(Me.txtMemberNo2)
        Me.ugbMemberInfo2.Controls.Add(Me.lblTitle_MemberName2)
        Me.ugbMemberInfo2.Controls.Add(Me.txtMemberName2)
        Me.ugbMemberInfo2.Controls.Add(Me.lblTitle_MemberKana2)
        Me.ugbMemberInfo2.Controls.Add(Me.txtMemberKana2)
        Me.ugbMemberInfo2.Location = New System.Drawing.Point(8, 6)
        Me.ugbMemberInfo2.Name = "ugbMemberInfo2"
        Me.ugbMemberInfo2.Size = New System.Drawing.Size(944, 50)
        Me.ugbMemberInfo2.TabIndex = 0
        Me.ugbMemberInfo2.Text = "顧客情報"
        '
        'lblTitle_MemberNo2
        '
        Me.lblTitle_MemberNo2.AutoSize = True
        Me.lblTitle_MemberNo2.Location = New System.Drawing.Point(14, 27)
        Me.lblTitle_MemberNo2.Name = "lblTitle_MemberNo2"
        Me.lblTitle_MemberNo2.Size = New System.Drawing.Size(31, 12)
        Me.lblTitle_MemberNo2.TabIndex = 0
        Me.lblTitle_MemberNo2.Text = "顧客№"
        '
        'txtMemberNo2
        '
        Me.txtMemberNo2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberNo2.Location = New System.Drawing.Point(52, 23)
        Me.txtMemberNo2.Name = "txtMemberNo2"
        Me.txtMemberNo2.ReadOnly = True
        Me.txtMemberNo2.Size = New System.Drawing.Size(100, 19)
        Me.txtMemberNo2.TabIndex = 1
        '
        'lblTitle_MemberName2
        '
        Me.lblTitle_MemberName2.AutoSize = True
        Me.lblTitle_MemberName2.Location = New System.Drawing.Point(180, 27)
        Me.lblTitle_MemberName2.Name = "lblTitle_MemberName2"
        Me.lblTitle_MemberName2.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_MemberName2.TabIndex = 2
        Me.lblTitle_MemberName2.Text = "顧客氏名"
        '
        'txtMemberName2
        '
        Me.txtMemberName2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberName2.Location = New System.Drawing.Point(234, 23)
        Me.txtMemberName2.Name = "txtMemberName2"
        Me.txtMemberName2.ReadOnly = True
        Me.txtMemberName2.Size = New System.Drawing.Size(240, 19)
        Me.txtMemberName2.TabIndex = 3
        '
        'lblTitle_MemberKana2
        '
        Me.lblTitle_MemberKana2.AutoSize = True
        Me.lblTitle_MemberKana2.Location = New System.Drawing.Point(500, 27)
        Me.lblTitle_MemberKana2.Name = "lblTitle_MemberKana2"
        Me.lblTitle_MemberKana2.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_MemberKana2.TabIndex = 4
        Me.lblTitle_MemberKana2.Text = "顧客カナ"
        '
        'txtMemberKana2
        '
        Me.txtMemberKana2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberKana2.Location = New System.Drawing.Point(554, 23)
        Me.txtMemberKana2.Name = "txtMemberKana2"
        Me.txtMemberKana2.ReadOnly = True
        Me.txtMemberKana2.Size = New System.Drawing.Size(240, 19)
        Me.txtMemberKana2.TabIndex = 5
        '
        'ugbAnniversary
        '
        Me.ugbAnniversary.Controls.Add(Me.txtlblAnniversary1)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Year1)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Year1)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Month1)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Month1)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Day1)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Day1)
        Me.ugbAnniversary.Controls.Add(Me.txtlblAnniversary2)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Year2)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Year2)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Month2)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Month2)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Day2)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Day2)
        Me.ugbAnniversary.Controls.Add(Me.txtlblAnniversary3)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Year3)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Year3)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Month3)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Month3)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Day3)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Day3)
        Me.ugbAnniversary.Controls.Add(Me.txtlblAnniversary4)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Year4)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Year4)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Month4)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Month4)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Day4)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Day4)
        Me.ugbAnniversary.Controls.Add(Me.txtlblAnniversary5)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Year5)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Year5)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Month5)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Month5)
        Me.ugbAnniversary.Controls.Add(Me.cboAnniversary_Day5)
        Me.ugbAnniversary.Controls.Add(Me.lblAnniversary_Day5)
        Me.ugbAnniversary.Location = New System.Drawing.Point(8, 64)
        Me.ugbAnniversary.Name = "ugbAnniversary"
        Me.ugbAnniversary.Size = New System.Drawing.Size(462, 152)
        Me.ugbAnniversary.TabIndex = 1
        Me.ugbAnniversary.Text = "記念日"
        '
        'txtlblAnniversary1
        '
        Me.txtlblAnniversary1.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtlblAnniversary1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtlblAnniversary1.Location = New System.Drawing.Point(12, 22)
        Me.txtlblAnniversary1.Name = "txtlblAnniversary1"
        Me.txtlblAnniversary1.Size = New System.Drawing.Size(170, 19)
        Me.txtlblAnniversary1.TabIndex = 0
        '
        'cboAnniversary_Year1
        '
        Me.cboAnniversary_Year1.FormattingEnabled = True
        Me.cboAnniversary_Year1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Year1.Location = New System.Drawing.Point(196, 22)
        Me.cboAnniversary_Year1.Name = "cboAnniversary_Year1"
        Me.cboAnniversary_Year1.Size = New System.Drawing.Size(60, 20)
        Me.cboAnniversary_Year1.TabIndex = 1
        '
        'lblAnniversary_Year1
        '
        Me.lblAnniversary_Year1.AutoSize = True
        Me.lblAnniversary_Year1.Location = New System.Drawing.Point(259, 26)
        Me.lblAnniversary_Year1.Name = "lblAnniversary_Year1"
        Me.lblAnniversary_Year1.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Year1.TabIndex = 2
        Me.lblAnniversary_Year1.Text = "年"
        '
        'cboAnniversary_Month1
        '
        Me.cboAnniversary_Month1.FormattingEnabled = True
        Me.cboAnniversary_Month1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Month1.Location = New System.Drawing.Point(278, 22)
        Me.cboAnniversary_Month1.Name = "cboAnniversary_Month1"
        Me.cboAnniversary_Month1.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Month1.TabIndex = 3
        '
        'lblAnniversary_Month1
        '
        Me.lblAnniversary_Month1.AutoSize = True
        Me.lblAnniversary_Month1.Location = New System.Drawing.Point(326, 26)
        Me.lblAnniversary_Month1.Name = "lblAnniversary_Month1"
        Me.lblAnniversary_Month1.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Month1.TabIndex = 4
        Me.lblAnniversary_Month1.Text = "月"
        '
        'cboAnniversary_Day1
        '
        Me.cboAnniversary_Day1.FormattingEnabled = True
        Me.cboAnniversary_Day1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Day1.Location = New System.Drawing.Point(345, 22)
        Me.cboAnniversary_Day1.Name = "cboAnniversary_Day1"
        Me.cboAnniversary_Day1.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Day1.TabIndex = 5
        '
        'lblAnniversary_Day1
        '
        Me.lblAnniversary_Day1.AutoSize = True
        Me.lblAnniversary_Day1.Location = New System.Drawing.Point(393, 26)
        Me.lblAnniversary_Day1.Name = "lblAnniversary_Day1"
        Me.lblAnniversary_Day1.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Day1.TabIndex = 6
        Me.lblAnniversary_Day1.Text = "日"
        '
        'txtlblAnniversary2
        '
        Me.txtlblAnniversary2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtlblAnniversary2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtlblAnniversary2.Location = New System.Drawing.Point(12, 47)
        Me.txtlblAnniversary2.Name = "txtlblAnniversary2"
        Me.txtlblAnniversary2.Size = New System.Drawing.Size(170, 19)
        Me.txtlblAnniversary2.TabIndex = 7
        '
        'cboAnniversary_Year2
        '
        Me.cboAnniversary_Year2.FormattingEnabled = True
        Me.cboAnniversary_Year2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Year2.Location = New System.Drawing.Point(196, 47)
        Me.cboAnniversary_Year2.Name = "cboAnniversary_Year2"
        Me.cboAnniversary_Year2.Size = New System.Drawing.Size(60, 20)
        Me.cboAnniversary_Year2.TabIndex = 8
        '
        'lblAnniversary_Year2
        '
        Me.lblAnniversary_Year2.AutoSize = True
        Me.lblAnniversary_Year2.Location = New System.Drawing.Point(259, 51)
        Me.lblAnniversary_Year2.Name = "lblAnniversary_Year2"
        Me.lblAnniversary_Year2.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Year2.TabIndex = 9
        Me.lblAnniversary_Year2.Text = "年"
        '
        'cboAnniversary_Month2
        '
        Me.cboAnniversary_Month2.FormattingEnabled = True
        Me.cboAnniversary_Month2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Month2.Location = New System.Drawing.Point(278, 47)
        Me.cboAnniversary_Month2.Name = "cboAnniversary_Month2"
        Me.cboAnniversary_Month2.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Month2.TabIndex = 10
        '
        'lblAnniversary_Month2
        '
        Me.lblAnniversary_Month2.AutoSize = True
        Me.lblAnniversary_Month2.Location = New System.Drawing.Point(326, 51)
        Me.lblAnniversary_Month2.Name = "lblAnniversary_Month2"
        Me.lblAnniversary_Month2.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Month2.TabIndex = 11
        Me.lblAnniversary_Month2.Text = "月"
        '
        'cboAnniversary_Day2
        '
        Me.cboAnniversary_Day2.FormattingEnabled = True
        Me.cboAnniversary_Day2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Day2.Location = New System.Drawing.Point(345, 47)
        Me.cboAnniversary_Day2.Name = "cboAnniversary_Day2"
        Me.cboAnniversary_Day2.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Day2.TabIndex = 12
        '
        'lblAnniversary_Day2
        '
        Me.lblAnniversary_Day2.AutoSize = True
        Me.lblAnniversary_Day2.Location = New System.Drawing.Point(393, 51)
        Me.lblAnniversary_Day2.Name = "lblAnniversary_Day2"
        Me.lblAnniversary_Day2.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Day2.TabIndex = 13
        Me.lblAnniversary_Day2.Text = "日"
        '
        'txtlblAnniversary3
        '
        Me.txtlblAnniversary3.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtlblAnniversary3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtlblAnniversary3.Location = New System.Drawing.Point(12, 72)
        Me.txtlblAnniversary3.Name = "txtlblAnniversary3"
        Me.txtlblAnniversary3.Size = New System.Drawing.Size(170, 19)
        Me.txtlblAnniversary3.TabIndex = 14
        '
        'cboAnniversary_Year3
        '
        Me.cboAnniversary_Year3.FormattingEnabled = True
        Me.cboAnniversary_Year3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Year3.Location = New System.Drawing.Point(196, 72)
        Me.cboAnniversary_Year3.Name = "cboAnniversary_Year3"
        Me.cboAnniversary_Year3.Size = New System.Drawing.Size(60, 20)
        Me.cboAnniversary_Year3.TabIndex = 15
        '
        'lblAnniversary_Year3
        '
        Me.lblAnniversary_Year3.AutoSize = True
        Me.lblAnniversary_Year3.Location = New System.Drawing.Point(259, 76)
        Me.lblAnniversary_Year3.Name = "lblAnniversary_Year3"
        Me.lblAnniversary_Year3.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Year3.TabIndex = 16
        Me.lblAnniversary_Year3.Text = "年"
        '
        'cboAnniversary_Month3
        '
        Me.cboAnniversary_Month3.FormattingEnabled = True
        Me.cboAnniversary_Month3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Month3.Location = New System.Drawing.Point(278, 72)
        Me.cboAnniversary_Month3.Name = "cboAnniversary_Month3"
        Me.cboAnniversary_Month3.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Month3.TabIndex = 17
        '
        'lblAnniversary_Month3
        '
        Me.lblAnniversary_Month3.AutoSize = True
        Me.lblAnniversary_Month3.Location = New System.Drawing.Point(326, 76)
        Me.lblAnniversary_Month3.Name = "lblAnniversary_Month3"
        Me.lblAnniversary_Month3.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Month3.TabIndex = 18
        Me.lblAnniversary_Month3.Text = "月"
        '
        'cboAnniversary_Day3
        '
        Me.cboAnniversary_Day3.FormattingEnabled = True
        Me.cboAnniversary_Day3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Day3.Location = New System.Drawing.Point(345, 72)
        Me.cboAnniversary_Day3.Name = "cboAnniversary_Day3"
        Me.cboAnniversary_Day3.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Day3.TabIndex = 19
        '
        'lblAnniversary_Day3
        '
        Me.lblAnniversary_Day3.AutoSize = True
        Me.lblAnniversary_Day3.Location = New System.Drawing.Point(393, 76)
        Me.lblAnniversary_Day3.Name = "lblAnniversary_Day3"
        Me.lblAnniversary_Day3.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Day3.TabIndex = 20
        Me.lblAnniversary_Day3.Text = "日"
        '
        'txtlblAnniversary4
        '
        Me.txtlblAnniversary4.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtlblAnniversary4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtlblAnniversary4.Location = New System.Drawing.Point(12, 97)
        Me.txtlblAnniversary4.Name = "txtlblAnniversary4"
        Me.txtlblAnniversary4.Size = New System.Drawing.Size(170, 19)
        Me.txtlblAnniversary4.TabIndex = 21
        '
        'cboAnniversary_Year4
        '
        Me.cboAnniversary_Year4.FormattingEnabled = True
        Me.cboAnniversary_Year4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Year4.Location = New System.Drawing.Point(196, 97)
        Me.cboAnniversary_Year4.Name = "cboAnniversary_Year4"
        Me.cboAnniversary_Year4.Size = New System.Drawing.Size(60, 20)
        Me.cboAnniversary_Year4.TabIndex = 22
        '
        'lblAnniversary_Year4
        '
        Me.lblAnniversary_Year4.AutoSize = True
        Me.lblAnniversary_Year4.Location = New System.Drawing.Point(259, 101)
        Me.lblAnniversary_Year4.Name = "lblAnniversary_Year4"
        Me.lblAnniversary_Year4.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Year4.TabIndex = 23
        Me.lblAnniversary_Year4.Text = "年"
        '
        'cboAnniversary_Month4
        '
        Me.cboAnniversary_Month4.FormattingEnabled = True
        Me.cboAnniversary_Month4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Month4.Location = New System.Drawing.Point(278, 97)
        Me.cboAnniversary_Month4.Name = "cboAnniversary_Month4"
        Me.cboAnniversary_Month4.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Month4.TabIndex = 24
        '
        'lblAnniversary_Month4
        '
        Me.lblAnniversary_Month4.AutoSize = True
        Me.lblAnniversary_Month4.Location = New System.Drawing.Point(326, 101)
        Me.lblAnniversary_Month4.Name = "lblAnniversary_Month4"
        Me.lblAnniversary_Month4.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Month4.TabIndex = 25
        Me.lblAnniversary_Month4.Text = "月"
        '
        'cboAnniversary_Day4
        '
        Me.cboAnniversary_Day4.FormattingEnabled = True
        Me.cboAnniversary_Day4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Day4.Location = New System.Drawing.Point(345, 97)
        Me.cboAnniversary_Day4.Name = "cboAnniversary_Day4"
        Me.cboAnniversary_Day4.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Day4.TabIndex = 26
        '
        'lblAnniversary_Day4
        '
        Me.lblAnniversary_Day4.AutoSize = True
        Me.lblAnniversary_Day4.Location = New System.Drawing.Point(393, 101)
        Me.lblAnniversary_Day4.Name = "lblAnniversary_Day4"
        Me.lblAnniversary_Day4.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Day4.TabIndex = 27
        Me.lblAnniversary_Day4.Text = "日"
        '
        'txtlblAnniversary5
        '
        Me.txtlblAnniversary5.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtlblAnniversary5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtlblAnniversary5.Location = New System.Drawing.Point(12, 122)
        Me.txtlblAnniversary5.Name = "txtlblAnniversary5"
        Me.txtlblAnniversary5.Size = New System.Drawing.Size(170, 19)
        Me.txtlblAnniversary5.TabIndex = 28
        '
        'cboAnniversary_Year5
        '
        Me.cboAnniversary_Year5.FormattingEnabled = True
        Me.cboAnniversary_Year5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Year5.Location = New System.Drawing.Point(196, 122)
        Me.cboAnniversary_Year5.Name = "cboAnniversary_Year5"
        Me.cboAnniversary_Year5.Size = New System.Drawing.Size(60, 20)
        Me.cboAnniversary_Year5.TabIndex = 29
        '
        'lblAnniversary_Year5
        '
        Me.lblAnniversary_Year5.AutoSize = True
        Me.lblAnniversary_Year5.Location = New System.Drawing.Point(259, 126)
        Me.lblAnniversary_Year5.Name = "lblAnniversary_Year5"
        Me.lblAnniversary_Year5.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Year5.TabIndex = 30
        Me.lblAnniversary_Year5.Text = "年"
        '
        'cboAnniversary_Month5
        '
        Me.cboAnniversary_Month5.FormattingEnabled = True
        Me.cboAnniversary_Month5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Month5.Location = New System.Drawing.Point(278, 122)
        Me.cboAnniversary_Month5.Name = "cboAnniversary_Month5"
        Me.cboAnniversary_Month5.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Month5.TabIndex = 31
        '
        'lblAnniversary_Month5
        '
        Me.lblAnniversary_Month5.AutoSize = True
        Me.lblAnniversary_Month5.Location = New System.Drawing.Point(326, 126)
        Me.lblAnniversary_Month5.Name = "lblAnniversary_Month5"
        Me.lblAnniversary_Month5.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Month5.TabIndex = 32
        Me.lblAnniversary_Month5.Text = "月"
        '
        'cboAnniversary_Day5
        '
        Me.cboAnniversary_Day5.FormattingEnabled = True
        Me.cboAnniversary_Day5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboAnniversary_Day5.Location = New System.Drawing.Point(345, 122)
        Me.cboAnniversary_Day5.Name = "cboAnniversary_Day5"
        Me.cboAnniversary_Day5.Size = New System.Drawing.Size(45, 20)
        Me.cboAnniversary_Day5.TabIndex = 33
        '
        'lblAnniversary_Day5
        '
        Me.lblAnniversary_Day5.AutoSize = True
        Me.lblAnniversary_Day5.Location = New System.Drawing.Point(393, 126)
        Me.lblAnniversary_Day5.Name = "lblAnniversary_Day5"
        Me.lblAnniversary_Day5.Size = New System.Drawing.Size(13, 12)
        Me.lblAnniversary_Day5.TabIndex = 34
        Me.lblAnniversary_Day5.Text = "日"
        '
        'ugrMemberUnquete
        '
        Me.ugrMemberUnquete.Controls.Add(Me.lblTitle_Unquete1)
        Me.ugrMemberUnquete.Controls.Add(Me.cboUnquete1)
        Me.ugrMemberUnquete.Controls.Add(Me.lblTitle_Unquete2)
        Me.ugrMemberUnquete.Controls.Add(Me.cboUnquete2)
        Me.ugrMemberUnquete.Controls.Add(Me.lblTitle_Unquete3)
        Me.ugrMemberUnquete.Controls.Add(Me.cboUnquete3)
        Me.ugrMemberUnquete.Controls.Add(Me.lblTitle_Unquete4)
        Me.ugrMemberUnquete.Controls.Add(Me.cboUnquete4)
        Me.ugrMemberUnquete.Controls.Add(Me.lblTitle_Unquete5)
        Me.ugrMemberUnquete.Controls.Add(Me.cboUnquete5)
        Me.ugrMemberUnquete.Location = New System.Drawing.Point(8, 224)
        Me.ugrMemberUnquete.Name = "ugrMemberUnquete"
        Me.ugrMemberUnquete.Size = New System.Drawing.Size(462, 152)
        Me.ugrMemberUnquete.TabIndex = 2
        Me.ugrMemberUnquete.Text = "アンケート"
        '
        'lblTitle_Unquete1
        '
        Me.lblTitle_Unquete1.AutoSize = True
        Me.lblTitle_Unquete1.Location = New System.Drawing.Point(14, 26)
        Me.lblTitle_Unquete1.Name = "lblTitle_Unquete1"
        Me.lblTitle_Unquete1.Size = New System.Drawing.Size(67, 12)
        Me.lblTitle_Unquete1.TabIndex = 0
        Me.lblTitle_Unquete1.Text = "アンケート1"
        '
        'cboUnquete1
        '
        Me.cboUnquete1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnquete1.FormattingEnabled = True
        Me.cboUnquete1.Location = New System.Drawing.Point(196, 22)
        Me.cboUnquete1.Name = "cboUnquete1"
        Me.cboUnquete1.Size = New System.Drawing.Size(254, 20)
        Me.cboUnquete1.TabIndex = 1
        '
        'lblTitle_Unquete2
        '
        Me.lblTitle_Unquete2.AutoSize = True
        Me.lblTitle_Unquete2.Location = New System.Drawing.Point(14, 51)
        Me.lblTitle_Unquete2.Name = "lblTitle_Unquete2"
        Me.lblTitle_Unquete2.Size = New System.Drawing.Size(67, 12)
        Me.lblTitle_Unquete2.TabIndex = 2
        Me.lblTitle_Unquete2.Text = "アンケート2"
        '
        'cboUnquete2
        '
        Me.cboUnquete2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnquete2.FormattingEnabled = True
        Me.cboUnquete2.Location = New System.Drawing.Point(196, 47)
        Me.cboUnquete2.Name = "cboUnquete2"
        Me.cboUnquete2.Size = New System.Drawing.Size(254, 20)
        Me.cboUnquete2.TabIndex = 3
        '
        'lblTitle_Unquete3
        '
        Me.lblTitle_Unquete3.AutoSize = True
        Me.lblTitle_Unquete3.Location = New System.Drawing.Point(14, 76)
        Me.lblTitle_Unquete3.Name = "lblTitle_Unquete3"
        Me.lblTitle_Unquete3.Size = New System.Drawing.Size(67, 12)
        Me.lblTitle_Unquete3.TabIndex = 4
        Me.lblTitle_Unquete3.Text = "アンケート3"
        '
        'cboUnquete3
        '
        Me.cboUnquete3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnquete3.FormattingEnabled = True
        Me.cboUnquete3.Location = New System.Drawing.Point(196, 72)
        Me.cboUnquete3.Name = "cboUnquete3"
        Me.cboUnquete3.Size = New System.Drawing.Size(254, 20)
        Me.cboUnquete3.TabIndex = 5
        '
        'lblTitle_Unquete4
        '
        Me.lblTitle_Unquete4.AutoSize = True
        Me.lblTitle_Unquete4.Location = New System.Drawing.Point(14, 101)
        Me.lblTitle_Unquete4.Name = "lblTitle_Unquete4"
        Me.lblTitle_Unquete4.Size = New System.Drawing.Size(67, 12)
        Me.lblTitle_Unquete4.TabIndex = 6
        Me.lblTitle_Unquete4.Text = "アンケート4"
        '
        'cboUnquete4
        '
        Me.cboUnquete4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnquete4.FormattingEnabled = True
        Me.cboUnquete4.Location = New System.Drawing.Point(196, 97)
        Me.cboUnquete4.Name = "cboUnquete4"
        Me.cboUnquete4.Size = New System.Drawing.Size(254, 20)
        Me.cboUnquete4.TabIndex = 7
        '
        'lblTitle_Unquete5
        '
        Me.lblTitle_Unquete5.AutoSize = True
        Me.lblTitle_Unquete5.Location = New System.Drawing.Point(14, 126)
        Me.lblTitle_Unquete5.Name = "lblTitle_Unquete5"
        Me.lblTitle_Unquete5.Size = New System.Drawing.Size(67, 12)
        Me.lblTitle_Unquete5.TabIndex = 8
        Me.lblTitle_Unquete5.Text = "アンケート5"
        '
        'cboUnquete5
        '
        Me.cboUnquete5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnquete5.FormattingEnabled = True
        Me.cboUnquete5.Location = New System.Drawing.Point(196, 122)
        Me.cboUnquete5.Name = "cboUnquete5"
        Me.cboUnquete5.Size = New System.Drawing.Size(254, 20)
        Me.cboUnquete5.TabIndex = 9
        '
        'ugrMemberMedia
        '
        Me.ugrMemberMedia.Controls.Add(Me.lblTitle_Media)
        Me.ugrMemberMedia.Controls.Add(Me.cboMedia)
        Me.ugrMemberMedia.Controls.Add(Me.lblTitle_MediaDetails)
        Me.ugrMemberMedia.Controls.Add(Me.txtMediaDetails)
        Me.ugrMemberMedia.Location = New System.Drawing.Point(8, 384)
        Me.ugrMemberMedia.Name = "ugrMemberMedia"
        Me.ugrMemberMedia.Size = New System.Drawing.Size(462, 76)
        Me.ugrMemberMedia.TabIndex = 3
        Me.ugrMemberMedia.Text = "媒体"
        '
        'lblTitle_Media
        '
        Me.lblTitle_Media.AutoSize = True
        Me.lblTitle_Media.Location = New System.Drawing.Point(14, 26)
        Me.lblTitle_Media.Name = "lblTitle_Media"
        Me.lblTitle_Media.Size = New System.Drawing.Size(25, 12)
        Me.lblTitle_Media.TabIndex = 0
        Me.lblTitle_Media.Text = "媒体"
        '
        'cboMedia
        '
        Me.cboMedia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMedia.FormattingEnabled = True
        Me.cboMedia.Location = New System.Drawing.Point(74, 22)
        Me.cboMedia.Name = "cboMedia"
        Me.cboMedia.Size = New System.Drawing.Size(180, 20)
        Me.cboMedia.TabIndex = 1
        '
        'lblTitle_MediaDetails
        '
        Me.lblTitle_MediaDetails.AutoSize = True
        Me.lblTitle_MediaDetails.Location = New System.Drawing.Point(14, 51)
        Me.lblTitle_MediaDetails.Name = "lblTitle_MediaDetails"
        Me.lblTitle_MediaDetails.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_MediaDetails.TabIndex = 2
        Me.lblTitle_MediaDetails.Text = "媒体詳細"
        '
        'txtMediaDetails
        '
        Me.txtMediaDetails.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMediaDetails.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMediaDetails.Location = New System.Drawing.Point(74, 47)
        Me.txtMediaDetails.Name = "txtMediaDetails"
        Me.txtMediaDetails.Size = New System.Drawing.Size(376, 19)
        Me.txtMediaDetails.TabIndex = 3
        '
        'ugrMemberLabelPrint
        '
        Me.ugrMemberLabelPrint.Controls.Add(Me.lblTitle_AddressLabel)
        Me.ugrMemberLabelPrint.Controls.Add(Me.cboAddressLabel)
        Me.ugrMemberLabelPrint.Location = New System.Drawing.Point(8, 468)
        Me.ugrMemberLabelPrint.Name = "ugrMemberLabelPrint"
        Me.ugrMemberLabelPrint.Size = New System.Drawing.Size(462, 50)
        Me.ugrMemberLabelPrint.TabIndex = 4
        Me.ugrMemberLabelPrint.Text = "宛名ラベル"
        '
        'lblTitle_AddressLabel
        '
        Me.lblTitle_AddressLabel.AutoSize = True
        Me.lblTitle_AddressLabel.Location = New System.Drawing.Point(14, 26)
        Me.lblTitle_AddressLabel.Name = "lblTitle_AddressLabel"
        Me.lblTitle_AddressLabel.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_AddressLabel.TabIndex = 0
        Me.lblTitle_AddressLabel.Text = "DM送付先"
        '
        'cboAddressLabel
        '
        Me.cboAddressLabel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAddressLabel.FormattingEnabled = True
        Me.cboAddressLabel.Location = New System.Drawing.Point(74, 22)
        Me.cboAddressLabel.Name = "cboAddressLabel"
        Me.cboAddressLabel.Size = New System.Drawing.Size(120, 20)
        Me.cboAddressLabel.TabIndex = 1
        '
        'ugbPhotoInfo
        '
        Me.ugbPhotoInfo.Controls.Add(Me.picPhoto1)
        Me.ugbPhotoInfo.Controls.Add(Me.picPhoto2)
        Me.ugbPhotoInfo.Controls.Add(Me.btnPhoto1Del)
        Me.ugbPhotoInfo.Controls.Add(Me.btnPhoto2Del)
        Me.ugbPhotoInfo.Controls.Add(Me.lblPhotoComment)
        Me.ugbPhotoInfo.Controls.Add(Me.txtPhotoComment1)
        Me.ugbPhotoInfo.Controls.Add(Me.txtPhotoComment2)
        Me.ugbPhotoInfo.Location = New System.Drawing.Point(480, 64)
        Me.ugbPhotoInfo.Name = "ugbPhotoInfo"
        Me.ugbPhotoInfo.Size = New System.Drawing.Size(472, 454)
        Me.ugbPhotoInfo.TabIndex = 5
        Me.ugbPhotoInfo.Text = "写真"
        '
        'picPhoto1
        '
        Me.picPhoto1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto1.Location = New System.Drawing.Point(10, 22)
        Me.picPhoto1.Name = "picPhoto1"
        Me.picPhoto1.Size = New System.Drawing.Size(220, 330)
        Me.picPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto1.TabIndex = 0
        Me.picPhoto1.TabStop = False
        '
        'picPhoto2
        '
        Me.picPhoto2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPhoto2.Location = New System.Drawing.Point(242, 22)
        Me.picPhoto2.Name = "picPhoto2"
        Me.picPhoto2.Size = New System.Drawing.Size(220, 330)
        Me.picPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto2.TabIndex = 1
        Me.picPhoto2.TabStop = False
        '
        'btnPhoto1Del
        '
        Me.btnPhoto1Del.Location = New System.Drawing.Point(170, 358)
        Me.btnPhoto1Del.Name = "btnPhoto1Del"
        Me.btnPhoto1Del.Size = New System.Drawing.Size(60, 23)
        Me.btnPhoto1Del.TabIndex = 2
        Me.btnPhoto1Del.Text = "削除"
        Me.btnPhoto1Del.UseVisualStyleBackColor = True
        '
        'btnPhoto2Del
        '
        Me.btnPhoto2Del.Location = New System.Drawing.Point(402, 358)
        Me.btnPhoto2Del.Name = "btnPhoto2Del"
        Me.btnPhoto2Del.Size = New System.Drawing.Size(60, 23)
        Me.btnPhoto2Del.TabIndex = 3
        Me.btnPhoto2Del.Text = "削除"
        Me.btnPhoto2Del.UseVisualStyleBackColor = True
        '
        'lblPhotoComment
        '
        Me.lblPhotoComment.AutoSize = True
        Me.lblPhotoComment.Location = New System.Drawing.Point(12, 392)
        Me.lblPhotoComment.Name = "lblPhotoComment"
        Me.lblPhotoComment.Size = New System.Drawing.Size(49, 12)
        Me.lblPhotoComment.TabIndex = 4
        Me.lblPhotoComment.Text = "コメント"
        '
        'txtPhotoComment1
        '
        Me.txtPhotoComment1.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtPhotoComment1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPhotoComment1.Location = New System.Drawing.Point(10, 408)
        Me.txtPhotoComment1.Name = "txtPhotoComment1"
        Me.txtPhotoComment1.Size = New System.Drawing.Size(220, 19)
        Me.txtPhotoComment1.TabIndex = 5
        '
        'txtPhotoComment2
        '
        Me.txtPhotoComment2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtPhotoComment2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPhotoComment2.Location = New System.Drawing.Point(242, 408)
        Me.txtPhotoComment2.Name = "txtPhotoComment2"
        Me.txtPhotoComment2.Size = New System.Drawing.Size(220, 19)
        Me.txtPhotoComment2.TabIndex = 6
        '
        'UltraGroupBox6
        '
        Me.UltraGroupBox6.Controls.Add(Me.btnTab2Save)
        Me.UltraGroupBox6.Location = New System.Drawing.Point(8, 596)
        Me.UltraGroupBox6.Name = "UltraGroupBox6"
        Me.UltraGroupBox6.Size = New System.Drawing.Size(944, 78)
        Me.UltraGroupBox6.TabIndex = 6
        '
        'btnTab2Save
        '
        Me.btnTab2Save.Enabled = False
        Me.btnTab2Save.Location = New System.Drawing.Point(826, 20)
        Me.btnTab2Save.Name = "btnTab2Save"
        Me.btnTab2Save.Size = New System.Drawing.Size(110, 44)
        Me.btnTab2Save.TabIndex = 0
        Me.btnTab2Save.Text = "保存"
        Me.btnTab2Save.UseVisualStyleBackColor = True
        '
        'ugbMemberInfo4
        '
        Me.ugbMemberInfo4.Controls.Add(Me.lblTitle_MemberNo3)
        Me.ugbMemberInfo4.Controls.Add(Me.txtMemberNo3)
        Me.ugbMemberInfo4.Controls.Add(Me.lblTitle_MemberName3)
        Me.ugbMemberInfo4.Controls.Add(Me.txtMemberName3)
        Me.ugbMemberInfo4.Controls.Add(Me.lblTitle_MemberKana3)
        Me.ugbMemberInfo4.Controls.Add(Me.txtMemberKana3)
        Me.ugbMemberInfo4.Location = New System.Drawing.Point(8, 6)
        Me.ugbMemberInfo4.Name = "ugbMemberInfo4"
        Me.ugbMemberInfo4.Size = New System.Drawing.Size(944, 50)
        Me.ugbMemberInfo4.TabIndex = 0
        Me.ugbMemberInfo4.Text = "顧客情報"
        '
        'lblTitle_MemberNo3
        '
        Me.lblTitle_MemberNo3.AutoSize = True
        Me.lblTitle_MemberNo3.Location = New System.Drawing.Point(14, 27)
        Me.lblTitle_MemberNo3.Name = "lblTitle_MemberNo3"
        Me.lblTitle_MemberNo3.Size = New System.Drawing.Size(31, 12)
        Me.lblTitle_MemberNo3.TabIndex = 0
        Me.lblTitle_MemberNo3.Text = "顧客№"
        '
        'txtMemberNo3
        '
        Me.txtMemberNo3.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberNo3.Location = New System.Drawing.Point(52, 23)
        Me.txtMemberNo3.Name = "txtMemberNo3"
        Me.txtMemberNo3.ReadOnly = True
        Me.txtMemberNo3.Size = New System.Drawing.Size(100, 19)
        Me.txtMemberNo3.TabIndex = 1
        '
        'lblTitle_MemberName3
        '
        Me.lblTitle_MemberName3.AutoSize = True
        Me.lblTitle_MemberName3.Location = New System.Drawing.Point(180, 27)
        Me.lblTitle_MemberName3.Name = "lblTitle_MemberName3"
        Me.lblTitle_MemberName3.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_MemberName3.TabIndex = 2
        Me.lblTitle_MemberName3.Text = "顧客氏名"
        '
        'txtMemberName3
        '
        Me.txtMemberName3.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberName3.Location = New System.Drawing.Point(234, 23)
        Me.txtMemberName3.Name = "txtMemberName3"
        Me.txtMemberName3.ReadOnly = True
        Me.txtMemberName3.Size = New System.Drawing.Size(240, 19)
        Me.txtMemberName3.TabIndex = 3
        '
        'lblTitle_MemberKana3
        '
        Me.lblTitle_MemberKana3.AutoSize = True
        Me.lblTitle_MemberKana3.Location = New System.Drawing.Point(500, 27)
        Me.lblTitle_MemberKana3.Name = "lblTitle_MemberKana3"
        Me.lblTitle_MemberKana3.Size = New System.Drawing.Size(49, 12)
        Me.lblTitle_MemberKana3.TabIndex = 4
        Me.lblTitle_MemberKana3.Text = "顧客カナ"
        '
        'txtMemberKana3
        '
        Me.txtMemberKana3.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberKana3.Location = New System.Drawing.Point(554, 23)
        Me.txtMemberKana3.Name = "txtMemberKana3"
        Me.txtMemberKana3.ReadOnly = True
        Me.txtMemberKana3.Size = New System.Drawing.Size(240, 19)
        Me.txtMemberKana3.TabIndex = 5
        '
        'ugrRecordCalender
        '
        Me.ugrRecordCalender.Controls.Add(Me.umvmRecordCalender)
        Me.ugrRecordCalender.Location = New System.Drawing.Point(8, 64)
        Me.ugrRecordCalender.Name = "ugrRecordCalender"
        Me.ugrRecordCalender.Size = New System.Drawing.Size(392, 526)
        Me.ugrRecordCalender.TabIndex = 1
        Me.ugrRecordCalender.Text = "履歴カレンダー"
        '
        'umvmRecordCalender
        '
        Me.umvmRecordCalender.CalendarInfo = Me.uciRhythmSales1
        Me.umvmRecordCalender.CalendarLook = Me.uclRhythmSales1
        Me.umvmRecordCalender.Location = New System.Drawing.Point(10, 22)
        Me.umvmRecordCalender.Name = "umvmRecordCalender"
        Me.umvmRecordCalender.Size = New System.Drawing.Size(372, 494)
        Me.umvmRecordCalender.TabIndex = 0
        '
        'ugrMemberNote
        '
        Me.ugrMemberNote.Controls.Add(Me.dgvMemberNote)
        Me.ugrMemberNote.Controls.Add(Me.UltraGroupBox9)
        Me.ugrMemberNote.Controls.Add(Me.UltraGroupBox8)
        Me.ugrMemberNote.Location = New System.Drawing.Point(408, 64)
        Me.ugrMemberNote.Name = "ugrMemberNote"
        Me.ugrMemberNote.Size = New System.Drawing.Size(544, 526)
        Me.ugrMemberNote.TabIndex = 2
        Me.ugrMemberNote.Text = "履歴メモ"
        '
        'dgvMemberNote
        '
        Me.dgvMemberNote.AllowUserToAddRows = False
        Me.dgvMemberNote.AllowUserToDeleteRows = False
        Me.dgvMemberNote.AllowUserToResizeRows = False
        Me.dgvMemberNote.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvMemberNote.ColumnHeadersHeight = 34
        Me.dgvMemberNote.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMemberNote.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMemberNote_Del, Me.colMemberNote_Date, Me.colMemberNote_Title})
        Me.dgvMemberNote.Location = New System.Drawing.Point(10, 22)
        Me.dgvMemberNote.MultiSelect = False
        Me.dgvMemberNote.Name = "dgvMemberNote"
        Me.dgvMemberNote.RowHeadersVisible = False
        Me.dgvMemberNote.RowTemplate.Height = 25
        Me.dgvMemberNote.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMemberNote.Size = New System.Drawing.Size(524, 240)
        Me.dgvMemberNote.TabIndex = 0
        '
        'colMemberNote_Del
        '
        Me.colMemberNote_Del.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.colMemberNote_Del.HeaderText = "削除"
        Me.colMemberNote_Del.Name = "Delete"
        Me.colMemberNote_Del.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMemberNote_Del.Width = 50
        '
        'colMemberNote_Date
        '
        Me.colMemberNote_Date.HeaderText = "日付"
        Me.colMemberNote_Date.Name = "ActDate"
        Me.colMemberNote_Date.ReadOnly = True
        Me.colMemberNote_Date.Width = 88
        '
        'colMemberNote_Title
        '
        Me.colMemberNote_Title.HeaderText = "件  名"
        Me.colMemberNote_Title.Name = "NoteTitle"
        Me.colMemberNote_Title.ReadOnly = True
        Me.colMemberNote_Title.Width = 383
        '
        'UltraGroupBox9
        '
        Me.UltraGroupBox9.Controls.Add(Me.btnInputHistoryMemo)
        Me.UltraGroupBox9.Controls.Add(Me.btnMemoMail)
        Me.UltraGroupBox9.Controls.Add(Me.btnMemoReport)
        Me.UltraGroupBox9.Location = New System.Drawing.Point(10, 268)
        Me.UltraGroupBox9.Name = "UltraGroupBox9"
        Me.UltraGroupBox9.Size = New System.Drawing.Size(524, 38)
        Me.UltraGroupBox9.TabIndex = 1
        '
        'btnInputHistoryMemo
        '
        Me.btnInputHistoryMemo.Enabled = False
        Me.btnInputHistoryMemo.Location = New System.Drawing.Point(8, 7)
        Me.btnInputHistoryMemo.Name = "btnInputHistoryMemo"
        Me.btnInputHistoryMemo.Size = New System.Drawing.Size(110, 24)
        Me.btnInputHistoryMemo.TabIndex = 0
        Me.btnInputHistoryMemo.Text = "メモを追加"
        Me.btnInputHistoryMemo.UseVisualStyleBackColor = True
        '
        'btnMemoMail
        '
        Me.btnMemoMail.Location = New System.Drawing.Point(126, 7)
        Me.btnMemoMail.Name = "btnMemoMail"
        Me.btnMemoMail.Size = New System.Drawing.Size(110, 24)
        Me.btnMemoMail.TabIndex = 1
        Me.btnMemoMail.Text = "メモをメール"
        Me.btnMemoMail.UseVisualStyleBackColor = True
        '
        'btnMemoReport
        '
        Me.btnMemoReport.Location = New System.Drawing.Point(244, 7)
        Me.btnMemoReport.Name = "btnMemoReport"
        Me.btnMemoReport.Size = New System.Drawing.Size(110, 24)
        Me.btnMemoReport.TabIndex = 2
        Me.btnMemoReport.Text = "メモを印刷"
        Me.btnMemoReport.UseVisualStyleBackColor = True
        '
        'UltraGroupBox8
        '
        Me.UltraGroupBox8.Controls.Add(Me.lblTitleCosutomerMemoDatail)
        Me.UltraGroupBox8.Controls.Add(Me.txtMemberNoteDetails)
        Me.UltraGroupBox8.Controls.Add(Me.pctMemoFile)
        Me.UltraGroupBox8.Controls.Add(Me.lnkMemoFilePath)
        Me.UltraGroupBox8.Location = New System.Drawing.Point(10, 312)
        Me.UltraGroupBox8.Name = "UltraGroupBox8"
        Me.UltraGroupBox8.Size = New System.Drawing.Size(524, 204)
        Me.UltraGroupBox8.TabIndex = 2
        '
        'lblTitleCosutomerMemoDatail
        '
        Me.lblTitleCosutomerMemoDatail.AutoSize = True
        Me.lblTitleCosutomerMemoDatail.Location = New System.Drawing.Point(8, 8)
        Me.lblTitleCosutomerMemoDatail.Name = "lblTitleCosutomerMemoDatail"
        Me.lblTitleCosutomerMemoDatail.Size = New System.Drawing.Size(49, 12)
        Me.lblTitleCosutomerMemoDatail.TabIndex = 0
        Me.lblTitleCosutomerMemoDatail.Text = "メモ詳細"
        '
        'txtMemberNoteDetails
        '
        Me.txtMemberNoteDetails.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtMemberNoteDetails.Location = New System.Drawing.Point(8, 24)
        Me.txtMemberNoteDetails.Name = "txtMemberNoteDetails"
        Me.txtMemberNoteDetails.ReadOnly = True
        Me.txtMemberNoteDetails.Size = New System.Drawing.Size(508, 146)
        Me.txtMemberNoteDetails.TabIndex = 1
        Me.txtMemberNoteDetails.Text = ""
        '
        'pctMemoFile
        '
        Me.pctMemoFile.Location = New System.Drawing.Point(8, 174)
        Me.pctMemoFile.Name = "pctMemoFile"
        Me.pctMemoFile.Size = New System.Drawing.Size(24, 24)
        Me.pctMemoFile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pctMemoFile.TabIndex = 2
        Me.pctMemoFile.TabStop = False
        Me.pctMemoFile.Visible = False
        '
        'lnkMemoFilePath
        '
        Me.lnkMemoFilePath.Location = New System.Drawing.Point(38, 180)
        Me.lnkMemoFilePath.Name = "lnkMemoFilePath"
        Me.lnkMemoFilePath.Size = New System.Drawing.Size(478, 14)
        Me.lnkMemoFilePath.TabIndex = 3
        Me.lnkMemoFilePath.TabStop = True
        '
        'UltraGroupBox7
        '
        Me.UltraGroupBox7.Controls.Add(Me.btnTab4Save)
        Me.UltraGroupBox7.Location = New System.Drawing.Point(8, 596)
        Me.UltraGroupBox7.Name = "UltraGroupBox7"
        Me.UltraGroupBox7.Size = New System.Drawing.Size(944, 78)
        Me.UltraGroupBox7.TabIndex = 3
        '
        'btnTab4Save
        '
        Me.btnTab4Save.Enabled = False
        Me.btnTab4Save.Location = New System.Drawing.Point(826, 20)
        Me.btnTab4Save.Name = "btnTab4Save"
        Me.btnTab4Save.Size = New System.Drawing.Size(110, 44)
        Me.btnTab4Save.TabIndex = 0
        Me.btnTab4Save.Text = "保存"
        Me.btnTab4Save.UseVisualStyleBackColor = True
        '
        'cboStatus1
        '
        Me.cboStatus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus1.FormattingEnabled = True
        Me.cboStatus1.Location = New System.Drawing.Point(300, 276)
        Me.cboStatus1.Name = "cboStatus1"
        Me.cboStatus1.Size = New System.Drawing.Size(156, 20)
        Me.cboStatus1.TabIndex = 41
        Me.ToolTip.SetToolTip(Me.cboStatus1, "状態")
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.ugbOutputCondition)
        Me.UltraTabPageControl5.Controls.Add(Me.ugbOutPutData)
        Me.UltraTabPageControl5.Controls.Add(Me.btnAllCheck)
        Me.UltraTabPageControl5.Controls.Add(Me.btnReleaseCheck)
        Me.UltraTabPageControl5.Controls.Add(Me.btnTab7Extract)
        Me.UltraTabPageControl5.Controls.Add(Me.btnPrintLabel)
        '
        'ugbOutputCondition
        '
        Me.ugbOutputCondition.Controls.Add(Me.chkCondBirthYear)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondBirthYearFrom)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondBirthYearTo)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondBirthMonth)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondBirthMonthFrom)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondBirthMonthTo)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondBirthDay)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondBirthDayFrom)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondBirthDayTo)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondAge)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondAgeFrom)
        Me.ugbOutputCondition.Controls.Add(Me.cboCondAgeTo)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondSex)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondSex)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondSex)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondHoroscope)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondHoroscope)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondHoroscope)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondBloodType)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondBloodType)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondBloodType)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondAnniversaryMonth)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondAnniversaryMonth)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondAnniversaryMonth)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondAnniversaryDay)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondAnniversaryDay)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondAnniversaryDay)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondPref)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondPref)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondPref)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondAddress)
        Me.ugbOutputCondition.Controls.Add(Me.txtCondAddress)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondStatus)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondStatus)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondStatus)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondOccupation)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondOccupation)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondOccupation)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondMedia)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondMedia)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondMedia)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondEnquete1)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondEnquete1)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondEnquete1)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondEnquete2)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondEnquete2)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondEnquete2)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondEnquete3)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondEnquete3)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondEnquete3)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondEnquete4)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondEnquete4)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondEnquete4)
        Me.ugbOutputCondition.Controls.Add(Me.chkCondEnquete5)
        Me.ugbOutputCondition.Controls.Add(Me.btnCondEnquete5)
        Me.ugbOutputCondition.Controls.Add(Me.lblCondEnquete5)
        Me.ugbOutputCondition.Location = New System.Drawing.Point(6, 6)
        Me.ugbOutputCondition.Name = "ugbOutputCondition"
        Me.ugbOutputCondition.Size = New System.Drawing.Size(470, 545)
        Me.ugbOutputCondition.TabIndex = 0
        Me.ugbOutputCondition.Text = "抽出条件"
        '
        'chkCondBirthYear
        '
        Me.chkCondBirthYear.Location = New System.Drawing.Point(12, 25)
        Me.chkCondBirthYear.Name = "chkCondBirthYear"
        Me.chkCondBirthYear.Size = New System.Drawing.Size(130, 20)
        Me.chkCondBirthYear.TabIndex = 0
        Me.chkCondBirthYear.Text = "誕生日(年)"
        Me.chkCondBirthYear.UseVisualStyleBackColor = True
        '
        'cboCondBirthYearFrom
        '
        Me.cboCondBirthYearFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondBirthYearFrom.Enabled = False
        Me.cboCondBirthYearFrom.FormattingEnabled = True
        Me.cboCondBirthYearFrom.Location = New System.Drawing.Point(148, 25)
        Me.cboCondBirthYearFrom.Name = "cboCondBirthYearFrom"
        Me.cboCondBirthYearFrom.Size = New System.Drawing.Size(76, 20)
        Me.cboCondBirthYearFrom.TabIndex = 1
        '
        'cboCondBirthYearTo
        '
        Me.cboCondBirthYearTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondBirthYearTo.Enabled = False
        Me.cboCondBirthYearTo.FormattingEnabled = True
        Me.cboCondBirthYearTo.Location = New System.Drawing.Point(234, 25)
        Me.cboCondBirthYearTo.Name = "cboCondBirthYearTo"
        Me.cboCondBirthYearTo.Size = New System.Drawing.Size(76, 20)
        Me.cboCondBirthYearTo.TabIndex = 2
        '
        'chkCondBirthMonth
        '
        Me.chkCondBirthMonth.Location = New System.Drawing.Point(12, 52)
        Me.chkCondBirthMonth.Name = "chkCondBirthMonth"
        Me.chkCondBirthMonth.Size = New System.Drawing.Size(130, 20)
        Me.chkCondBirthMonth.TabIndex = 3
        Me.chkCondBirthMonth.Text = "誕生日(月)"
        Me.chkCondBirthMonth.UseVisualStyleBackColor = True
        '
        'cboCondBirthMonthFrom
        '
        Me.cboCondBirthMonthFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondBirthMonthFrom.Enabled = False
        Me.cboCondBirthMonthFrom.FormattingEnabled = True
        Me.cboCondBirthMonthFrom.Location = New System.Drawing.Point(148, 52)
        Me.cboCondBirthMonthFrom.Name = "cboCondBirthMonthFrom"
        Me.cboCondBirthMonthFrom.Size = New System.Drawing.Size(76, 20)
        Me.cboCondBirthMonthFrom.TabIndex = 4
        '
        'cboCondBirthMonthTo
        '
        Me.cboCondBirthMonthTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondBirthMonthTo.Enabled = False
        Me.cboCondBirthMonthTo.FormattingEnabled = True
        Me.cboCondBirthMonthTo.Location = New System.Drawing.Point(234, 52)
        Me.cboCondBirthMonthTo.Name = "cboCondBirthMonthTo"
        Me.cboCondBirthMonthTo.Size = New System.Drawing.Size(76, 20)
        Me.cboCondBirthMonthTo.TabIndex = 5
        '
        'chkCondBirthDay
        '
        Me.chkCondBirthDay.Location = New System.Drawing.Point(12, 79)
        Me.chkCondBirthDay.Name = "chkCondBirthDay"
        Me.chkCondBirthDay.Size = New System.Drawing.Size(130, 20)
        Me.chkCondBirthDay.TabIndex = 6
        Me.chkCondBirthDay.Text = "誕生日(日)"
        Me.chkCondBirthDay.UseVisualStyleBackColor = True
        '
        'cboCondBirthDayFrom
        '
        Me.cboCondBirthDayFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondBirthDayFrom.Enabled = False
        Me.cboCondBirthDayFrom.FormattingEnabled = True
        Me.cboCondBirthDayFrom.Location = New System.Drawing.Point(148, 79)
        Me.cboCondBirthDayFrom.Name = "cboCondBirthDayFrom"
        Me.cboCondBirthDayFrom.Size = New System.Drawing.Size(76, 20)
        Me.cboCondBirthDayFrom.TabIndex = 7
        '
        'cboCondBirthDayTo
        '
        Me.cboCondBirthDayTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondBirthDayTo.Enabled = False
        Me.cboCondBirthDayTo.FormattingEnabled = True
        Me.cboCondBirthDayTo.Location = New System.Drawing.Point(234, 79)
        Me.cboCondBirthDayTo.Name = "cboCondBirthDayTo"
        Me.cboCondBirthDayTo.Size = New System.Drawing.Size(76, 20)
        Me.cboCondBirthDayTo.TabIndex = 8
        '
        'chkCondAge
        '
        Me.chkCondAge.Location = New System.Drawing.Point(12, 106)
        Me.chkCondAge.Name = "chkCondAge"
        Me.chkCondAge.Size = New System.Drawing.Size(130, 20)
        Me.chkCondAge.TabIndex = 9
        Me.chkCondAge.Text = "年齢"
        Me.chkCondAge.UseVisualStyleBackColor = True
        '
        'cboCondAgeFrom
        '
        Me.cboCondAgeFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondAgeFrom.Enabled = False
        Me.cboCondAgeFrom.FormattingEnabled = True
        Me.cboCondAgeFrom.Location = New System.Drawing.Point(148, 106)
        Me.cboCondAgeFrom.Name = "cboCondAgeFrom"
        Me.cboCondAgeFrom.Size = New System.Drawing.Size(76, 20)
        Me.cboCondAgeFrom.TabIndex = 10
        '
        'cboCondAgeTo
        '
        Me.cboCondAgeTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCondAgeTo.Enabled = False
        Me.cboCondAgeTo.FormattingEnabled = True
        Me.cboCondAgeTo.Location = New System.Drawing.Point(234, 106)
        Me.cboCondAgeTo.Name = "cboCondAgeTo"
        Me.cboCondAgeTo.Size = New System.Drawing.Size(76, 20)
        Me.cboCondAgeTo.TabIndex = 11
        '
        'chkCondSex
        '
        Me.chkCondSex.Location = New System.Drawing.Point(12, 133)
        Me.chkCondSex.Name = "chkCondSex"
        Me.chkCondSex.Size = New System.Drawing.Size(130, 20)
        Me.chkCondSex.TabIndex = 12
        Me.chkCondSex.Text = "性別"
        Me.chkCondSex.UseVisualStyleBackColor = True
        '
        'btnCondSex
        '
        Me.btnCondSex.Enabled = False
        Me.btnCondSex.Location = New System.Drawing.Point(148, 132)
        Me.btnCondSex.Name = "btnCondSex"
        Me.btnCondSex.Size = New System.Drawing.Size(50, 23)
        Me.btnCondSex.TabIndex = 13
        Me.btnCondSex.Text = "選択"
        Me.btnCondSex.UseVisualStyleBackColor = True
        '
        'lblCondSex
        '
        Me.lblCondSex.AutoEllipsis = True
        Me.lblCondSex.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondSex.Enabled = False
        Me.lblCondSex.Location = New System.Drawing.Point(204, 133)
        Me.lblCondSex.Name = "lblCondSex"
        Me.lblCondSex.Size = New System.Drawing.Size(252, 21)
        Me.lblCondSex.TabIndex = 14
        Me.lblCondSex.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondHoroscope
        '
        Me.chkCondHoroscope.Location = New System.Drawing.Point(12, 160)
        Me.chkCondHoroscope.Name = "chkCondHoroscope"
        Me.chkCondHoroscope.Size = New System.Drawing.Size(130, 20)
        Me.chkCondHoroscope.TabIndex = 15
        Me.chkCondHoroscope.Text = "星座"
        Me.chkCondHoroscope.UseVisualStyleBackColor = True
        '
        'btnCondHoroscope
        '
        Me.btnCondHoroscope.Enabled = False
        Me.btnCondHoroscope.Location = New System.Drawing.Point(148, 159)
        Me.btnCondHoroscope.Name = "btnCondHoroscope"
        Me.btnCondHoroscope.Size = New System.Drawing.Size(50, 23)
        Me.btnCondHoroscope.TabIndex = 16
        Me.btnCondHoroscope.Text = "選択"
        Me.btnCondHoroscope.UseVisualStyleBackColor = True
        '
        'lblCondHoroscope
        '
        Me.lblCondHoroscope.AutoEllipsis = True
        Me.lblCondHoroscope.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondHoroscope.Enabled = False
        Me.lblCondHoroscope.Location = New System.Drawing.Point(204, 160)
        Me.lblCondHoroscope.Name = "lblCondHoroscope"
        Me.lblCondHoroscope.Size = New System.Drawing.Size(252, 21)
        Me.lblCondHoroscope.TabIndex = 17
        Me.lblCondHoroscope.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondBloodType
        '
        Me.chkCondBloodType.Location = New System.Drawing.Point(12, 187)
        Me.chkCondBloodType.Name = "chkCondBloodType"
        Me.chkCondBloodType.Size = New System.Drawing.Size(130, 20)
        Me.chkCondBloodType.TabIndex = 18
        Me.chkCondBloodType.Text = "血液型"
        Me.chkCondBloodType.UseVisualStyleBackColor = True
        '
        'btnCondBloodType
        '
        Me.btnCondBloodType.Enabled = False
        Me.btnCondBloodType.Location = New System.Drawing.Point(148, 186)
        Me.btnCondBloodType.Name = "btnCondBloodType"
        Me.btnCondBloodType.Size = New System.Drawing.Size(50, 23)
        Me.btnCondBloodType.TabIndex = 19
        Me.btnCondBloodType.Text = "選択"
        Me.btnCondBloodType.UseVisualStyleBackColor = True
        '
        'lblCondBloodType
        '
        Me.lblCondBloodType.AutoEllipsis = True
        Me.lblCondBloodType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondBloodType.Enabled = False
        Me.lblCondBloodType.Location = New System.Drawing.Point(204, 187)
        Me.lblCondBloodType.Name = "lblCondBloodType"
        Me.lblCondBloodType.Size = New System.Drawing.Size(252, 21)
        Me.lblCondBloodType.TabIndex = 20
        Me.lblCondBloodType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondAnniversaryMonth
        '
        Me.chkCondAnniversaryMonth.Location = New System.Drawing.Point(12, 214)
        Me.chkCondAnniversaryMonth.Name = "chkCondAnniversaryMonth"
        Me.chkCondAnniversaryMonth.Size = New System.Drawing.Size(130, 20)
        Me.chkCondAnniversaryMonth.TabIndex = 21
        Me.chkCondAnniversaryMonth.Text = "記念日(月)"
        Me.chkCondAnniversaryMonth.UseVisualStyleBackColor = True
        '
        'btnCondAnniversaryMonth
        '
        Me.btnCondAnniversaryMonth.Enabled = False
        Me.btnCondAnniversaryMonth.Location = New System.Drawing.Point(148, 213)
        Me.btnCondAnniversaryMonth.Name = "btnCondAnniversaryMonth"
        Me.btnCondAnniversaryMonth.Size = New System.Drawing.Size(50, 23)
        Me.btnCondAnniversaryMonth.TabIndex = 22
        Me.btnCondAnniversaryMonth.Text = "選択"
        Me.btnCondAnniversaryMonth.UseVisualStyleBackColor = True
        '
        'lblCondAnniversaryMonth
        '
        Me.lblCondAnniversaryMonth.AutoEllipsis = True
        Me.lblCondAnniversaryMonth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondAnniversaryMonth.Enabled = False
        Me.lblCondAnniversaryMonth.Location = New System.Drawing.Point(204, 214)
        Me.lblCondAnniversaryMonth.Name = "lblCondAnniversaryMonth"
        Me.lblCondAnniversaryMonth.Size = New System.Drawing.Size(252, 21)
        Me.lblCondAnniversaryMonth.TabIndex = 23
        Me.lblCondAnniversaryMonth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondAnniversaryDay
        '
        Me.chkCondAnniversaryDay.Location = New System.Drawing.Point(12, 241)
        Me.chkCondAnniversaryDay.Name = "chkCondAnniversaryDay"
        Me.chkCondAnniversaryDay.Size = New System.Drawing.Size(130, 20)
        Me.chkCondAnniversaryDay.TabIndex = 24
        Me.chkCondAnniversaryDay.Text = "記念日(日)"
        Me.chkCondAnniversaryDay.UseVisualStyleBackColor = True
        '
        'btnCondAnniversaryDay
        '
        Me.btnCondAnniversaryDay.Enabled = False
        Me.btnCondAnniversaryDay.Location = New System.Drawing.Point(148, 240)
        Me.btnCondAnniversaryDay.Name = "btnCondAnniversaryDay"
        Me.btnCondAnniversaryDay.Size = New System.Drawing.Size(50, 23)
        Me.btnCondAnniversaryDay.TabIndex = 25
        Me.btnCondAnniversaryDay.Text = "選択"
        Me.btnCondAnniversaryDay.UseVisualStyleBackColor = True
        '
        'lblCondAnniversaryDay
        '
        Me.lblCondAnniversaryDay.AutoEllipsis = True
        Me.lblCondAnniversaryDay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondAnniversaryDay.Enabled = False
        Me.lblCondAnniversaryDay.Location = New System.Drawing.Point(204, 241)
        Me.lblCondAnniversaryDay.Name = "lblCondAnniversaryDay"
        Me.lblCondAnniversaryDay.Size = New System.Drawing.Size(252, 21)
        Me.lblCondAnniversaryDay.TabIndex = 26
        Me.lblCondAnniversaryDay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondPref
        '
        Me.chkCondPref.Location = New System.Drawing.Point(12, 268)
        Me.chkCondPref.Name = "chkCondPref"
        Me.chkCondPref.Size = New System.Drawing.Size(130, 20)
        Me.chkCondPref.TabIndex = 27
        Me.chkCondPref.Text = "住所(県)"
        Me.chkCondPref.UseVisualStyleBackColor = True
        '
        'btnCondPref
        '
        Me.btnCondPref.Enabled = False
        Me.btnCondPref.Location = New System.Drawing.Point(148, 267)
        Me.btnCondPref.Name = "btnCondPref"
        Me.btnCondPref.Size = New System.Drawing.Size(50, 23)
        Me.btnCondPref.TabIndex = 28
        Me.btnCondPref.Text = "選択"
        Me.btnCondPref.UseVisualStyleBackColor = True
        '
        'lblCondPref
        '
        Me.lblCondPref.AutoEllipsis = True
        Me.lblCondPref.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondPref.Enabled = False
        Me.lblCondPref.Location = New System.Drawing.Point(204, 268)
        Me.lblCondPref.Name = "lblCondPref"
        Me.lblCondPref.Size = New System.Drawing.Size(252, 21)
        Me.lblCondPref.TabIndex = 29
        Me.lblCondPref.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondAddress
        '
        Me.chkCondAddress.Location = New System.Drawing.Point(12, 295)
        Me.chkCondAddress.Name = "chkCondAddress"
        Me.chkCondAddress.Size = New System.Drawing.Size(130, 20)
        Me.chkCondAddress.TabIndex = 30
        Me.chkCondAddress.Text = "住所(県以外)"
        Me.chkCondAddress.UseVisualStyleBackColor = True
        '
        'txtCondAddress
        '
        Me.txtCondAddress.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtCondAddress.Enabled = False
        Me.txtCondAddress.Location = New System.Drawing.Point(148, 296)
        Me.txtCondAddress.Name = "txtCondAddress"
        Me.txtCondAddress.Size = New System.Drawing.Size(308, 19)
        Me.txtCondAddress.TabIndex = 31
        Me.txtCondAddress.Text = "手入力(県、建物名以外)"
        '
        'chkCondStatus
        '
        Me.chkCondStatus.Location = New System.Drawing.Point(12, 322)
        Me.chkCondStatus.Name = "chkCondStatus"
        Me.chkCondStatus.Size = New System.Drawing.Size(130, 20)
        Me.chkCondStatus.TabIndex = 32
        Me.chkCondStatus.Text = "状態"
        Me.chkCondStatus.UseVisualStyleBackColor = True
        '
        'btnCondStatus
        '
        Me.btnCondStatus.Enabled = False
        Me.btnCondStatus.Location = New System.Drawing.Point(148, 321)
        Me.btnCondStatus.Name = "btnCondStatus"
        Me.btnCondStatus.Size = New System.Drawing.Size(50, 23)
        Me.btnCondStatus.TabIndex = 33
        Me.btnCondStatus.Text = "選択"
        Me.btnCondStatus.UseVisualStyleBackColor = True
        '
        'lblCondStatus
        '
        Me.lblCondStatus.AutoEllipsis = True
        Me.lblCondStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondStatus.Enabled = False
        Me.lblCondStatus.Location = New System.Drawing.Point(204, 322)
        Me.lblCondStatus.Name = "lblCondStatus"
        Me.lblCondStatus.Size = New System.Drawing.Size(252, 21)
        Me.lblCondStatus.TabIndex = 34
        Me.lblCondStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondOccupation
        '
        Me.chkCondOccupation.Location = New System.Drawing.Point(12, 349)
        Me.chkCondOccupation.Name = "chkCondOccupation"
        Me.chkCondOccupation.Size = New System.Drawing.Size(130, 20)
        Me.chkCondOccupation.TabIndex = 35
        Me.chkCondOccupation.Text = "職業"
        Me.chkCondOccupation.UseVisualStyleBackColor = True
        '
        'btnCondOccupation
        '
        Me.btnCondOccupation.Enabled = False
        Me.btnCondOccupation.Location = New System.Drawing.Point(148, 348)
        Me.btnCondOccupation.Name = "btnCondOccupation"
        Me.btnCondOccupation.Size = New System.Drawing.Size(50, 23)
        Me.btnCondOccupation.TabIndex = 36
        Me.btnCondOccupation.Text = "選択"
        Me.btnCondOccupation.UseVisualStyleBackColor = True
        '
        'lblCondOccupation
        '
        Me.lblCondOccupation.AutoEllipsis = True
        Me.lblCondOccupation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondOccupation.Enabled = False
        Me.lblCondOccupation.Location = New System.Drawing.Point(204, 349)
        Me.lblCondOccupation.Name = "lblCondOccupation"
        Me.lblCondOccupation.Size = New System.Drawing.Size(252, 21)
        Me.lblCondOccupation.TabIndex = 37
        Me.lblCondOccupation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondMedia
        '
        Me.chkCondMedia.Location = New System.Drawing.Point(12, 376)
        Me.chkCondMedia.Name = "chkCondMedia"
        Me.chkCondMedia.Size = New System.Drawing.Size(130, 20)
        Me.chkCondMedia.TabIndex = 38
        Me.chkCondMedia.Text = "媒体"
        Me.chkCondMedia.UseVisualStyleBackColor = True
        '
        'btnCondMedia
        '
        Me.btnCondMedia.Enabled = False
        Me.btnCondMedia.Location = New System.Drawing.Point(148, 375)
        Me.btnCondMedia.Name = "btnCondMedia"
        Me.btnCondMedia.Size = New System.Drawing.Size(50, 23)
        Me.btnCondMedia.TabIndex = 39
        Me.btnCondMedia.Text = "選択"
        Me.btnCondMedia.UseVisualStyleBackColor = True
        '
        'lblCondMedia
        '
        Me.lblCondMedia.AutoEllipsis = True
        Me.lblCondMedia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondMedia.Enabled = False
        Me.lblCondMedia.Location = New System.Drawing.Point(204, 376)
        Me.lblCondMedia.Name = "lblCondMedia"
        Me.lblCondMedia.Size = New System.Drawing.Size(252, 21)
        Me.lblCondMedia.TabIndex = 40
        Me.lblCondMedia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondEnquete1
        '
        Me.chkCondEnquete1.Location = New System.Drawing.Point(12, 403)
        Me.chkCondEnquete1.Name = "chkCondEnquete1"
        Me.chkCondEnquete1.Size = New System.Drawing.Size(130, 20)
        Me.chkCondEnquete1.TabIndex = 41
        Me.chkCondEnquete1.Text = "アンケート1"
        Me.chkCondEnquete1.UseVisualStyleBackColor = True
        '
        'btnCondEnquete1
        '
        Me.btnCondEnquete1.Enabled = False
        Me.btnCondEnquete1.Location = New System.Drawing.Point(148, 402)
        Me.btnCondEnquete1.Name = "btnCondEnquete1"
        Me.btnCondEnquete1.Size = New System.Drawing.Size(50, 23)
        Me.btnCondEnquete1.TabIndex = 42
        Me.btnCondEnquete1.Text = "選択"
        Me.btnCondEnquete1.UseVisualStyleBackColor = True
        '
        'lblCondEnquete1
        '
        Me.lblCondEnquete1.AutoEllipsis = True
        Me.lblCondEnquete1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondEnquete1.Enabled = False
        Me.lblCondEnquete1.Location = New System.Drawing.Point(204, 403)
        Me.lblCondEnquete1.Name = "lblCondEnquete1"
        Me.lblCondEnquete1.Size = New System.Drawing.Size(252, 21)
        Me.lblCondEnquete1.TabIndex = 43
        Me.lblCondEnquete1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondEnquete2
        '
        Me.chkCondEnquete2.Location = New System.Drawing.Point(12, 430)
        Me.chkCondEnquete2.Name = "chkCondEnquete2"
        Me.chkCondEnquete2.Size = New System.Drawing.Size(130, 20)
        Me.chkCondEnquete2.TabIndex = 44
        Me.chkCondEnquete2.Text = "アンケート2"
        Me.chkCondEnquete2.UseVisualStyleBackColor = True
        '
        'btnCondEnquete2
        '
        Me.btnCondEnquete2.Enabled = False
        Me.btnCondEnquete2.Location = New System.Drawing.Point(148, 429)
        Me.btnCondEnquete2.Name = "btnCondEnquete2"
        Me.btnCondEnquete2.Size = New System.Drawing.Size(50, 23)
        Me.btnCondEnquete2.TabIndex = 45
        Me.btnCondEnquete2.Text = "選択"
        Me.btnCondEnquete2.UseVisualStyleBackColor = True
        '
        'lblCondEnquete2
        '
        Me.lblCondEnquete2.AutoEllipsis = True
        Me.lblCondEnquete2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondEnquete2.Enabled = False
        Me.lblCondEnquete2.Location = New System.Drawing.Point(204, 430)
        Me.lblCondEnquete2.Name = "lblCondEnquete2"
        Me.lblCondEnquete2.Size = New System.Drawing.Size(252, 21)
        Me.lblCondEnquete2.TabIndex = 46
        Me.lblCondEnquete2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondEnquete3
        '
        Me.chkCondEnquete3.Location = New System.Drawing.Point(12, 457)
        Me.chkCondEnquete3.Name = "chkCondEnquete3"
        Me.chkCondEnquete3.Size = New System.Drawing.Size(130, 20)
        Me.chkCondEnquete3.TabIndex = 47
        Me.chkCondEnquete3.Text = "アンケート3"
        Me.chkCondEnquete3.UseVisualStyleBackColor = True
        '
        'btnCondEnquete3
        '
        Me.btnCondEnquete3.Enabled = False
        Me.btnCondEnquete3.Location = New System.Drawing.Point(148, 456)
        Me.btnCondEnquete3.Name = "btnCondEnquete3"
        Me.btnCondEnquete3.Size = New System.Drawing.Size(50, 23)
        Me.btnCondEnquete3.TabIndex = 48
        Me.btnCondEnquete3.Text = "選択"
        Me.btnCondEnquete3.UseVisualStyleBackColor = True
        '
        'lblCondEnquete3
        '
        Me.lblCondEnquete3.AutoEllipsis = True
        Me.lblCondEnquete3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondEnquete3.Enabled = False
        Me.lblCondEnquete3.Location = New System.Drawing.Point(204, 457)
        Me.lblCondEnquete3.Name = "lblCondEnquete3"
        Me.lblCondEnquete3.Size = New System.Drawing.Size(252, 21)
        Me.lblCondEnquete3.TabIndex = 49
        Me.lblCondEnquete3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondEnquete4
        '
        Me.chkCondEnquete4.Location = New System.Drawing.Point(12, 484)
        Me.chkCondEnquete4.Name = "chkCondEnquete4"
        Me.chkCondEnquete4.Size = New System.Drawing.Size(130, 20)
        Me.chkCondEnquete4.TabIndex = 50
        Me.chkCondEnquete4.Text = "アンケート4"
        Me.chkCondEnquete4.UseVisualStyleBackColor = True
        '
        'btnCondEnquete4
        '
        Me.btnCondEnquete4.Enabled = False
        Me.btnCondEnquete4.Location = New System.Drawing.Point(148, 483)
        Me.btnCondEnquete4.Name = "btnCondEnquete4"
        Me.btnCondEnquete4.Size = New System.Drawing.Size(50, 23)
        Me.btnCondEnquete4.TabIndex = 51
        Me.btnCondEnquete4.Text = "選択"
        Me.btnCondEnquete4.UseVisualStyleBackColor = True
        '
        'lblCondEnquete4
        '
        Me.lblCondEnquete4.AutoEllipsis = True
        Me.lblCondEnquete4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondEnquete4.Enabled = False
        Me.lblCondEnquete4.Location = New System.Drawing.Point(204, 484)
        Me.lblCondEnquete4.Name = "lblCondEnquete4"
        Me.lblCondEnquete4.Size = New System.Drawing.Size(252, 21)
        Me.lblCondEnquete4.TabIndex = 52
        Me.lblCondEnquete4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCondEnquete5
        '
        Me.chkCondEnquete5.Location = New System.Drawing.Point(12, 511)
        Me.chkCondEnquete5.Name = "chkCondEnquete5"
        Me.chkCondEnquete5.Size = New System.Drawing.Size(130, 20)
        Me.chkCondEnquete5.TabIndex = 53
        Me.chkCondEnquete5.Text = "アンケート5"
        Me.chkCondEnquete5.UseVisualStyleBackColor = True
        '
        'btnCondEnquete5
        '
        Me.btnCondEnquete5.Enabled = False
        Me.btnCondEnquete5.Location = New System.Drawing.Point(148, 510)
        Me.btnCondEnquete5.Name = "btnCondEnquete5"
        Me.btnCondEnquete5.Size = New System.Drawing.Size(50, 23)
        Me.btnCondEnquete5.TabIndex = 54
        Me.btnCondEnquete5.Text = "選択"
        Me.btnCondEnquete5.UseVisualStyleBackColor = True
        '
        'lblCondEnquete5
        '
        Me.lblCondEnquete5.AutoEllipsis = True
        Me.lblCondEnquete5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCondEnquete5.Enabled = False
        Me.lblCondEnquete5.Location = New System.Drawing.Point(204, 511)
        Me.lblCondEnquete5.Name = "lblCondEnquete5"
        Me.lblCondEnquete5.Size = New System.Drawing.Size(252, 21)
        Me.lblCondEnquete5.TabIndex = 55
        Me.lblCondEnquete5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ugbOutPutData
        '
        Me.ugbOutPutData.Controls.Add(Me.chkCustomerNo)
        Me.ugbOutPutData.Controls.Add(Me.chkCustomerName)
        Me.ugbOutPutData.Controls.Add(Me.chkCustomerKana)
        Me.ugbOutPutData.Controls.Add(Me.chkSex)
        Me.ugbOutPutData.Controls.Add(Me.chkBirthday)
        Me.ugbOutPutData.Controls.Add(Me.chkAge)
        Me.ugbOutPutData.Controls.Add(Me.chkHoroScope)
        Me.ugbOutPutData.Controls.Add(Me.chkBloodType)
        Me.ugbOutPutData.Controls.Add(Me.chkZipCode)
        Me.ugbOutPutData.Controls.Add(Me.chkAddressPref)
        Me.ugbOutPutData.Controls.Add(Me.chkAddr)
        Me.ugbOutPutData.Controls.Add(Me.chkTel)
        Me.ugbOutPutData.Controls.Add(Me.chkFax)
        Me.ugbOutPutData.Controls.Add(Me.chkKeitaiTel)
        Me.ugbOutPutData.Controls.Add(Me.chkPCMailAddress)
        Me.ugbOutPutData.Controls.Add(Me.chkKeitaiMailAddr)
        Me.ugbOutPutData.Controls.Add(Me.chkRemarks)
        Me.ugbOutPutData.Controls.Add(Me.chkOfficeZipCode)
        Me.ugbOutPutData.Controls.Add(Me.chkOfficeAddrPref)
        Me.ugbOutPutData.Controls.Add(Me.chkOfficeAddr)
        Me.ugbOutPutData.Controls.Add(Me.chkOfficeTel)
        Me.ugbOutPutData.Controls.Add(Me.chkOfficeFax)
        Me.ugbOutPutData.Controls.Add(Me.chkOffice)
        Me.ugbOutPutData.Controls.Add(Me.chkSection)
        Me.ugbOutPutData.Controls.Add(Me.chkPost)
        Me.ugbOutPutData.Controls.Add(Me.chkURL)
        Me.ugbOutPutData.Controls.Add(Me.chkStatus)
        Me.ugbOutPutData.Controls.Add(Me.chkOccupation)
        Me.ugbOutPutData.Controls.Add(Me.chkMedia)
        Me.ugbOutPutData.Controls.Add(Me.chkMediaDetail)
        Me.ugbOutPutData.Controls.Add(Me.chkEnquete1)
        Me.ugbOutPutData.Controls.Add(Me.chkEnquete2)
        Me.ugbOutPutData.Controls.Add(Me.chkEnquete3)
        Me.ugbOutPutData.Controls.Add(Me.chkEnquete4)
        Me.ugbOutPutData.Controls.Add(Me.chkEnquete5)
        Me.ugbOutPutData.Location = New System.Drawing.Point(486, 6)
        Me.ugbOutPutData.Name = "ugbOutPutData"
        Me.ugbOutPutData.Size = New System.Drawing.Size(468, 332)
        Me.ugbOutPutData.TabIndex = 1
        Me.ugbOutPutData.Text = "表示項目"
        '
        'chkCustomerNo
        '
        Me.chkCustomerNo.Checked = True
        Me.chkCustomerNo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCustomerNo.Location = New System.Drawing.Point(12, 24)
        Me.chkCustomerNo.Name = "chkCustomerNo"
        Me.chkCustomerNo.Size = New System.Drawing.Size(144, 20)
        Me.chkCustomerNo.TabIndex = 0
        Me.chkCustomerNo.Text = "顧客No"
        Me.chkCustomerNo.UseVisualStyleBackColor = True
        '
        'chkCustomerName
        '
        Me.chkCustomerName.Checked = True
        Me.chkCustomerName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCustomerName.Location = New System.Drawing.Point(12, 49)
        Me.chkCustomerName.Name = "chkCustomerName"
        Me.chkCustomerName.Size = New System.Drawing.Size(144, 20)
        Me.chkCustomerName.TabIndex = 1
        Me.chkCustomerName.Text = "顧客氏名"
        Me.chkCustomerName.UseVisualStyleBackColor = True
        '
        'chkCustomerKana
        '
        Me.chkCustomerKana.Checked = True
        Me.chkCustomerKana.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCustomerKana.Location = New System.Drawing.Point(12, 74)
        Me.chkCustomerKana.Name = "chkCustomerKana"
        Me.chkCustomerKana.Size = New System.Drawing.Size(144, 20)
        Me.chkCustomerKana.TabIndex = 2
        Me.chkCustomerKana.Text = "フリガナ"
        Me.chkCustomerKana.UseVisualStyleBackColor = True
        '
        'chkSex
        '
        Me.chkSex.Location = New System.Drawing.Point(12, 99)
        Me.chkSex.Name = "chkSex"
        Me.chkSex.Size = New System.Drawing.Size(144, 20)
        Me.chkSex.TabIndex = 3
        Me.chkSex.Text = "性別"
        Me.chkSex.UseVisualStyleBackColor = True
        '
        'chkBirthday
        '
        Me.chkBirthday.Location = New System.Drawing.Point(12, 124)
        Me.chkBirthday.Name = "chkBirthday"
        Me.chkBirthday.Size = New System.Drawing.Size(144, 20)
        Me.chkBirthday.TabIndex = 4
        Me.chkBirthday.Text = "生年月日"
        Me.chkBirthday.UseVisualStyleBackColor = True
        '
        'chkAge
        '
        Me.chkAge.Location = New System.Drawing.Point(12, 149)
        Me.chkAge.Name = "chkAge"
        Me.chkAge.Size = New System.Drawing.Size(144, 20)
        Me.chkAge.TabIndex = 5
        Me.chkAge.Text = "年齢"
        Me.chkAge.UseVisualStyleBackColor = True
        '
        'chkHoroScope
        '
        Me.chkHoroScope.Location = New System.Drawing.Point(12, 174)
        Me.chkHoroScope.Name = "chkHoroScope"
        Me.chkHoroScope.Size = New System.Drawing.Size(144, 20)
        Me.chkHoroScope.TabIndex = 6
        Me.chkHoroScope.Text = "星座"
        Me.chkHoroScope.UseVisualStyleBackColor = True
        '
        'chkBloodType
        '
        Me.chkBloodType.Location = New System.Drawing.Point(12, 199)
        Me.chkBloodType.Name = "chkBloodType"
        Me.chkBloodType.Size = New System.Drawing.Size(144, 20)
        Me.chkBloodType.TabIndex = 7
        Me.chkBloodType.Text = "血液型"
        Me.chkBloodType.UseVisualStyleBackColor = True
        '
        'chkZipCode
        '
        Me.chkZipCode.Checked = True
        Me.chkZipCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZipCode.Location = New System.Drawing.Point(12, 224)
        Me.chkZipCode.Name = "chkZipCode"
        Me.chkZipCode.Size = New System.Drawing.Size(144, 20)
        Me.chkZipCode.TabIndex = 8
        Me.chkZipCode.Text = "郵便番号"
        Me.chkZipCode.UseVisualStyleBackColor = True
        '
        'chkAddressPref
        '
        Me.chkAddressPref.Checked = True
        Me.chkAddressPref.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddressPref.Location = New System.Drawing.Point(12, 249)
        Me.chkAddressPref.Name = "chkAddressPref"
        Me.chkAddressPref.Size = New System.Drawing.Size(144, 20)
        Me.chkAddressPref.TabIndex = 9
        Me.chkAddressPref.Text = "住所(県)"
        Me.chkAddressPref.UseVisualStyleBackColor = True
        '
        'chkAddr
        '
        Me.chkAddr.Checked = True
        Me.chkAddr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAddr.Location = New System.Drawing.Point(12, 274)
        Me.chkAddr.Name = "chkAddr"
        Me.chkAddr.Size = New System.Drawing.Size(144, 20)
        Me.chkAddr.TabIndex = 10
        Me.chkAddr.Text = "住所(県以外)"
        Me.chkAddr.UseVisualStyleBackColor = True
        '
        'chkTel
        '
        Me.chkTel.Checked = True
        Me.chkTel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTel.Location = New System.Drawing.Point(12, 299)
        Me.chkTel.Name = "chkTel"
        Me.chkTel.Size = New System.Drawing.Size(144, 20)
        Me.chkTel.TabIndex = 11
        Me.chkTel.Text = "TEL"
        Me.chkTel.UseVisualStyleBackColor = True
        '
        'chkFax
        '
        Me.chkFax.Location = New System.Drawing.Point(162, 24)
        Me.chkFax.Name = "chkFax"
        Me.chkFax.Size = New System.Drawing.Size(144, 20)
        Me.chkFax.TabIndex = 12
        Me.chkFax.Text = "FAX"
        Me.chkFax.UseVisualStyleBackColor = True
        '
        'chkKeitaiTel
        '
        Me.chkKeitaiTel.Location = New System.Drawing.Point(162, 49)
        Me.chkKeitaiTel.Name = "chkKeitaiTel"
        Me.chkKeitaiTel.Size = New System.Drawing.Size(144, 20)
        Me.chkKeitaiTel.TabIndex = 13
        Me.chkKeitaiTel.Text = "携帯TEL"
        Me.chkKeitaiTel.UseVisualStyleBackColor = True
        '
        'chkPCMailAddress
        '
        Me.chkPCMailAddress.Location = New System.Drawing.Point(162, 74)
        Me.chkPCMailAddress.Name = "chkPCMailAddress"
        Me.chkPCMailAddress.Size = New System.Drawing.Size(144, 20)
        Me.chkPCMailAddress.TabIndex = 14
        Me.chkPCMailAddress.Text = "メールアドレス1"
        Me.chkPCMailAddress.UseVisualStyleBackColor = True
        '
        'chkKeitaiMailAddr
        '
        Me.chkKeitaiMailAddr.Location = New System.Drawing.Point(162, 99)
        Me.chkKeitaiMailAddr.Name = "chkKeitaiMailAddr"
        Me.chkKeitaiMailAddr.Size = New System.Drawing.Size(144, 20)
        Me.chkKeitaiMailAddr.TabIndex = 15
        Me.chkKeitaiMailAddr.Text = "メールアドレス2"
        Me.chkKeitaiMailAddr.UseVisualStyleBackColor = True
        '
        'chkRemarks
        '
        Me.chkRemarks.Location = New System.Drawing.Point(162, 124)
        Me.chkRemarks.Name = "chkRemarks"
        Me.chkRemarks.Size = New System.Drawing.Size(144, 20)
        Me.chkRemarks.TabIndex = 16
        Me.chkRemarks.Text = "備考"
        Me.chkRemarks.UseVisualStyleBackColor = True
        '
        'chkOfficeZipCode
        '
        Me.chkOfficeZipCode.Location = New System.Drawing.Point(162, 149)
        Me.chkOfficeZipCode.Name = "chkOfficeZipCode"
        Me.chkOfficeZipCode.Size = New System.Drawing.Size(144, 20)
        Me.chkOfficeZipCode.TabIndex = 17
        Me.chkOfficeZipCode.Text = "勤務先郵便番号"
        Me.chkOfficeZipCode.UseVisualStyleBackColor = True
        '
        'chkOfficeAddrPref
        '
        Me.chkOfficeAddrPref.Location = New System.Drawing.Point(162, 174)
        Me.chkOfficeAddrPref.Name = "chkOfficeAddrPref"
        Me.chkOfficeAddrPref.Size = New System.Drawing.Size(144, 20)
        Me.chkOfficeAddrPref.TabIndex = 18
        Me.chkOfficeAddrPref.Text = "勤務先住所(県)"
        Me.chkOfficeAddrPref.UseVisualStyleBackColor = True
        '
        'chkOfficeAddr
        '
        Me.chkOfficeAddr.Location = New System.Drawing.Point(162, 199)
        Me.chkOfficeAddr.Name = "chkOfficeAddr"
        Me.chkOfficeAddr.Size = New System.Drawing.Size(144, 20)
        Me.chkOfficeAddr.TabIndex = 19
        Me.chkOfficeAddr.Text = "勤務先住所(県以外)"
        Me.chkOfficeAddr.UseVisualStyleBackColor = True
        '
        'chkOfficeTel
        '
        Me.chkOfficeTel.Location = New System.Drawing.Point(162, 224)
        Me.chkOfficeTel.Name = "chkOfficeTel"
        Me.chkOfficeTel.Size = New System.Drawing.Size(144, 20)
        Me.chkOfficeTel.TabIndex = 20
        Me.chkOfficeTel.Text = "勤務先TEL"
        Me.chkOfficeTel.UseVisualStyleBackColor = True
        '
        'chkOfficeFax
        '
        Me.chkOfficeFax.Location = New System.Drawing.Point(162, 249)
        Me.chkOfficeFax.Name = "chkOfficeFax"
        Me.chkOfficeFax.Size = New System.Drawing.Size(144, 20)
        Me.chkOfficeFax.TabIndex = 21
        Me.chkOfficeFax.Text = "勤務先FAX"
        Me.chkOfficeFax.UseVisualStyleBackColor = True
        '
        'chkOffice
        '
        Me.chkOffice.Location = New System.Drawing.Point(162, 274)
        Me.chkOffice.Name = "chkOffice"
        Me.chkOffice.Size = New System.Drawing.Size(144, 20)
        Me.chkOffice.TabIndex = 22
        Me.chkOffice.Text = "勤務先名"
        Me.chkOffice.UseVisualStyleBackColor = True
        '
        'chkSection
        '
        Me.chkSection.Location = New System.Drawing.Point(162, 299)
        Me.chkSection.Name = "chkSection"
        Me.chkSection.Size = New System.Drawing.Size(144, 20)
        Me.chkSection.TabIndex = 23
        Me.chkSection.Text = "部署"
        Me.chkSection.UseVisualStyleBackColor = True
        '
        'chkPost
        '
        Me.chkPost.Location = New System.Drawing.Point(312, 24)
        Me.chkPost.Name = "chkPost"
        Me.chkPost.Size = New System.Drawing.Size(144, 20)
        Me.chkPost.TabIndex = 24
        Me.chkPost.Text = "役職"
        Me.chkPost.UseVisualStyleBackColor = True
        '
        'chkURL
        '
        Me.chkURL.Location = New System.Drawing.Point(312, 49)
        Me.chkURL.Name = "chkURL"
        Me.chkURL.Size = New System.Drawing.Size(144, 20)
        Me.chkURL.TabIndex = 25
        Me.chkURL.Text = "URL"
        Me.chkURL.UseVisualStyleBackColor = True
        '
        'chkStatus
        '
        Me.chkStatus.Location = New System.Drawing.Point(312, 74)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Size = New System.Drawing.Size(144, 20)
        Me.chkStatus.TabIndex = 26
        Me.chkStatus.Text = "状態"
        Me.chkStatus.UseVisualStyleBackColor = True
        '
        'chkOccupation
        '
        Me.chkOccupation.Location = New System.Drawing.Point(312, 99)
        Me.chkOccupation.Name = "chkOccupation"
        Me.chkOccupation.Size = New System.Drawing.Size(144, 20)
        Me.chkOccupation.TabIndex = 27
        Me.chkOccupation.Text = "職業"
        Me.chkOccupation.UseVisualStyleBackColor = True
        '
        'chkMedia
        '
        Me.chkMedia.Location = New System.Drawing.Point(312, 124)
        Me.chkMedia.Name = "chkMedia"
        Me.chkMedia.Size = New System.Drawing.Size(144, 20)
        Me.chkMedia.TabIndex = 28
        Me.chkMedia.Text = "媒体"
        Me.chkMedia.UseVisualStyleBackColor = True
        '
        'chkMediaDetail
        '
        Me.chkMediaDetail.Location = New System.Drawing.Point(312, 149)
        Me.chkMediaDetail.Name = "chkMediaDetail"
        Me.chkMediaDetail.Size = New System.Drawing.Size(144, 20)
        Me.chkMediaDetail.TabIndex = 29
        Me.chkMediaDetail.Text = "媒体詳細"
        Me.chkMediaDetail.UseVisualStyleBackColor = True
        '
        'chkEnquete1
        '
        Me.chkEnquete1.Location = New System.Drawing.Point(312, 174)
        Me.chkEnquete1.Name = "chkEnquete1"
        Me.chkEnquete1.Size = New System.Drawing.Size(144, 20)
        Me.chkEnquete1.TabIndex = 30
        Me.chkEnquete1.Text = "アンケート1"
        Me.chkEnquete1.UseVisualStyleBackColor = True
        '
        'chkEnquete2
        '
        Me.chkEnquete2.Location = New System.Drawing.Point(312, 199)
        Me.chkEnquete2.Name = "chkEnquete2"
        Me.chkEnquete2.Size = New System.Drawing.Size(144, 20)
        Me.chkEnquete2.TabIndex = 31
        Me.chkEnquete2.Text = "アンケート2"
        Me.chkEnquete2.UseVisualStyleBackColor = True
        '
        'chkEnquete3
        '
        Me.chkEnquete3.Location = New System.Drawing.Point(312, 224)
        Me.chkEnquete3.Name = "chkEnquete3"
        Me.chkEnquete3.Size = New System.Drawing.Size(144, 20)
        Me.chkEnquete3.TabIndex = 32
        Me.chkEnquete3.Text = "アンケート3"
        Me.chkEnquete3.UseVisualStyleBackColor = True
        '
        'chkEnquete4
        '
        Me.chkEnquete4.Location = New System.Drawing.Point(312, 249)
        Me.chkEnquete4.Name = "chkEnquete4"
        Me.chkEnquete4.Size = New System.Drawing.Size(144, 20)
        Me.chkEnquete4.TabIndex = 33
        Me.chkEnquete4.Text = "アンケート4"
        Me.chkEnquete4.UseVisualStyleBackColor = True
        '
        'chkEnquete5
        '
        Me.chkEnquete5.Location = New System.Drawing.Point(312, 274)
        Me.chkEnquete5.Name = "chkEnquete5"
        Me.chkEnquete5.Size = New System.Drawing.Size(144, 20)
        Me.chkEnquete5.TabIndex = 34
        Me.chkEnquete5.Text = "アンケート5"
        Me.chkEnquete5.UseVisualStyleBackColor = True
        '
        'btnAllCheck
        '
        Me.btnAllCheck.Location = New System.Drawing.Point(486, 346)
        Me.btnAllCheck.Name = "btnAllCheck"
        Me.btnAllCheck.Size = New System.Drawing.Size(100, 30)
        Me.btnAllCheck.TabIndex = 2
        Me.btnAllCheck.Text = "全選択"
        Me.btnAllCheck.UseVisualStyleBackColor = True
        '
        'btnReleaseCheck
        '
        Me.btnReleaseCheck.Location = New System.Drawing.Point(594, 346)
        Me.btnReleaseCheck.Name = "btnReleaseCheck"
        Me.btnReleaseCheck.Size = New System.Drawing.Size(100, 30)
        Me.btnReleaseCheck.TabIndex = 3
        Me.btnReleaseCheck.Text = "全解除"
        Me.btnReleaseCheck.UseVisualStyleBackColor = True
        '
        'btnTab7Extract
        '
        Me.btnTab7Extract.Location = New System.Drawing.Point(702, 511)
        Me.btnTab7Extract.Name = "btnTab7Extract"
        Me.btnTab7Extract.Size = New System.Drawing.Size(120, 40)
        Me.btnTab7Extract.TabIndex = 4
        Me.btnTab7Extract.Text = "抽出"
        Me.btnTab7Extract.UseVisualStyleBackColor = True
        '
        'btnPrintLabel
        '
        Me.btnPrintLabel.Location = New System.Drawing.Point(830, 511)
        Me.btnPrintLabel.Name = "btnPrintLabel"
        Me.btnPrintLabel.Size = New System.Drawing.Size(124, 40)
        Me.btnPrintLabel.TabIndex = 5
        Me.btnPrintLabel.Text = "宛名ラベル印刷"
        Me.btnPrintLabel.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl1 (part D controls)
        '
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox3)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox4)
        Me.UltraTabPageControl1.Controls.Add(Me.UltraGroupBox5)
        '
        'UltraGroupBox3
        '
        Me.UltraGroupBox3.Controls.Add(Me.lblTitle_OwnerName)
        Me.UltraGroupBox3.Controls.Add(Me.txtOwnerName)
        Me.UltraGroupBox3.Controls.Add(Me.lblTitle_OwnerKana)
        Me.UltraGroupBox3.Controls.Add(Me.txtOwnerKana)
        Me.UltraGroupBox3.Controls.Add(Me.lblTitle_OwnerBirthday)
        Me.UltraGroupBox3.Controls.Add(Me.cboOwnerBirthday_Year)
        Me.UltraGroupBox3.Controls.Add(Me.lblOwnerBirthday_Year)
        Me.UltraGroupBox3.Controls.Add(Me.cboOwnerBirthday_Month)
        Me.UltraGroupBox3.Controls.Add(Me.lblOwnerBirthday_Month)
        Me.UltraGroupBox3.Controls.Add(Me.cboOwnerBirthday_Day)
        Me.UltraGroupBox3.Controls.Add(Me.lblOwnerBirthday_Day)
        Me.UltraGroupBox3.Location = New System.Drawing.Point(20, 20)
        Me.UltraGroupBox3.Name = "UltraGroupBox3"
        Me.UltraGroupBox3.Size = New System.Drawing.Size(500, 112)
        Me.UltraGroupBox3.TabIndex = 0
        Me.UltraGroupBox3.Text = "使用者情報"
        '
        'UltraGroupBox4
        '
        Me.UltraGroupBox4.Controls.Add(Me.lblTitle_OwnerZipCode)
        Me.UltraGroupBox4.Controls.Add(Me.txtOwnerZipCode)
        Me.UltraGroupBox4.Controls.Add(Me.btnSearch_OwnerZipCode)
        Me.UltraGroupBox4.Controls.Add(Me.lblTitle_OwnerAddress)
        Me.UltraGroupBox4.Controls.Add(Me.cboOwnerAddress1)
        Me.UltraGroupBox4.Controls.Add(Me.txtOwnerAddress2)
        Me.UltraGroupBox4.Controls.Add(Me.txtOwnerAddress3)
        Me.UltraGroupBox4.Controls.Add(Me.lblTitle_OwnerTel)
        Me.UltraGroupBox4.Controls.Add(Me.txtOwnerTel)
        Me.UltraGroupBox4.Controls.Add(Me.lblTitle_OwnerCellularPhone)
        Me.UltraGroupBox4.Controls.Add(Me.txtOwnerCellularPhone)
        Me.UltraGroupBox4.Controls.Add(Me.lblTitle_OwnerMail)
        Me.UltraGroupBox4.Controls.Add(Me.txtOwnerMail)
        Me.UltraGroupBox4.Controls.Add(Me.lblTitle_OwnerURL)
        Me.UltraGroupBox4.Controls.Add(Me.txtOwnerURL)
        Me.UltraGroupBox4.Location = New System.Drawing.Point(20, 146)
        Me.UltraGroupBox4.Name = "UltraGroupBox4"
        Me.UltraGroupBox4.Size = New System.Drawing.Size(500, 212)
        Me.UltraGroupBox4.TabIndex = 1
        Me.UltraGroupBox4.Text = "連絡先"
        '
        'UltraGroupBox5
        '
        Me.UltraGroupBox5.Controls.Add(Me.lblTitle_ProductID)
        Me.UltraGroupBox5.Controls.Add(Me.txtProductID)
        Me.UltraGroupBox5.Controls.Add(Me.btnPasswdSetting)
        Me.UltraGroupBox5.Location = New System.Drawing.Point(20, 372)
        Me.UltraGroupBox5.Name = "UltraGroupBox5"
        Me.UltraGroupBox5.Size = New System.Drawing.Size(500, 92)
        Me.UltraGroupBox5.TabIndex = 2
        Me.UltraGroupBox5.Text = "製品情報"
        '
        'lblTitle_OwnerName
        '
        Me.lblTitle_OwnerName.AutoSize = True
        Me.lblTitle_OwnerName.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerName.Location = New System.Drawing.Point(16, 29)
        Me.lblTitle_OwnerName.Name = "lblTitle_OwnerName"
        Me.lblTitle_OwnerName.Size = New System.Drawing.Size(62, 12)
        Me.lblTitle_OwnerName.TabIndex = 0
        Me.lblTitle_OwnerName.Text = "・使用者名"
        '
        'txtOwnerName
        '
        Me.txtOwnerName.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOwnerName.Location = New System.Drawing.Point(110, 26)
        Me.txtOwnerName.MaxLength = 50
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(300, 19)
        Me.txtOwnerName.TabIndex = 1
        '
        'lblTitle_OwnerKana
        '
        Me.lblTitle_OwnerKana.AutoSize = True
        Me.lblTitle_OwnerKana.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerKana.Location = New System.Drawing.Point(16, 54)
        Me.lblTitle_OwnerKana.Name = "lblTitle_OwnerKana"
        Me.lblTitle_OwnerKana.Size = New System.Drawing.Size(74, 12)
        Me.lblTitle_OwnerKana.TabIndex = 2
        Me.lblTitle_OwnerKana.Text = "・使用者カナ"
        '
        'txtOwnerKana
        '
        Me.txtOwnerKana.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerKana.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtOwnerKana.Location = New System.Drawing.Point(110, 51)
        Me.txtOwnerKana.MaxLength = 50
        Me.txtOwnerKana.Name = "txtOwnerKana"
        Me.txtOwnerKana.Size = New System.Drawing.Size(300, 19)
        Me.txtOwnerKana.TabIndex = 3
        '
        'lblTitle_OwnerBirthday
        '
        Me.lblTitle_OwnerBirthday.AutoSize = True
        Me.lblTitle_OwnerBirthday.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerBirthday.Location = New System.Drawing.Point(16, 80)
        Me.lblTitle_OwnerBirthday.Name = "lblTitle_OwnerBirthday"
        Me.lblTitle_OwnerBirthday.Size = New System.Drawing.Size(62, 12)
        Me.lblTitle_OwnerBirthday.TabIndex = 4
        Me.lblTitle_OwnerBirthday.Text = "・生年月日"
        '
        'cboOwnerBirthday_Year
        '
        Me.cboOwnerBirthday_Year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerBirthday_Year.FormattingEnabled = True
        Me.cboOwnerBirthday_Year.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOwnerBirthday_Year.Location = New System.Drawing.Point(110, 76)
        Me.cboOwnerBirthday_Year.Name = "cboOwnerBirthday_Year"
        Me.cboOwnerBirthday_Year.Size = New System.Drawing.Size(64, 20)
        Me.cboOwnerBirthday_Year.TabIndex = 5
        '
        'lblOwnerBirthday_Year
        '
        Me.lblOwnerBirthday_Year.AutoSize = True
        Me.lblOwnerBirthday_Year.BackColor = System.Drawing.Color.Transparent
        Me.lblOwnerBirthday_Year.Location = New System.Drawing.Point(177, 80)
        Me.lblOwnerBirthday_Year.Name = "lblOwnerBirthday_Year"
        Me.lblOwnerBirthday_Year.Size = New System.Drawing.Size(14, 12)
        Me.lblOwnerBirthday_Year.TabIndex = 6
        Me.lblOwnerBirthday_Year.Text = "年"
        '
        'cboOwnerBirthday_Month
        '
        Me.cboOwnerBirthday_Month.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerBirthday_Month.FormattingEnabled = True
        Me.cboOwnerBirthday_Month.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOwnerBirthday_Month.Location = New System.Drawing.Point(196, 76)
        Me.cboOwnerBirthday_Month.Name = "cboOwnerBirthday_Month"
        Me.cboOwnerBirthday_Month.Size = New System.Drawing.Size(44, 20)
        Me.cboOwnerBirthday_Month.TabIndex = 7
        '
        'lblOwnerBirthday_Month
        '
        Me.lblOwnerBirthday_Month.AutoSize = True
        Me.lblOwnerBirthday_Month.BackColor = System.Drawing.Color.Transparent
        Me.lblOwnerBirthday_Month.Location = New System.Drawing.Point(243, 80)
        Me.lblOwnerBirthday_Month.Name = "lblOwnerBirthday_Month"
        Me.lblOwnerBirthday_Month.Size = New System.Drawing.Size(14, 12)
        Me.lblOwnerBirthday_Month.TabIndex = 8
        Me.lblOwnerBirthday_Month.Text = "月"
        '
        'cboOwnerBirthday_Day
        '
        Me.cboOwnerBirthday_Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerBirthday_Day.FormattingEnabled = True
        Me.cboOwnerBirthday_Day.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cboOwnerBirthday_Day.Location = New System.Drawing.Point(262, 76)
        Me.cboOwnerBirthday_Day.Name = "cboOwnerBirthday_Day"
        Me.cboOwnerBirthday_Day.Size = New System.Drawing.Size(44, 20)
        Me.cboOwnerBirthday_Day.TabIndex = 9
        '
        'lblOwnerBirthday_Day
        '
        Me.lblOwnerBirthday_Day.AutoSize = True
        Me.lblOwnerBirthday_Day.BackColor = System.Drawing.Color.Transparent
        Me.lblOwnerBirthday_Day.Location = New System.Drawing.Point(309, 80)
        Me.lblOwnerBirthday_Day.Name = "lblOwnerBirthday_Day"
        Me.lblOwnerBirthday_Day.Size = New System.Drawing.Size(14, 12)
        Me.lblOwnerBirthday_Day.TabIndex = 10
        Me.lblOwnerBirthday_Day.Text = "日"
        '
        'lblTitle_OwnerZipCode
        '
        Me.lblTitle_OwnerZipCode.AutoSize = True
        Me.lblTitle_OwnerZipCode.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerZipCode.Location = New System.Drawing.Point(16, 29)
        Me.lblTitle_OwnerZipCode.Name = "lblTitle_OwnerZipCode"
        Me.lblTitle_OwnerZipCode.Size = New System.Drawing.Size(26, 12)
        Me.lblTitle_OwnerZipCode.TabIndex = 0
        Me.lblTitle_OwnerZipCode.Text = "・〒"
        '
        'txtOwnerZipCode
        '
        Me.txtOwnerZipCode.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerZipCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerZipCode.Location = New System.Drawing.Point(110, 26)
        Me.txtOwnerZipCode.MaxLength = 8
        Me.txtOwnerZipCode.Name = "txtOwnerZipCode"
        Me.txtOwnerZipCode.Size = New System.Drawing.Size(70, 19)
        Me.txtOwnerZipCode.TabIndex = 1
        '
        'btnSearch_OwnerZipCode
        '
        Me.btnSearch_OwnerZipCode.Enabled = False
        Me.btnSearch_OwnerZipCode.Location = New System.Drawing.Point(186, 24)
        Me.btnSearch_OwnerZipCode.Name = "btnSearch_OwnerZipCode"
        Me.btnSearch_OwnerZipCode.Size = New System.Drawing.Size(80, 23)
        Me.btnSearch_OwnerZipCode.TabIndex = 2
        Me.btnSearch_OwnerZipCode.TabStop = False
        Me.btnSearch_OwnerZipCode.Text = "〒↔住所"
        Me.ToolTip.SetToolTip(Me.btnSearch_OwnerZipCode, "郵便番号から住所を、住所から郵便番号を検索します。")
        Me.btnSearch_OwnerZipCode.UseVisualStyleBackColor = True
        '
        'lblTitle_OwnerAddress
        '
        Me.lblTitle_OwnerAddress.AutoSize = True
        Me.lblTitle_OwnerAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerAddress.Location = New System.Drawing.Point(16, 55)
        Me.lblTitle_OwnerAddress.Name = "lblTitle_OwnerAddress"
        Me.lblTitle_OwnerAddress.Size = New System.Drawing.Size(38, 12)
        Me.lblTitle_OwnerAddress.TabIndex = 3
        Me.lblTitle_OwnerAddress.Text = "・住所"
        '
        'cboOwnerAddress1
        '
        Me.cboOwnerAddress1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOwnerAddress1.FormattingEnabled = True
        Me.cboOwnerAddress1.Location = New System.Drawing.Point(110, 51)
        Me.cboOwnerAddress1.Name = "cboOwnerAddress1"
        Me.cboOwnerAddress1.Size = New System.Drawing.Size(80, 20)
        Me.cboOwnerAddress1.TabIndex = 4
        '
        'txtOwnerAddress2
        '
        Me.txtOwnerAddress2.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerAddress2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOwnerAddress2.Location = New System.Drawing.Point(196, 51)
        Me.txtOwnerAddress2.MaxLength = 50
        Me.txtOwnerAddress2.Name = "txtOwnerAddress2"
        Me.txtOwnerAddress2.Size = New System.Drawing.Size(274, 19)
        Me.txtOwnerAddress2.TabIndex = 5
        '
        'txtOwnerAddress3
        '
        Me.txtOwnerAddress3.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerAddress3.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtOwnerAddress3.Location = New System.Drawing.Point(110, 76)
        Me.txtOwnerAddress3.MaxLength = 50
        Me.txtOwnerAddress3.Name = "txtOwnerAddress3"
        Me.txtOwnerAddress3.Size = New System.Drawing.Size(360, 19)
        Me.txtOwnerAddress3.TabIndex = 6
        '
        'lblTitle_OwnerTel
        '
        Me.lblTitle_OwnerTel.AutoSize = True
        Me.lblTitle_OwnerTel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerTel.Location = New System.Drawing.Point(16, 105)
        Me.lblTitle_OwnerTel.Name = "lblTitle_OwnerTel"
        Me.lblTitle_OwnerTel.Size = New System.Drawing.Size(50, 12)
        Me.lblTitle_OwnerTel.TabIndex = 7
        Me.lblTitle_OwnerTel.Text = "・ＴＥＬ"
        '
        'txtOwnerTel
        '
        Me.txtOwnerTel.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerTel.Location = New System.Drawing.Point(110, 102)
        Me.txtOwnerTel.MaxLength = 50
        Me.txtOwnerTel.Name = "txtOwnerTel"
        Me.txtOwnerTel.Size = New System.Drawing.Size(200, 19)
        Me.txtOwnerTel.TabIndex = 8
        '
        'lblTitle_OwnerCellularPhone
        '
        Me.lblTitle_OwnerCellularPhone.AutoSize = True
        Me.lblTitle_OwnerCellularPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerCellularPhone.Location = New System.Drawing.Point(16, 130)
        Me.lblTitle_OwnerCellularPhone.Name = "lblTitle_OwnerCellularPhone"
        Me.lblTitle_OwnerCellularPhone.Size = New System.Drawing.Size(74, 12)
        Me.lblTitle_OwnerCellularPhone.TabIndex = 9
        Me.lblTitle_OwnerCellularPhone.Text = "・携帯ＴＥＬ"
        '
        'txtOwnerCellularPhone
        '
        Me.txtOwnerCellularPhone.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerCellularPhone.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerCellularPhone.Location = New System.Drawing.Point(110, 127)
        Me.txtOwnerCellularPhone.MaxLength = 50
        Me.txtOwnerCellularPhone.Name = "txtOwnerCellularPhone"
        Me.txtOwnerCellularPhone.Size = New System.Drawing.Size(200, 19)
        Me.txtOwnerCellularPhone.TabIndex = 10
        '
        'lblTitle_OwnerMail
        '
        Me.lblTitle_OwnerMail.AutoSize = True
        Me.lblTitle_OwnerMail.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerMail.Location = New System.Drawing.Point(16, 155)
        Me.lblTitle_OwnerMail.Name = "lblTitle_OwnerMail"
        Me.lblTitle_OwnerMail.Size = New System.Drawing.Size(50, 12)
        Me.lblTitle_OwnerMail.TabIndex = 11
        Me.lblTitle_OwnerMail.Text = "・メール"
        '
        'txtOwnerMail
        '
        Me.txtOwnerMail.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerMail.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerMail.Location = New System.Drawing.Point(110, 152)
        Me.txtOwnerMail.MaxLength = 50
        Me.txtOwnerMail.Name = "txtOwnerMail"
        Me.txtOwnerMail.Size = New System.Drawing.Size(360, 19)
        Me.txtOwnerMail.TabIndex = 12
        '
        'lblTitle_OwnerURL
        '
        Me.lblTitle_OwnerURL.AutoSize = True
        Me.lblTitle_OwnerURL.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_OwnerURL.Location = New System.Drawing.Point(16, 180)
        Me.lblTitle_OwnerURL.Name = "lblTitle_OwnerURL"
        Me.lblTitle_OwnerURL.Size = New System.Drawing.Size(32, 12)
        Me.lblTitle_OwnerURL.TabIndex = 13
        Me.lblTitle_OwnerURL.Text = "・URL"
        '
        'txtOwnerURL
        '
        Me.txtOwnerURL.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtOwnerURL.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtOwnerURL.Location = New System.Drawing.Point(110, 177)
        Me.txtOwnerURL.MaxLength = 50
        Me.txtOwnerURL.Name = "txtOwnerURL"
        Me.txtOwnerURL.Size = New System.Drawing.Size(360, 19)
        Me.txtOwnerURL.TabIndex = 14
        '
        'lblTitle_ProductID
        '
        Me.lblTitle_ProductID.AutoSize = True
        Me.lblTitle_ProductID.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle_ProductID.Location = New System.Drawing.Point(16, 29)
        Me.lblTitle_ProductID.Name = "lblTitle_ProductID"
        Me.lblTitle_ProductID.Size = New System.Drawing.Size(86, 12)
        Me.lblTitle_ProductID.TabIndex = 0
        Me.lblTitle_ProductID.Text = "・プロダクトID"
        '
        'txtProductID
        '
        Me.txtProductID.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtProductID.Location = New System.Drawing.Point(110, 26)
        Me.txtProductID.Name = "txtProductID"
        Me.txtProductID.ReadOnly = True
        Me.txtProductID.Size = New System.Drawing.Size(300, 19)
        Me.txtProductID.TabIndex = 1
        Me.txtProductID.TabStop = False
        '
        'btnPasswdSetting
        '
        Me.btnPasswdSetting.Location = New System.Drawing.Point(110, 53)
        Me.btnPasswdSetting.Name = "btnPasswdSetting"
        Me.btnPasswdSetting.Size = New System.Drawing.Size(120, 27)
        Me.btnPasswdSetting.TabIndex = 2
        Me.btnPasswdSetting.Text = "パスワード設定"
        Me.ToolTip.SetToolTip(Me.btnPasswdSetting, "起動時のパスワードを設定します。")
        Me.btnPasswdSetting.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl7 (part D controls)
        '
        Me.UltraTabPageControl7.Controls.Add(Me.ugbNameSettings)
        Me.UltraTabPageControl7.Controls.Add(Me.cboItemSelect)
        Me.UltraTabPageControl7.Controls.Add(Me.dgvNameList)
        Me.UltraTabPageControl7.Controls.Add(Me.btnMasterSave)
        '
        'ugbNameSettings
        '
        Me.ugbNameSettings.Controls.Add(Me.btnSelectOccupation)
        Me.ugbNameSettings.Controls.Add(Me.btnSelectMedia)
        Me.ugbNameSettings.Controls.Add(Me.btnSelectCondition)
        Me.ugbNameSettings.Controls.Add(Me.btnSelectEnqueteItem)
        Me.ugbNameSettings.Controls.Add(Me.btnSelectEnqueteDetail)
        Me.ugbNameSettings.Location = New System.Drawing.Point(20, 20)
        Me.ugbNameSettings.Name = "ugbNameSettings"
        Me.ugbNameSettings.Size = New System.Drawing.Size(200, 230)
        Me.ugbNameSettings.TabIndex = 0
        Me.ugbNameSettings.Text = "設定項目"
        '
        'cboItemSelect
        '
        Me.cboItemSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemSelect.FormattingEnabled = True
        Me.cboItemSelect.Location = New System.Drawing.Point(240, 24)
        Me.cboItemSelect.Name = "cboItemSelect"
        Me.cboItemSelect.Size = New System.Drawing.Size(400, 20)
        Me.cboItemSelect.TabIndex = 1
        Me.cboItemSelect.Visible = False
        '
        'dgvNameList
        '
        Me.dgvNameList.AllowUserToResizeColumns = False
        Me.dgvNameList.BackgroundColor = System.Drawing.Color.White
        Me.dgvNameList.ColumnHeadersHeight = 30
        Me.dgvNameList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvNameList.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.dgvNameList.Location = New System.Drawing.Point(240, 52)
        Me.dgvNameList.Name = "dgvNameList"
        Me.dgvNameList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvNameList.RowTemplate.Height = 21
        Me.dgvNameList.Size = New System.Drawing.Size(400, 580)
        Me.dgvNameList.TabIndex = 2
        '
        'btnMasterSave
        '
        Me.btnMasterSave.Enabled = False
        Me.btnMasterSave.Location = New System.Drawing.Point(540, 642)
        Me.btnMasterSave.Name = "btnMasterSave"
        Me.btnMasterSave.Size = New System.Drawing.Size(100, 30)
        Me.btnMasterSave.TabIndex = 3
        Me.btnMasterSave.Text = "保存"
        Me.ToolTip.SetToolTip(Me.btnMasterSave, "編集した名称を保存します。")
        Me.btnMasterSave.UseVisualStyleBackColor = True
        '
        'btnSelectOccupation
        '
        Me.btnSelectOccupation.Location = New System.Drawing.Point(20, 28)
        Me.btnSelectOccupation.Name = "btnSelectOccupation"
        Me.btnSelectOccupation.Size = New System.Drawing.Size(160, 30)
        Me.btnSelectOccupation.TabIndex = 0
        Me.btnSelectOccupation.Text = "職業"
        Me.ToolTip.SetToolTip(Me.btnSelectOccupation, "顧客の職業の一覧を編集します。")
        Me.btnSelectOccupation.UseVisualStyleBackColor = True
        '
        'btnSelectMedia
        '
        Me.btnSelectMedia.Location = New System.Drawing.Point(20, 66)
        Me.btnSelectMedia.Name = "btnSelectMedia"
        Me.btnSelectMedia.Size = New System.Drawing.Size(160, 30)
        Me.btnSelectMedia.TabIndex = 1
        Me.btnSelectMedia.Text = "媒体"
        Me.ToolTip.SetToolTip(Me.btnSelectMedia, "認知媒体の一覧を編集します。")
        Me.btnSelectMedia.UseVisualStyleBackColor = True
        '
        'btnSelectCondition
        '
        Me.btnSelectCondition.Location = New System.Drawing.Point(20, 104)
        Me.btnSelectCondition.Name = "btnSelectCondition"
        Me.btnSelectCondition.Size = New System.Drawing.Size(160, 30)
        Me.btnSelectCondition.TabIndex = 2
        Me.btnSelectCondition.Text = "状況/ランク"
        Me.ToolTip.SetToolTip(Me.btnSelectCondition, "顧客の状況/ランクの一覧を編集します。")
        Me.btnSelectCondition.UseVisualStyleBackColor = True
        '
        'btnSelectEnqueteItem
        '
        Me.btnSelectEnqueteItem.Location = New System.Drawing.Point(20, 142)
        Me.btnSelectEnqueteItem.Name = "btnSelectEnqueteItem"
        Me.btnSelectEnqueteItem.Size = New System.Drawing.Size(160, 30)
        Me.btnSelectEnqueteItem.TabIndex = 3
        Me.btnSelectEnqueteItem.Text = "アンケート項目"
        Me.ToolTip.SetToolTip(Me.btnSelectEnqueteItem, "アンケートの項目名を編集します。")
        Me.btnSelectEnqueteItem.UseVisualStyleBackColor = True
        '
        'btnSelectEnqueteDetail
        '
        Me.btnSelectEnqueteDetail.Location = New System.Drawing.Point(20, 180)
        Me.btnSelectEnqueteDetail.Name = "btnSelectEnqueteDetail"
        Me.btnSelectEnqueteDetail.Size = New System.Drawing.Size(160, 30)
        Me.btnSelectEnqueteDetail.TabIndex = 4
        Me.btnSelectEnqueteDetail.Text = "アンケート回答"
        Me.ToolTip.SetToolTip(Me.btnSelectEnqueteDetail, "アンケート項目ごとの回答の一覧を編集します。")
        Me.btnSelectEnqueteDetail.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl8 (part D controls)
        '
        Me.UltraTabPageControl8.Controls.Add(Me.btnDataBackup)
        Me.UltraTabPageControl8.Controls.Add(Me.btnDataRestore)
        Me.UltraTabPageControl8.Controls.Add(Me.btnDataImport)
        Me.UltraTabPageControl8.Controls.Add(Me.btnCustomerDel)
        Me.UltraTabPageControl8.Controls.Add(Me.btnZipCodeUpdate)
        Me.UltraTabPageControl8.Controls.Add(Me.cmdHelp)
        Me.UltraTabPageControl8.Controls.Add(Me.btnForum)
        '
        'btnDataBackup
        '
        Me.btnDataBackup.Location = New System.Drawing.Point(20, 24)
        Me.btnDataBackup.Name = "btnDataBackup"
        Me.btnDataBackup.Size = New System.Drawing.Size(360, 44)
        Me.btnDataBackup.TabIndex = 0
        Me.btnDataBackup.Text = "データバックアップ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "データをzipファイルに保存します"
        Me.ToolTip.SetToolTip(Me.btnDataBackup, "データをzipファイルに保存します。")
        Me.btnDataBackup.UseVisualStyleBackColor = True
        '
        'btnDataRestore
        '
        Me.btnDataRestore.Location = New System.Drawing.Point(20, 78)
        Me.btnDataRestore.Name = "btnDataRestore"
        Me.btnDataRestore.Size = New System.Drawing.Size(360, 44)
        Me.btnDataRestore.TabIndex = 1
        Me.btnDataRestore.Text = "データリストア" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "バックアップしたzipファイルからデータを復元します"
        Me.ToolTip.SetToolTip(Me.btnDataRestore, "バックアップしたzipファイルからデータを復元します。")
        Me.btnDataRestore.UseVisualStyleBackColor = True
        '
        'btnDataImport
        '
        Me.btnDataImport.Location = New System.Drawing.Point(20, 132)
        Me.btnDataImport.Name = "btnDataImport"
        Me.btnDataImport.Size = New System.Drawing.Size(360, 44)
        Me.btnDataImport.TabIndex = 2
        Me.btnDataImport.Text = "データインポート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CSVファイルから顧客データを取り込みます"
        Me.ToolTip.SetToolTip(Me.btnDataImport, "CSVファイルから顧客データを取り込みます。")
        Me.btnDataImport.UseVisualStyleBackColor = True
        '
        'btnCustomerDel
        '
        Me.btnCustomerDel.Location = New System.Drawing.Point(20, 186)
        Me.btnCustomerDel.Name = "btnCustomerDel"
        Me.btnCustomerDel.Size = New System.Drawing.Size(360, 44)
        Me.btnCustomerDel.TabIndex = 3
        Me.btnCustomerDel.Text = "顧客データ削除" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "選択した顧客のデータを削除します"
        Me.ToolTip.SetToolTip(Me.btnCustomerDel, "選択した顧客のデータを削除します。")
        Me.btnCustomerDel.UseVisualStyleBackColor = True
        '
        'btnZipCodeUpdate
        '
        Me.btnZipCodeUpdate.Location = New System.Drawing.Point(20, 240)
        Me.btnZipCodeUpdate.Name = "btnZipCodeUpdate"
        Me.btnZipCodeUpdate.Size = New System.Drawing.Size(360, 44)
        Me.btnZipCodeUpdate.TabIndex = 4
        Me.btnZipCodeUpdate.Text = "郵便番号データ更新" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "郵便番号全国一括データ(KEN_ALL.CSV)で更新します"
        Me.ToolTip.SetToolTip(Me.btnZipCodeUpdate, "郵便番号全国一括データ(KEN_ALL.CSV)で更新します。")
        Me.btnZipCodeUpdate.UseVisualStyleBackColor = True
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(20, 318)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(360, 44)
        Me.cmdHelp.TabIndex = 5
        Me.cmdHelp.Text = "ヘルプ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ヘルプを表示します"
        Me.ToolTip.SetToolTip(Me.cmdHelp, "ヘルプを表示します。")
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'btnForum
        '
        Me.btnForum.Location = New System.Drawing.Point(20, 372)
        Me.btnForum.Name = "btnForum"
        Me.btnForum.Size = New System.Drawing.Size(360, 44)
        Me.btnForum.TabIndex = 6
        Me.btnForum.Text = "フォーラム" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "サポートフォーラムのページを開きます"
        Me.ToolTip.SetToolTip(Me.btnForum, "サポートフォーラムのページを開きます。")
        Me.btnForum.UseVisualStyleBackColor = True
        '
        'DockableWindow1 (part D controls)
        '
        Me.DockableWindow1.Controls.Add(Me.pnlMember_Search)
        '
        'pnlMember_Search
        '
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_A)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Ka)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Sa)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Ta)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Na)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Ha)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Ma)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Ya)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Ra)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_Wa)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_VA)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_VI)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_VU)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_VE)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_V)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_VAll)
        Me.pnlMember_Search.Controls.Add(Me.btnMemberSearch_All)
        Me.pnlMember_Search.Controls.Add(Me.dgvMemberSearch)
        Me.pnlMember_Search.Controls.Add(Me.btnDockClose)
        Me.pnlMember_Search.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMember_Search.Location = New System.Drawing.Point(0, 0)
        Me.pnlMember_Search.Name = "pnlMember_Search"
        Me.pnlMember_Search.Size = New System.Drawing.Size(300, 720)
        Me.pnlMember_Search.TabIndex = 0
        '
        'btnMemberSearch_A
        '
        Me.btnMemberSearch_A.Location = New System.Drawing.Point(6, 8)
        Me.btnMemberSearch_A.Name = "btnMemberSearch_A"
        Me.btnMemberSearch_A.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_A.TabIndex = 0
        Me.btnMemberSearch_A.Text = "あ"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_A, "あ行の顧客を検索します。")
        Me.btnMemberSearch_A.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Ka
        '
        Me.btnMemberSearch_Ka.Location = New System.Drawing.Point(35, 8)
        Me.btnMemberSearch_Ka.Name = "btnMemberSearch_Ka"
        Me.btnMemberSearch_Ka.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Ka.TabIndex = 1
        Me.btnMemberSearch_Ka.Text = "か"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Ka, "か行の顧客を検索します。")
        Me.btnMemberSearch_Ka.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Sa
        '
        Me.btnMemberSearch_Sa.Location = New System.Drawing.Point(64, 8)
        Me.btnMemberSearch_Sa.Name = "btnMemberSearch_Sa"
        Me.btnMemberSearch_Sa.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Sa.TabIndex = 2
        Me.btnMemberSearch_Sa.Text = "さ"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Sa, "さ行の顧客を検索します。")
        Me.btnMemberSearch_Sa.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Ta
        '
        Me.btnMemberSearch_Ta.Location = New System.Drawing.Point(93, 8)
        Me.btnMemberSearch_Ta.Name = "btnMemberSearch_Ta"
        Me.btnMemberSearch_Ta.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Ta.TabIndex = 3
        Me.btnMemberSearch_Ta.Text = "た"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Ta, "た行の顧客を検索します。")
        Me.btnMemberSearch_Ta.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Na
        '
        Me.btnMemberSearch_Na.Location = New System.Drawing.Point(122, 8)
        Me.btnMemberSearch_Na.Name = "btnMemberSearch_Na"
        Me.btnMemberSearch_Na.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Na.TabIndex = 4
        Me.btnMemberSearch_Na.Text = "な"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Na, "な行の顧客を検索します。")
        Me.btnMemberSearch_Na.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Ha
        '
        Me.btnMemberSearch_Ha.Location = New System.Drawing.Point(151, 8)
        Me.btnMemberSearch_Ha.Name = "btnMemberSearch_Ha"
        Me.btnMemberSearch_Ha.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Ha.TabIndex = 5
        Me.btnMemberSearch_Ha.Text = "は"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Ha, "は行の顧客を検索します。")
        Me.btnMemberSearch_Ha.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Ma
        '
        Me.btnMemberSearch_Ma.Location = New System.Drawing.Point(180, 8)
        Me.btnMemberSearch_Ma.Name = "btnMemberSearch_Ma"
        Me.btnMemberSearch_Ma.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Ma.TabIndex = 6
        Me.btnMemberSearch_Ma.Text = "ま"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Ma, "ま行の顧客を検索します。")
        Me.btnMemberSearch_Ma.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Ya
        '
        Me.btnMemberSearch_Ya.Location = New System.Drawing.Point(209, 8)
        Me.btnMemberSearch_Ya.Name = "btnMemberSearch_Ya"
        Me.btnMemberSearch_Ya.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Ya.TabIndex = 7
        Me.btnMemberSearch_Ya.Text = "や"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Ya, "や行の顧客を検索します。")
        Me.btnMemberSearch_Ya.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Ra
        '
        Me.btnMemberSearch_Ra.Location = New System.Drawing.Point(238, 8)
        Me.btnMemberSearch_Ra.Name = "btnMemberSearch_Ra"
        Me.btnMemberSearch_Ra.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Ra.TabIndex = 8
        Me.btnMemberSearch_Ra.Text = "ら"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Ra, "ら行の顧客を検索します。")
        Me.btnMemberSearch_Ra.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_Wa
        '
        Me.btnMemberSearch_Wa.Location = New System.Drawing.Point(267, 8)
        Me.btnMemberSearch_Wa.Name = "btnMemberSearch_Wa"
        Me.btnMemberSearch_Wa.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_Wa.TabIndex = 9
        Me.btnMemberSearch_Wa.Text = "わ"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_Wa, "わ行の顧客を検索します。")
        Me.btnMemberSearch_Wa.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_VA
        '
        Me.btnMemberSearch_VA.Enabled = False
        Me.btnMemberSearch_VA.Location = New System.Drawing.Point(6, 40)
        Me.btnMemberSearch_VA.Name = "btnMemberSearch_VA"
        Me.btnMemberSearch_VA.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_VA.TabIndex = 10
        Me.btnMemberSearch_VA.Text = "あ"
        Me.btnMemberSearch_VA.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_VI
        '
        Me.btnMemberSearch_VI.Enabled = False
        Me.btnMemberSearch_VI.Location = New System.Drawing.Point(35, 40)
        Me.btnMemberSearch_VI.Name = "btnMemberSearch_VI"
        Me.btnMemberSearch_VI.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_VI.TabIndex = 11
        Me.btnMemberSearch_VI.Text = "い"
        Me.btnMemberSearch_VI.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_VU
        '
        Me.btnMemberSearch_VU.Enabled = False
        Me.btnMemberSearch_VU.Location = New System.Drawing.Point(64, 40)
        Me.btnMemberSearch_VU.Name = "btnMemberSearch_VU"
        Me.btnMemberSearch_VU.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_VU.TabIndex = 12
        Me.btnMemberSearch_VU.Text = "う"
        Me.btnMemberSearch_VU.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_VE
        '
        Me.btnMemberSearch_VE.Enabled = False
        Me.btnMemberSearch_VE.Location = New System.Drawing.Point(93, 40)
        Me.btnMemberSearch_VE.Name = "btnMemberSearch_VE"
        Me.btnMemberSearch_VE.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_VE.TabIndex = 13
        Me.btnMemberSearch_VE.Text = "え"
        Me.btnMemberSearch_VE.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_V
        '
        Me.btnMemberSearch_V.Enabled = False
        Me.btnMemberSearch_V.Location = New System.Drawing.Point(122, 40)
        Me.btnMemberSearch_V.Name = "btnMemberSearch_V"
        Me.btnMemberSearch_V.Size = New System.Drawing.Size(27, 27)
        Me.btnMemberSearch_V.TabIndex = 14
        Me.btnMemberSearch_V.Text = "お"
        Me.btnMemberSearch_V.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_VAll
        '
        Me.btnMemberSearch_VAll.Enabled = False
        Me.btnMemberSearch_VAll.Location = New System.Drawing.Point(151, 40)
        Me.btnMemberSearch_VAll.Name = "btnMemberSearch_VAll"
        Me.btnMemberSearch_VAll.Size = New System.Drawing.Size(60, 27)
        Me.btnMemberSearch_VAll.TabIndex = 15
        Me.btnMemberSearch_VAll.Text = "行全て"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_VAll, "選択した行の顧客をすべて表示します。")
        Me.btnMemberSearch_VAll.UseVisualStyleBackColor = True
        '
        'btnMemberSearch_All
        '
        Me.btnMemberSearch_All.Location = New System.Drawing.Point(215, 40)
        Me.btnMemberSearch_All.Name = "btnMemberSearch_All"
        Me.btnMemberSearch_All.Size = New System.Drawing.Size(76, 27)
        Me.btnMemberSearch_All.TabIndex = 16
        Me.btnMemberSearch_All.Text = "全て"
        Me.ToolTip.SetToolTip(Me.btnMemberSearch_All, "登録されている全顧客を表示します。")
        Me.btnMemberSearch_All.UseVisualStyleBackColor = True
        '
        'dgvMemberSearch
        '
        Me.dgvMemberSearch.AllowUserToAddRows = False
        Me.dgvMemberSearch.AllowUserToDeleteRows = False
        Me.dgvMemberSearch.AllowUserToResizeRows = False
        Me.dgvMemberSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMemberSearch.BackgroundColor = System.Drawing.Color.White
        Me.dgvMemberSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvMemberSearch.Location = New System.Drawing.Point(6, 74)
        Me.dgvMemberSearch.MultiSelect = False
        Me.dgvMemberSearch.Name = "dgvMemberSearch"
        Me.dgvMemberSearch.ReadOnly = True
        Me.dgvMemberSearch.RowHeadersVisible = False
        Me.dgvMemberSearch.RowTemplate.Height = 21
        Me.dgvMemberSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMemberSearch.Size = New System.Drawing.Size(288, 600)
        Me.dgvMemberSearch.TabIndex = 17
        Me.ToolTip.SetToolTip(Me.dgvMemberSearch, "ダブルクリックで顧客を表示します。")
        '
        'btnDockClose
        '
        Me.btnDockClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDockClose.Location = New System.Drawing.Point(214, 684)
        Me.btnDockClose.Name = "btnDockClose"
        Me.btnDockClose.Size = New System.Drawing.Size(80, 28)
        Me.btnDockClose.TabIndex = 18
        Me.btnDockClose.Text = "閉じる"
        Me.btnDockClose.UseVisualStyleBackColor = True
        '
        'DockableWindow2 (part D controls)
        '
        Me.DockableWindow2.Controls.Add(Me.Label1)
        Me.DockableWindow2.Controls.Add(Me.txtTelSearch)
        Me.DockableWindow2.Controls.Add(Me.dgvTelSearch)
        Me.DockableWindow2.Controls.Add(Me.btnDockClose2)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "電話番号"
        '
        'txtTelSearch
        '
        Me.txtTelSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelSearch.ContextMenuStrip = Me.cnsCopyPaste
        Me.txtTelSearch.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTelSearch.Location = New System.Drawing.Point(60, 10)
        Me.txtTelSearch.Name = "txtTelSearch"
        Me.txtTelSearch.Size = New System.Drawing.Size(234, 19)
        Me.txtTelSearch.TabIndex = 1
        Me.ToolTip.SetToolTip(Me.txtTelSearch, "電話番号の一部を入力すると、自宅・携帯・勤務先の電話番号から検索します。")
        '
        'dgvTelSearch
        '
        Me.dgvTelSearch.AllowUserToAddRows = False
        Me.dgvTelSearch.AllowUserToDeleteRows = False
        Me.dgvTelSearch.AllowUserToResizeRows = False
        Me.dgvTelSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvTelSearch.BackgroundColor = System.Drawing.Color.White
        Me.dgvTelSearch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvTelSearch.Location = New System.Drawing.Point(6, 38)
        Me.dgvTelSearch.MultiSelect = False
        Me.dgvTelSearch.Name = "dgvTelSearch"
        Me.dgvTelSearch.ReadOnly = True
        Me.dgvTelSearch.RowHeadersVisible = False
        Me.dgvTelSearch.RowTemplate.Height = 21
        Me.dgvTelSearch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTelSearch.Size = New System.Drawing.Size(288, 636)
        Me.dgvTelSearch.TabIndex = 2
        Me.ToolTip.SetToolTip(Me.dgvTelSearch, "ダブルクリックまたはEnterキーで顧客を表示します。")
        '
        'btnDockClose2
        '
        Me.btnDockClose2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDockClose2.Location = New System.Drawing.Point(214, 684)
        Me.btnDockClose2.Name = "btnDockClose2"
        Me.btnDockClose2.Size = New System.Drawing.Size(80, 28)
        Me.btnDockClose2.TabIndex = 3
        Me.btnDockClose2.Text = "閉じる"
        Me.btnDockClose2.UseVisualStyleBackColor = True
        '
        '_frmMainUnpinnedTabAreaLeft
        '
        Me._frmMainUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMainUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 0)
        Me._frmMainUnpinnedTabAreaLeft.Name = "_frmMainUnpinnedTabAreaLeft"
        Me._frmMainUnpinnedTabAreaLeft.Owner = Me.udmMember_Search
        Me._frmMainUnpinnedTabAreaLeft.Panes.Add(Me.DockableWindow1)
        Me._frmMainUnpinnedTabAreaLeft.Panes.Add(Me.DockableWindow2)
        Me._frmMainUnpinnedTabAreaLeft.Size = New System.Drawing.Size(22, 720)
        Me._frmMainUnpinnedTabAreaLeft.TabIndex = 1
        '
        '_frmMainUnpinnedTabAreaRight
        '
        Me._frmMainUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMainUnpinnedTabAreaRight.Location = New System.Drawing.Point(1000, 0)
        Me._frmMainUnpinnedTabAreaRight.Name = "_frmMainUnpinnedTabAreaRight"
        Me._frmMainUnpinnedTabAreaRight.Owner = Me.udmMember_Search
        Me._frmMainUnpinnedTabAreaRight.Size = New System.Drawing.Size(0, 720)
        Me._frmMainUnpinnedTabAreaRight.TabIndex = 2
        '
        '_frmMainUnpinnedTabAreaTop
        '
        Me._frmMainUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMainUnpinnedTabAreaTop.Location = New System.Drawing.Point(22, 0)
        Me._frmMainUnpinnedTabAreaTop.Name = "_frmMainUnpinnedTabAreaTop"
        Me._frmMainUnpinnedTabAreaTop.Owner = Me.udmMember_Search
        Me._frmMainUnpinnedTabAreaTop.Size = New System.Drawing.Size(978, 0)
        Me._frmMainUnpinnedTabAreaTop.TabIndex = 3
        '
        '_frmMainUnpinnedTabAreaBottom
        '
        Me._frmMainUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMainUnpinnedTabAreaBottom.Location = New System.Drawing.Point(22, 720)
        Me._frmMainUnpinnedTabAreaBottom.Name = "_frmMainUnpinnedTabAreaBottom"
        Me._frmMainUnpinnedTabAreaBottom.Owner = Me.udmMember_Search
        Me._frmMainUnpinnedTabAreaBottom.Size = New System.Drawing.Size(978, 0)
        Me._frmMainUnpinnedTabAreaBottom.TabIndex = 4
        '
        '_frmMainAutoHideControl
        '
        Me._frmMainAutoHideControl.Controls.Add(Me.DockableWindow1)
        Me._frmMainAutoHideControl.Controls.Add(Me.DockableWindow2)
        Me._frmMainAutoHideControl.Location = New System.Drawing.Point(22, 0)
        Me._frmMainAutoHideControl.Name = "_frmMainAutoHideControl"
        Me._frmMainAutoHideControl.Owner = Me.udmMember_Search
        Me._frmMainAutoHideControl.Size = New System.Drawing.Size(300, 720)
        Me._frmMainAutoHideControl.TabIndex = 5
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Size = New System.Drawing.Size(300, 720)
        Me.DockableWindow1.TabIndex = 0
        Me.DockableWindow1.Text = "会員検索"
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Size = New System.Drawing.Size(300, 720)
        Me.DockableWindow2.TabIndex = 1
        Me.DockableWindow2.Text = "電話番号検索"
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 0)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Size = New System.Drawing.Size(0, 0)
        Me.WindowDockingArea1.TabIndex = 6
        Me.WindowDockingArea1.Visible = False
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow3)
        Me.WindowDockingArea2.Location = New System.Drawing.Point(0, 0)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Size = New System.Drawing.Size(0, 0)
        Me.WindowDockingArea2.TabIndex = 7
        Me.WindowDockingArea2.Visible = False
        '
        'DockableWindow3
        '
        Me.DockableWindow3.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow3.Name = "DockableWindow3"
        Me.DockableWindow3.Size = New System.Drawing.Size(0, 0)
        Me.DockableWindow3.TabIndex = 0
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(0, 0)
        Me.UltraTabSharedControlsPage1.TabIndex = 8
        Me.UltraTabSharedControlsPage1.Visible = False
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Text = "使用者情報"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Text = "基本情報"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Text = "拡張情報"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Text = "履歴"
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Text = "データ抽出"
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Text = "名称設定"
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Text = "メンテナンス"
        '
        'utcRhythmSales
        '
        Me.utcRhythmSales.Controls.Add(Me.UltraTabPageControl1)
        Me.utcRhythmSales.Controls.Add(Me.UltraTabPageControl2)
        Me.utcRhythmSales.Controls.Add(Me.UltraTabPageControl3)
        Me.utcRhythmSales.Controls.Add(Me.UltraTabPageControl4)
        Me.utcRhythmSales.Controls.Add(Me.UltraTabPageControl5)
        Me.utcRhythmSales.Controls.Add(Me.UltraTabPageControl7)
        Me.utcRhythmSales.Controls.Add(Me.UltraTabPageControl8)
        Me.utcRhythmSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.utcRhythmSales.Location = New System.Drawing.Point(22, 0)
        Me.utcRhythmSales.Name = "utcRhythmSales"
        Me.utcRhythmSales.SelectedIndex = 1
        Me.utcRhythmSales.Size = New System.Drawing.Size(978, 720)
        Me.utcRhythmSales.TabIndex = 0
        '
        'cnsCopyPaste
        '
        Me.cnsCopyPaste.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmCut, Me.tsmCopy, Me.tsmPaste, Me.ToolStripSeparator1, Me.tsmAllSelect})
        Me.cnsCopyPaste.Name = "cnsCopyPaste"
        Me.cnsCopyPaste.Size = New System.Drawing.Size(153, 98)
        '
        'tsmCut
        '
        Me.tsmCut.Name = "tsmCut"
        Me.tsmCut.Size = New System.Drawing.Size(152, 22)
        Me.tsmCut.Text = "切り取り(&T)"
        '
        'tsmCopy
        '
        Me.tsmCopy.Name = "tsmCopy"
        Me.tsmCopy.Size = New System.Drawing.Size(152, 22)
        Me.tsmCopy.Text = "コピー(&C)"
        '
        'tsmPaste
        '
        Me.tsmPaste.Name = "tsmPaste"
        Me.tsmPaste.Size = New System.Drawing.Size(152, 22)
        Me.tsmPaste.Text = "貼り付け(&P)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'tsmAllSelect
        '
        Me.tsmAllSelect.Name = "tsmAllSelect"
        Me.tsmAllSelect.Size = New System.Drawing.Size(152, 22)
        Me.tsmAllSelect.Text = "すべて選択(&A)"
        '
        'cnsMemberNote
        '
        Me.cnsMemberNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cnsMemberNoteModify, Me.cnsMemberNoteMail})
        Me.cnsMemberNote.Name = "cnsMemberNote"
        Me.cnsMemberNote.Size = New System.Drawing.Size(153, 48)
        '
        'cnsMemberNoteModify
        '
        Me.cnsMemberNoteModify.Name = "cnsMemberNoteModify"
        Me.cnsMemberNoteModify.Size = New System.Drawing.Size(152, 22)
        Me.cnsMemberNoteModify.Text = "メモを編集する"
        '
        'cnsMemberNoteMail
        '
        Me.cnsMemberNoteMail.Name = "cnsMemberNoteMail"
        Me.cnsMemberNoteMail.Size = New System.Drawing.Size(152, 22)
        Me.cnsMemberNoteMail.Text = "メモをメールで送る"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ofDlg
        '
        Me.ofDlg.FileName = ""
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me._frmMainAutoHideControl)
        Me.Controls.Add(Me.utcRhythmSales)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaRight)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RhythmDB"
        CType(Me.dgvNameList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvMemberSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTelSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbNameSettings.ResumeLayout(False)
        CType(Me.ugbNameSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox5.ResumeLayout(False)
        Me.UltraGroupBox5.PerformLayout()
        CType(Me.UltraGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox4.ResumeLayout(False)
        Me.UltraGroupBox4.PerformLayout()
        CType(Me.UltraGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox3.ResumeLayout(False)
        Me.UltraGroupBox3.PerformLayout()
        CType(Me.UltraGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMember_Search.ResumeLayout(False)
        Me.pnlMember_Search.PerformLayout()
        Me.ugbOutPutData.ResumeLayout(False)
        Me.ugbOutPutData.PerformLayout()
        CType(Me.ugbOutPutData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbOutputCondition.ResumeLayout(False)
        Me.ugbOutputCondition.PerformLayout()
        CType(Me.ugbOutputCondition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox7.ResumeLayout(False)
        CType(Me.pctMemoFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox8.ResumeLayout(False)
        Me.UltraGroupBox8.PerformLayout()
        CType(Me.UltraGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox9.ResumeLayout(False)
        CType(Me.dgvMemberNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugrMemberNote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrMemberNote.ResumeLayout(False)
        CType(Me.umvmRecordCalender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugrRecordCalender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrRecordCalender.ResumeLayout(False)
        CType(Me.ugbMemberInfo4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMemberInfo4.ResumeLayout(False)
        Me.ugbMemberInfo4.PerformLayout()
        CType(Me.UltraGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox6.ResumeLayout(False)
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ugbPhotoInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbPhotoInfo.ResumeLayout(False)
        Me.ugbPhotoInfo.PerformLayout()
        CType(Me.ugrMemberLabelPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrMemberLabelPrint.ResumeLayout(False)
        Me.ugrMemberLabelPrint.PerformLayout()
        CType(Me.ugrMemberMedia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrMemberMedia.ResumeLayout(False)
        Me.ugrMemberMedia.PerformLayout()
        CType(Me.ugrMemberUnquete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugrMemberUnquete.ResumeLayout(False)
        Me.ugrMemberUnquete.PerformLayout()
        CType(Me.ugbAnniversary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbAnniversary.ResumeLayout(False)
        Me.ugbAnniversary.PerformLayout()
        CType(Me.ugbMemberInfo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMemberInfo2.ResumeLayout(False)
        Me.ugbMemberInfo2.PerformLayout()
        Me.UltraGroupBox10.ResumeLayout(False)
        CType(Me.UltraGroupBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMemberOfficeInfo.ResumeLayout(False)
        Me.ugbMemberOfficeInfo.PerformLayout()
        CType(Me.ugbMemberOfficeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox2.ResumeLayout(False)
        Me.UltraGroupBox2.PerformLayout()
        CType(Me.UltraGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraGroupBox1.ResumeLayout(False)
        Me.UltraGroupBox1.PerformLayout()
        CType(Me.UltraGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMemberAttribute.ResumeLayout(False)
        Me.ugbMemberAttribute.PerformLayout()
        CType(Me.ugbMemberAttribute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ugbMemberInfo1.ResumeLayout(False)
        Me.ugbMemberInfo1.PerformLayout()
        CType(Me.ugbMemberInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cnsMemberNote.ResumeLayout(False)
        Me.cnsCopyPaste.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.DockableWindow2.PerformLayout()
        Me.DockableWindow1.ResumeLayout(False)
        Me._frmMainAutoHideControl.ResumeLayout(False)
        Me.utcRhythmSales.ResumeLayout(False)
        CType(Me.utcRhythmSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udmMember_Search, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
