' Startup and setup code for the main form. frmMain_Load first prepares the grids, the calendar
' context menu and the adapter events. It then hooks every customer input control to two shared
' change handlers and groups the numbered anniversary and search controls into arrays. Next it
' fills the combo boxes from fixed lists and from NameSetting rows, and finally closes the splash
' form. Authentication makes sure the Control table has Password, SecQuestion and SecAnswer rows,
' lets the Authentication class run the prompt, and blanks all three values when that prompt
' reports a password deletion. SetGridScrollbar keeps one named grid column sized so the visible
' columns exactly fill the grid as its vertical scrollbar appears or disappears.
Option Strict Off
Option Explicit On

Imports ObdeVia.Rhythm.Shared
Imports ObdeVia.Rhythm.Shared.EnumDef
Imports ObdeVia.RhythmDB.MemberDataSetTableAdapters
Imports ObdeVia.RhythmDB.RhythmDBDataSetTableAdapters
Imports ObdeVia.RhythmDB.ComboList
Imports ObdeVia.RhythmDB.Utility
Imports System.Data.OleDb

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Form event handler"

	''' <summary>
	''' Runs the whole form setup in a fixed order, so that each step finds the controls, handlers
	''' and lists that earlier steps prepared.
	''' </summary>
	Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' Runs before the name list grid's scrollbar is hooked and before dgvNameList_Init binds
		' that grid to the browse state.
		InitGrid3()

		'# 2009.01.26 Add START
		With Me.dgvNameList
			' Columns and rows cannot be resized by the user, so column widths change only through
			' SetGridScrollbar when the scrollbar toggles.
			.AllowUserToResizeColumns = False
			.RowHeadersVisible = False
			.AllowUserToResizeRows = False

			Dim ctl As Control
			' The grid's built-in vertical scrollbar is one of its child controls; finding it here
			' lets its VisibleChanged event drive the width of the NameStr column.
			For Each ctl In .Controls
				If ctl.GetType Is GetType(VScrollBar) Then
					Dim vsb As VScrollBar = CType(ctl, VScrollBar)
					' Added once per load; adding it again would call the resize twice for each
					' visibility change.
					AddHandler vsb.VisibleChanged, AddressOf vsbGridNameList_VisibleChanged
				End If
			Next
		End With
		'# 2009.01.26 Add E N D

		m_cms = New ContextMenuStrip(Me.components)
		' The menu holds a single item and becomes the calendar control's context menu;
		' cmsSalesCalendar_Opening is called each time the menu opens.
		m_cms.Items.Add("新規メモを追加する")
		Me.umvmRecordCalender.ContextMenuStrip = m_cms
		AddHandler m_cms.Opening, AddressOf cmsSalesCalendar_Opening

		' Subscribes to the underlying data adapter of m_adpCustomer, so
		' CustomerAdapter_RowUpdated is called for each customer row that the adapter writes.
		AddHandler Me.m_adpCustomer.Adapter.RowUpdated, AddressOf CustomerAdapter_RowUpdated

		' Must run before SetComboList and SetComboList_Master, so the SelectedIndexChanged events
		' raised while the lists are filled already reach the shared handlers. Those fills set
		' m_blnNoModifyEvent to True for their duration.
		SetHandle()
		SetControlGroup()
		' Fixed lists come first and the database-driven NameSetting lists second; both steps save
		' and restore m_blnNoModifyEvent around their work.
		SetComboList()
		SetComboList_Master()
		' These steps run after every combo is filled, so any selection they make can find its
		' items.
		DispSettings()
		InitializeMemberSearch()
		ClearCustomer()
		InitDataExtractTab()

		' The name list starts in the browse state.
		dgvNameList_Init(DispStatus.Browse)

		'# SplashForm close
		m_frmSplash.Close()
		' The splash form stays up until all setup is done, and is then closed and disposed so its
		' resources are freed.
		m_frmSplash.Dispose()

		' DoEvents lets pending paint messages run so the form is drawn at once instead of after
		' the next idle point.
		Me.Activate()
		Me.Show()
		System.Windows.Forms.Application.DoEvents()

	End Sub

#End Region

	''' <summary>
	''' Returns False only when the prompt is cancelled and True otherwise, including when the
	''' password is deleted. ds is reused for each keyword lookup and then for the full load, while
	''' ds2 collects copies of the three rows for a possible reset.
	''' </summary>
	Private Function Authentication() As Boolean
		Dim dba As ControlTableAdapter
		Dim ds As RhythmDBDataSet.ControlDataTable
		Dim strPW As String = ""
		Dim strSecQuestion As String = ""
		Dim strSecAnswer As String = ""
		Dim cd As Authentication
		Dim rc As Authentication.ResultAuth
		Dim ds2 As New RhythmDBDataSet.ControlDataTable
		Dim dr As RhythmDBDataSet.ControlRow
		Dim drx As DataRow
		Dim dr2 As RhythmDBDataSet.ControlRow

		ds = New RhythmDBDataSet.ControlDataTable
		ds2 = New RhythmDBDataSet.ControlDataTable

		dba = New ControlTableAdapter
		' Each of the three keywords is checked in turn. A missing row is added with only its
		' keyword set, so later lookups and the reset always have a row to work on.
		dba.FillByKeyword(ds, "Password")
		If ds.Rows.Count = 0 Then
			drx = ds.NewRow
			drx.Item("keyword") = "Password"
			ds.Rows.Add(drx)
		End If
		' Writes a newly added keyword row to the database before the next FillByKeyword reloads
		' ds. Otherwise the new row would exist only in memory.
		dba.Update(ds)
		dba.FillByKeyword(ds, "SecQuestion")
		If ds.Rows.Count = 0 Then
			drx = ds.NewRow
			drx.Item("keyword") = "SecQuestion"
			ds.Rows.Add(drx)
		End If
		dba.Update(ds)
		dba.FillByKeyword(ds, "SecAnswer")
		If ds.Rows.Count = 0 Then
			drx = ds.NewRow
			drx.Item("keyword") = "SecAnswer"
			ds.Rows.Add(drx)
		End If
		dba.Update(ds)
		' Loads every Control row so the loop can pick out the three keywords. Rows with other
		' keywords are ignored.
		dba.Fill(ds)
		For Each dr In ds.Rows
			Select Case dr("keyword")
				Case "Password"
					' A DBNull value becomes Nothing, so a row that was just created passes
					' Nothing to the Authentication constructor.
					If dr.Item("value") IsNot DBNull.Value Then
						strPW = dr.Item("value")
					Else
						strPW = Nothing
					End If
					' ImportRow copies the row together with its row state, so changing its value
					' later marks it Modified and dba.Update(ds2) writes it as an update, not an
					' insert.
					ds2.ImportRow(dr)
				Case "SecQuestion"
					If dr.Item("value") IsNot DBNull.Value Then
						strSecQuestion = dr.Item("value")
					Else
						strSecQuestion = Nothing
					End If
					ds2.ImportRow(dr)
				Case "SecAnswer"
					If dr.Item("value") IsNot DBNull.Value Then
						strSecAnswer = dr.Item("value")
					Else
						strSecAnswer = Nothing
					End If
					ds2.ImportRow(dr)
			End Select
		Next
		' PasswordAuth(True) shows the prompt and decides the outcome. This method only acts on
		' the Cancel and PasswordDelete results; any other result falls through and returns True.
		cd = New Authentication(strPW, strSecQuestion, strSecAnswer)
		rc = cd.PasswordAuth(True)
		If rc = ObdeVia.Rhythm.Shared.Authentication.ResultAuth.Cancel Then
			Return False
		ElseIf rc = ObdeVia.Rhythm.Shared.Authentication.ResultAuth.PasswordDelete Then
			' On deletion, Password, SecQuestion and SecAnswer are all set to an empty string, not
			' DBNull, and are saved together in one Update call.
			For Each dr2 In ds2.Rows
				dr2.Item("value") = ""
			Next
			dba.Update(ds2)
		End If
		Return True
	End Function

	''' <summary>
	''' Routes edits of every customer detail control to two shared handlers: TextChanged for text
	''' boxes and SelectedIndexChanged for combo boxes. A new customer field needs its own line
	''' here, or its edits will not reach those handlers.
	''' </summary>
	Private Sub SetHandle()
		AddHandler Me.txtMemberName1.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtMemberKana1.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtMemberNo1.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtZipCode.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtAddress2.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtAddress3.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtTel.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtFax.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtCellularPhone.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtPCMail.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtSubMail.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtOfficeName.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtOfficeZipCode.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtOfficeAddress2.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtOfficeAddress3.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtPost.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtPosition.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtOfficeTel.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtOfficeFax.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtURL.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtRemarks.TextChanged, AddressOf txtCustomer_TextChanged
		' Combo boxes report changes through SelectedIndexChanged, so selections made in code also
		' reach the handler.
		AddHandler Me.cboBirthday_Year.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboBirthday_Month.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboBirthday_Day.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboHoroscope.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboSex.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboBloodType.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAddress1.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboStatus1.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboOccupation.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboOfficeAddress1.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.txtlblAnniversary1.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtlblAnniversary2.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtlblAnniversary3.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtlblAnniversary4.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtlblAnniversary5.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtPhotoComment1.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtPhotoComment2.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.txtMediaDetails.TextChanged, AddressOf txtCustomer_TextChanged
		AddHandler Me.cboAnniversary_Year1.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Month1.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Day1.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Year2.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Month2.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Day2.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Year3.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Month3.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Day3.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Year4.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Month4.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Day4.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Year5.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Month5.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAnniversary_Day5.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboUnquete1.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboUnquete2.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboUnquete3.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboUnquete4.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboUnquete5.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboMedia.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged
		AddHandler Me.cboAddressLabel.SelectedIndexChanged, AddressOf cboCustomer_SelectedIndexChanged

	End Sub

	''' <summary>
	''' Collects the numbered controls into arrays so code can loop over them by index. Index 0
	''' holds control 1 up to index 4 for control 5, and m_btnMemberSearchV(4) holds the button with
	''' no vowel suffix.
	''' </summary>
	Private Sub SetControlGroup()
		m_ctlAnniversary_Year(0) = Me.cboAnniversary_Year1
		m_ctlAnniversary_Year(1) = Me.cboAnniversary_Year2
		m_ctlAnniversary_Year(2) = Me.cboAnniversary_Year3
		m_ctlAnniversary_Year(3) = Me.cboAnniversary_Year4
		m_ctlAnniversary_Year(4) = Me.cboAnniversary_Year5

		m_ctlAnniversary_Month(0) = Me.cboAnniversary_Month1
		m_ctlAnniversary_Month(1) = Me.cboAnniversary_Month2
		m_ctlAnniversary_Month(2) = Me.cboAnniversary_Month3
		m_ctlAnniversary_Month(3) = Me.cboAnniversary_Month4
		m_ctlAnniversary_Month(4) = Me.cboAnniversary_Month5

		m_ctlAnniversary_Day(0) = Me.cboAnniversary_Day1
		m_ctlAnniversary_Day(1) = Me.cboAnniversary_Day2
		m_ctlAnniversary_Day(2) = Me.cboAnniversary_Day3
		m_ctlAnniversary_Day(3) = Me.cboAnniversary_Day4
		m_ctlAnniversary_Day(4) = Me.cboAnniversary_Day5

		m_btnMemberSearchV(0) = Me.btnMemberSearch_VA
		m_btnMemberSearchV(1) = Me.btnMemberSearch_VI
		m_btnMemberSearchV(2) = Me.btnMemberSearch_VU
		m_btnMemberSearchV(3) = Me.btnMemberSearch_VE
		m_btnMemberSearchV(4) = Me.btnMemberSearch_V

	End Sub

	''' <summary>
	''' Fills the date, age, prefecture and lookup combos from the Get* list helpers. Record-entry
	''' combos use the True variant of each date list, while the search-condition combos use the
	''' False variant and start at index 0.
	''' </summary>
	Private Sub SetComboList()
		Dim m_abytAgeList As Array
		Dim m_aintDayList As Array, m_aintDayList_All As Array
		Dim m_aintMonthList As Array, m_aintMonthList_All As Array
		Dim m_aintYearList As Array, m_aintYearList_All As Array
		Dim m_astrPrefList As Array
		Dim blnState As Boolean

		' The current flag value is saved and restored at the end instead of reset to False, so a
		' caller that had already set it keeps its setting.
		blnState = m_blnNoModifyEvent
		m_blnNoModifyEvent = True
		' Each list is built once and shared by many combos. Items.AddRange adds the elements to
		' each combo's own item collection.
		m_aintYearList = GetBirthdayYearList(True)
		m_aintYearList_All = GetBirthdayYearList(False)
		m_aintMonthList = GetMonthList(True)
		m_aintMonthList_All = GetMonthList(False)
		m_aintDayList = GetDayList(True)
		m_aintDayList_All = GetDayList(False)
		m_abytAgeList = GetAgeList(False)
		m_astrPrefList = GetPrefList(True)

		'# Set each ComboBox
		Me.cboAddress1.Items.Clear()
		' The same prefecture list feeds the home, office and owner address combos, so their
		' choices stay identical.
		Me.cboAddress1.Items.AddRange(m_astrPrefList)

		Me.cboOfficeAddress1.Items.Clear()
		Me.cboOfficeAddress1.Items.AddRange(m_astrPrefList)

		Me.cboOwnerAddress1.Items.Clear()
		Me.cboOwnerAddress1.Items.AddRange(m_astrPrefList)

		Me.cboBirthday_Year.Items.Clear()
		Me.cboBirthday_Year.Items.AddRange(m_aintYearList)

		Me.cboBirthday_Month.Items.Clear()
		Me.cboBirthday_Month.Items.AddRange(m_aintMonthList)

		Me.cboBirthday_Day.Items.Clear()
		Me.cboBirthday_Day.Items.AddRange(m_aintDayList)

		Me.cboSex.Items.Clear()
		' Items are cleared before DataSource is set; each bound combo shows the Moji column and
		' returns Id as SelectedValue.
		Me.cboSex.DataSource = GetSexList(True)
		Me.cboSex.DisplayMember = "Moji"
		Me.cboSex.ValueMember = "Id"

		Me.cboBloodType.Items.Clear()
		Me.cboBloodType.DataSource = GetBloodTypeList(True)
		Me.cboBloodType.DisplayMember = "Moji"
		Me.cboBloodType.ValueMember = "Id"

		Me.cboHoroscope.Items.Clear()
		Me.cboHoroscope.DataSource = GetHoroscopeList(True)
		Me.cboHoroscope.DisplayMember = "Moji"
		Me.cboHoroscope.ValueMember = "Id"

		' The five anniversary rows use the same year, month and day lists as the birthday combos.
		Me.cboAnniversary_Year1.Items.Clear()
		Me.cboAnniversary_Year1.Items.AddRange(m_aintYearList)

		Me.cboAnniversary_Month1.Items.Clear()
		Me.cboAnniversary_Month1.Items.AddRange(m_aintMonthList)

		Me.cboAnniversary_Day1.Items.Clear()
		Me.cboAnniversary_Day1.Items.AddRange(m_aintDayList)

		Me.cboAnniversary_Year2.Items.Clear()
		Me.cboAnniversary_Year2.Items.AddRange(m_aintYearList)

		Me.cboAnniversary_Month2.Items.Clear()
		Me.cboAnniversary_Month2.Items.AddRange(m_aintMonthList)

		Me.cboAnniversary_Day2.Items.Clear()
		Me.cboAnniversary_Day2.Items.AddRange(m_aintDayList)

		Me.cboAnniversary_Year3.Items.Clear()
		Me.cboAnniversary_Year3.Items.AddRange(m_aintYearList)

		Me.cboAnniversary_Month3.Items.Clear()
		Me.cboAnniversary_Month3.Items.AddRange(m_aintMonthList)

		Me.cboAnniversary_Day3.Items.Clear()
		Me.cboAnniversary_Day3.Items.AddRange(m_aintDayList)

		Me.cboAnniversary_Year4.Items.Clear()
		Me.cboAnniversary_Year4.Items.AddRange(m_aintYearList)

		Me.cboAnniversary_Month4.Items.Clear()
		Me.cboAnniversary_Month4.Items.AddRange(m_aintMonthList)

		Me.cboAnniversary_Day4.Items.Clear()
		Me.cboAnniversary_Day4.Items.AddRange(m_aintDayList)

		Me.cboAnniversary_Year5.Items.Clear()
		Me.cboAnniversary_Year5.Items.AddRange(m_aintYearList)

		Me.cboAnniversary_Month5.Items.Clear()
		Me.cboAnniversary_Month5.Items.AddRange(m_aintMonthList)

		Me.cboAnniversary_Day5.Items.Clear()
		Me.cboAnniversary_Day5.Items.AddRange(m_aintDayList)

		Me.cboAddressLabel.Items.Clear()
		Me.cboAddressLabel.DataSource = GetSendToDiv(True)
		Me.cboAddressLabel.DisplayMember = "Moji"
		Me.cboAddressLabel.ValueMember = "Id"

		Me.cboOwnerBirthday_Year.Items.Clear()
		Me.cboOwnerBirthday_Year.Items.AddRange(m_aintYearList)

		Me.cboOwnerBirthday_Month.Items.Clear()
		Me.cboOwnerBirthday_Month.Items.AddRange(m_aintMonthList)

		Me.cboOwnerBirthday_Day.Items.Clear()
		Me.cboOwnerBirthday_Day.Items.AddRange(m_aintDayList)

		' Each search-condition range combo is reset to its first item, so a search starts from
		' the list's initial entry for both ends of the range.
		Me.cboCondBirthYearFrom.Items.Clear()
		Me.cboCondBirthYearFrom.Items.AddRange(m_aintYearList_All)
		cboCondBirthYearFrom.SelectedIndex = 0

		Me.cboCondBirthYearTo.Items.Clear()
		Me.cboCondBirthYearTo.Items.AddRange(m_aintYearList_All)
		cboCondBirthYearTo.SelectedIndex = 0

		Me.cboCondBirthMonthFrom.Items.Clear()
		Me.cboCondBirthMonthFrom.Items.AddRange(m_aintMonthList_All)
		cboCondBirthMonthFrom.SelectedIndex = 0

		Me.cboCondBirthMonthTo.Items.Clear()
		Me.cboCondBirthMonthTo.Items.AddRange(m_aintMonthList_All)
		cboCondBirthMonthTo.SelectedIndex = 0

		Me.cboCondBirthDayFrom.Items.Clear()
		Me.cboCondBirthDayFrom.Items.AddRange(m_aintDayList_All)
		cboCondBirthDayFrom.SelectedIndex = 0

		Me.cboCondBirthDayTo.Items.Clear()
		Me.cboCondBirthDayTo.Items.AddRange(m_aintDayList_All)
		cboCondBirthDayTo.SelectedIndex = 0

		Me.cboCondAgeFrom.Items.Clear()
		Me.cboCondAgeFrom.Items.AddRange(m_abytAgeList)
		cboCondAgeFrom.SelectedIndex = 0

		Me.cboCondAgeTo.Items.Clear()
		Me.cboCondAgeTo.Items.AddRange(m_abytAgeList)
		cboCondAgeTo.SelectedIndex = 0

		' Restores the flag saved at the start.
		m_blnNoModifyEvent = blnState
	End Sub

	''' <summary>
	''' Fills the NameSetting-driven combos and the questionnaire titles. Division 20 holds the
	''' titles for questions 1 to 5, and division 20+k holds the answer choices for question k. A
	''' title is replaced by "--" when either its title row or its answers are missing.
	''' </summary>
	Private Sub SetComboList_Master()

		Dim blnState As Boolean
		blnState = m_blnNoModifyEvent
		m_blnNoModifyEvent = True

		Dim dbaNameSetting As New RhythmDBDataSetTableAdapters.NameSettingTableAdapter
		Dim dtCatName As RhythmDBDataSet.NameSettingDataTable
		Dim dt As RhythmDBDataSet.NameSettingDataTable

		dt = New RhythmDBDataSet.NameSettingDataTable
		' Division 1 fills the occupation combo; divisions 2 and 3 below fill the media and status
		' combos.
		dbaNameSetting.FillByNameDiv(dt, 1)
		GetComboListFromDB(cboOccupation, dt, "NameStr", "NameID", True)

		dtCatName = New RhythmDBDataSet.NameSettingDataTable
		' The title table is loaded once and then read through five DataViews, one per question
		' number.
		dbaNameSetting.FillByNameDiv(dtCatName, 20)

		Dim dvNameCatName1 As New DataView
		dvNameCatName1.Table = dtCatName
		' For example, the filter NameID=1 selects the title row of question 1. An empty view
		' leaves the label as "--" and the combo unfilled.
		dvNameCatName1.RowFilter = "NameID=1"

		If dvNameCatName1.Count > 0 Then
			Me.lblTitle_Unquete1.Text = dvNameCatName1.Item(0).Item("NameStr")
			dt = New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dt, 21)
			' A title with no answer rows in division 21 still shows "--" and its combo is not
			' filled.
			If dt.Rows.Count > 0 Then
				GetComboListFromDB(cboUnquete1, dt, "NameStr", "NameID", True)
			Else
				Me.lblTitle_Unquete1.Text = "--"
			End If
		Else
			Me.lblTitle_Unquete1.Text = "--"
		End If

		Dim dvNameCatName2 As New DataView
		dvNameCatName2.Table = dtCatName
		dvNameCatName2.RowFilter = "NameID=2"

		If dvNameCatName2.Count > 0 Then
			Me.lblTitle_Unquete2.Text = dvNameCatName2.Item(0).Item("NameStr")
			dt = New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dt, 22)
			If dt.Rows.Count > 0 Then
				GetComboListFromDB(cboUnquete2, dt, "NameStr", "NameID", True)
			Else
				Me.lblTitle_Unquete2.Text = "--"
			End If
		Else
			Me.lblTitle_Unquete2.Text = "--"
		End If

		Dim dvNameCatName3 As New DataView
		dvNameCatName3.Table = dtCatName
		dvNameCatName3.RowFilter = "NameID=3"

		If dvNameCatName3.Count > 0 Then
			Me.lblTitle_Unquete3.Text = dvNameCatName3.Item(0).Item("NameStr")
			dt = New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dt, 23)
			GetComboListFromDB(cboUnquete3, dt, "NameStr", "NameID", True)
			If dt.Rows.Count > 0 Then
				GetComboListFromDB(cboUnquete3, dt, "NameStr", "NameID", True)
			Else
				Me.lblTitle_Unquete3.Text = "--"
			End If
		Else
			Me.lblTitle_Unquete3.Text = "--"
		End If

		Dim dvNameCatName4 As New DataView
		dvNameCatName4.Table = dtCatName
		dvNameCatName4.RowFilter = "NameID=4"

		If dvNameCatName4.Count > 0 Then
			Me.lblTitle_Unquete4.Text = dvNameCatName4.Item(0).Item("NameStr")
			dt = New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dt, 24)
			GetComboListFromDB(cboUnquete4, dt, "NameStr", "NameID", True)
			If dt.Rows.Count > 0 Then
				GetComboListFromDB(cboUnquete4, dt, "NameStr", "NameID", True)
			Else
				Me.lblTitle_Unquete4.Text = "--"
			End If
		Else
			Me.lblTitle_Unquete4.Text = "--"
		End If

		Dim dvNameCatName5 As New DataView
		dvNameCatName5.Table = dtCatName
		dvNameCatName5.RowFilter = "NameID=5"

		If dvNameCatName5.Count > 0 Then
			Me.lblTitle_Unquete5.Text = dvNameCatName5.Item(0).Item("NameStr")
			dt = New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dt, 25)
			GetComboListFromDB(cboUnquete5, dt, "NameStr", "NameID", True)
			If dt.Rows.Count > 0 Then
				GetComboListFromDB(cboUnquete5, dt, "NameStr", "NameID", True)
			Else
				Me.lblTitle_Unquete5.Text = "--"
			End If
		Else
			Me.lblTitle_Unquete5.Text = "--"
		End If

		dt = New RhythmDBDataSet.NameSettingDataTable
		dbaNameSetting.FillByNameDiv(dt, 2)
		GetComboListFromDB(cboMedia, dt, "NameStr", "NameID", True)

		dt = New RhythmDBDataSet.NameSettingDataTable
		dbaNameSetting.FillByNameDiv(dt, 3)
		GetComboListFromDB(cboStatus1, dt, "NameStr", "NameID", True)

		'- アンケ ON
		dt = New RhythmDBDataSet.NameSettingDataTable
		dbaNameSetting.FillByNameDiv(dt, 20)
		' Here titles are taken by row position in division 20 (row k-1 for question k), whereas
		' the labels above pick the title by NameID.
		chkCondEnquete1.Enabled = (dt.Count >= 1)
		If dt.Count >= 1 Then
			Me.chkCondEnquete1.Text = dt(0).Item("NameStr")
			Me.chkEnquete1.Text = dt(0).Item("NameStr")
			Dim dtNameCatName As New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dtNameCatName, 21)

			' The search checkbox starts enabled when a title row exists, and stays enabled only
			' if division 21 also has answer rows. The chkEnquete text is set either way.
			chkCondEnquete1.Enabled = (dtNameCatName.Count > 0)
		End If

		' Questions 2 to 5 follow the same pattern, each needing at least k title rows and rows in
		' division 20+k.
		chkCondEnquete2.Enabled = (dt.Count >= 2)
		If dt.Count >= 2 Then
			Me.chkCondEnquete2.Text = dt(1).Item("NameStr")
			Me.chkEnquete2.Text = dt(1).Item("NameStr")

			Dim dtNameCatName As New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dtNameCatName, 22)

			chkCondEnquete2.Enabled = (dtNameCatName.Count > 0)
		End If

		chkCondEnquete3.Enabled = (dt.Count >= 3)
		If dt.Count >= 3 Then
			Me.chkCondEnquete3.Text = dt(2).Item("NameStr")
			Me.chkEnquete3.Text = dt(2).Item("NameStr")

			Dim dtNameCatName As New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dtNameCatName, 23)

			chkCondEnquete3.Enabled = (dtNameCatName.Count > 0)
		End If

		chkCondEnquete4.Enabled = (dt.Count >= 4)
		If dt.Count >= 4 Then
			Me.chkCondEnquete4.Text = dt(3).Item("NameStr")
			Me.chkEnquete4.Text = dt(3).Item("NameStr")

			Dim dtNameCatName As New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dtNameCatName, 24)

			chkCondEnquete4.Enabled = (dtNameCatName.Count > 0)
		End If

		chkCondEnquete5.Enabled = (dt.Count >= 5)
		If dt.Count >= 5 Then
			Me.chkCondEnquete5.Text = dt(4).Item("NameStr")
			Me.chkEnquete5.Text = dt(4).Item("NameStr")

			Dim dtNameCatName As New RhythmDBDataSet.NameSettingDataTable
			dbaNameSetting.FillByNameDiv(dtNameCatName, 25)

			chkCondEnquete5.Enabled = (dtNameCatName.Count > 0)
		End If

		m_blnNoModifyEvent = blnState

	End Sub

	''' <summary>
	''' Resizes the NoteTitle column of whichever grid owns the scrollbar that raised the event.
	''' </summary>
	Private Sub vsbGridNote_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim crr_sender As VScrollBar
		crr_sender = CType(sender, VScrollBar)
		SetGridScrollbar(crr_sender, "NoteTitle")
	End Sub

	'# 2009.01.27 Add START
	Private Sub vsbGridNameList_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		' Hooked in frmMain_Load to the name list grid's own scrollbar, so NameStr absorbs the
		' width the scrollbar takes or frees.
		Dim crr_sender As VScrollBar
		crr_sender = CType(sender, VScrollBar)
		SetGridScrollbar(crr_sender, "NameStr")
	End Sub
	'# 2009.01.27 Add E N D

	Private Sub SetGridScrollbar(ByVal bar As VScrollBar, ByVal strColumnName As String)
		' Any exception, such as a scrollbar whose parent is not a DataGridView, is caught and the
		' column widths stay as they were.
		Try
			Dim dgv As DataGridView = DirectCast(bar.Parent, DataGridView)

			Dim intColumnWidth As Integer = 0
			Dim blnFlag As Boolean = False
			' The width count includes the row header when it is shown, because it takes display
			' width just like a column.
			If dgv.RowHeadersVisible Then
				intColumnWidth = dgv.RowHeadersWidth
			End If
			' Only visible columns count. blnFlag records whether the target column is among them,
			' so a hidden or missing target leaves every width unchanged.
			For Each column As DataGridViewColumn In dgv.Columns
				If column.Visible Then
					If column.Name = strColumnName Then
						blnFlag = True
					End If
					intColumnWidth += column.Width
				End If
			Next

			If blnFlag Then
				Dim intBorderSizeWidth As Integer = 0
				' The border allowance is twice the system border width plus one. The 3D border
				' size applies only to a Fixed3D grid when IsThemeActive returns False; every
				' other case uses the plain border size.
				If dgv.BorderStyle = BorderStyle.Fixed3D And Not IsThemeActive() Then
					intBorderSizeWidth = (SystemInformation.Border3DSize.Width * 2) + 1
				Else
					intBorderSizeWidth = (SystemInformation.BorderSize.Width * 2) + 1
				End If

				' VisibleChanged fires after the change, so bar.Visible gives the new state. A
				' scrollbar that just appeared narrows DisplayRectangle, and one that just
				' vanished widens it.
				If bar.Visible Then
					Dim intDGVDisplayWidth As Integer = dgv.DisplayRectangle.Width - intBorderSizeWidth
					If intDGVDisplayWidth < intColumnWidth Then
						With dgv.Columns(strColumnName)
							' Shrinks the column by the overflow. For example, a display width of
							' 500 minus a border of 3 gives 497; with columns totalling 510, the
							' target column loses 13.
							.Width = .Width - (intColumnWidth - intDGVDisplayWidth)
						End With
					End If
				Else
					' With the scrollbar gone, any spare width goes to the target column, so the
					' columns fill the grid exactly again.
					Dim intDGVDisplayWidth As Integer = dgv.DisplayRectangle.Width - intBorderSizeWidth
					If intDGVDisplayWidth > intColumnWidth Then
						With dgv.Columns(strColumnName)
							' For example, a display width of 497 with columns totalling 480 makes
							' the target column 17 wider.
							.Width = .Width + (intDGVDisplayWidth - intColumnWidth)
						End With
					End If
				End If
			End If
		Catch ex As Exception

		End Try
	End Sub
End Class
