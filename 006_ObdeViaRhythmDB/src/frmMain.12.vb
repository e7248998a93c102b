' Builds and runs a customer search from the extract panel and returns the matching rows as a
' DataTable, or Nothing when the input check fails or nothing matches. The SELECT text and a Jet
' PARAMETERS declaration are built side by side in two StringBuilders, one block for each ticked
' condition check box. Each block adds its filter to the WHERE clause, declares its parameter
' names, and adds OleDbParameter objects in the same order. The two strings are then joined and
' run through an OleDbDataAdapter on a new connection that uses the customer adapter's connection
' string.
Imports System.Text
Imports System.Data
Imports System.Data.OleDb
Imports ObdeVia.RhythmDB.Logic
Imports ObdeVia.RhythmDB.UserInterface
Imports ObdeVia.Rhythm.Shared.EnumDef
Imports ActiveReports3
Imports Infragistics.Win.UltraWinEditors

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' データを抽出する
	''' </summary>
	''' <returns>抽出データテーブル</returns>
	Private Function GetExtractData() As DataTable

		' CheckDataExtract returns Nothing when the conditions are usable, or a message to show.
		' On any message, the method stops before building SQL, so callers must handle a Nothing
		' result.
		Dim strErrMsg As String = CheckDataExtract()	'チェック

		If strErrMsg IsNot Nothing Then
			MessageBox_Rhythm.Show(strErrMsg, MessageBoxIconMode.Exclamation)
			Return Nothing
		End If

		' Uses a separate connection with the same connection string as m_adpCustomer. The adapter
		' opens and closes it around Fill, so it is never left open here.
		Dim dbcExtract As New OleDbConnection
		dbcExtract.ConnectionString = m_adpCustomer.Connection.ConnectionString

		Dim cmdData As New OleDbCommand
		cmdData.Connection = dbcExtract

		' blnIsWhere makes the first chosen condition write WHERE and each later one write AND.
		' sbParam stays empty until a condition declares a parameter; it then starts with
		' PARAMETERS and adds a comma before each later declaration.
		Dim blnIsWhere As Boolean = False
		Dim sbSql, sbParam As New StringBuilder

		' Returns every Customer column plus computed and looked-up columns. The Japanese aliases
		' (age, occupation, media, condition, survey 1 to 5) become the DataTable column names
		' that callers read.
		sbSql.AppendLine("SELECT Customer.CustomerID                                                             ,")
		sbSql.AppendLine("                                           *                                           ,")
		' Age comes from whole-number yyyymmdd arithmetic on today's date and Birthday, so
		' Birthday must be an eight-digit yyyymmdd string. For example, a difference of 339914
		' divided by 10000 gives 33.9914, and INT gives 33. The result stays one year lower until
		' today's month and day reach the birthday's.
		sbSql.AppendLine("       INT((INT(Format(DATE(),'yyyymmdd')) - INT(Customer.Birthday) )/ 10000) AS 年齢    ,")
		sbSql.AppendLine("       NameSetDiv1.NameStr                                                    AS 職業    ,")
		sbSql.AppendLine("       NameSetDiv2.NameStr                                                    AS 媒体    ,")
		sbSql.AppendLine("       NameSetDiv3.NameStr                                                    AS 状態    ,")
		sbSql.AppendLine("       NameSetDiv21.NameStr                                                   AS アンケート1,")
		sbSql.AppendLine("       NameSetDiv22.NameStr                                                   AS アンケート2,")
		sbSql.AppendLine("       NameSetDiv23.NameStr                                                   AS アンケート3,")
		sbSql.AppendLine("       NameSetDiv24.NameStr                                                   AS アンケート4,")
		sbSql.AppendLine("       NameSetDiv25.NameStr                                                   AS アンケート5")
		' Jet needs each LEFT JOIN after the first wrapped in parentheses. The eight opening
		' brackets here match the eight closing brackets on the ON lines, so adding or removing a
		' join means changing both.
		sbSql.AppendLine("FROM ((((((((Customer")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		' Each subquery narrows NameSetting to one NameDiv and maps a code column on Customer to
		' its NameStr. Because the joins are LEFT, a customer whose code has no name row is still
		' returned, with a null name.
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=1")
		sbSql.AppendLine("              ) NameSetDiv1")
		sbSql.AppendLine("       ON     Customer.Occupation = NameSetDiv1.NameID)")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=2")
		sbSql.AppendLine("              ) NameSetDiv2")
		sbSql.AppendLine("       ON     Customer.Media = NameSetDiv2.NameID)")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=3")
		sbSql.AppendLine("              ) NameSetDiv3")
		sbSql.AppendLine("       ON     Customer.Condition = NameSetDiv3.NameID)")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=21")
		sbSql.AppendLine("              ) NameSetDiv21")
		sbSql.AppendLine("       ON     Customer.Enquete1 = NameSetDiv21.NameID)")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=22")
		sbSql.AppendLine("              ) NameSetDiv22")
		sbSql.AppendLine("       ON     Customer.Enquete2 = NameSetDiv22.NameID)")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=23")
		sbSql.AppendLine("              ) NameSetDiv23")
		sbSql.AppendLine("       ON     Customer.Enquete3 = NameSetDiv23.NameID)")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=24")
		sbSql.AppendLine("              ) NameSetDiv24")
		sbSql.AppendLine("       ON     Customer.Enquete4 = NameSetDiv24.NameID)")
		sbSql.AppendLine("       LEFT OUTER JOIN")
		sbSql.AppendLine("              (SELECT *")
		sbSql.AppendLine("              FROM   NameSetting")
		sbSql.AppendLine("              WHERE  NameDiv=25")
		sbSql.AppendLine("              ) NameSetDiv25")
		sbSql.AppendLine("       ON     Customer.Enquete5 = NameSetDiv25.NameID)")

		' Year range filter. It compares the first four characters of Birthday with the chosen
		' From and To years, inclusive on both ends.
		If chkCondBirthYear.Checked Then

			If blnIsWhere Then
				sbSql.Append(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True
			' These are text comparisons, so From/To ordering is correct only because both sides
			' are fixed-width digit strings of the same length.
			sbSql.AppendLine(" Mid(Birthday,1,4) >= pCondBirthYearFrom ")
			sbSql.AppendLine(" AND Mid(Birthday,1,4) <= pCondBirthYearTo ")

			' This pattern repeats in every block. The first declaration writes PARAMETERS, and
			' every later one is preceded by a comma, so the declaration list stays well formed in
			' any combination of conditions.
			If sbParam.Length > 0 Then
				sbParam.AppendLine(" , ")
			Else
				sbParam.AppendLine("PARAMETERS ")
			End If
			sbParam.Append(" pCondBirthYearFrom Char , pCondBirthYearTo Char")

			' OLE DB binds these parameters by position, so each Add must happen in the same order
			' as its name appears in sbParam. Reordering one without the other would send values
			' into the wrong placeholders.
			Dim pCondBirthYearFrom As New OleDbParameter("pCondBirthYearFrom", OleDbType.Char)
			' The value is the selected item's text, compared as a Char against Mid(Birthday,1,4).
			pCondBirthYearFrom.Value = String.Format("{0:0000}", cboCondBirthYearFrom.SelectedItem.ToString())
			cmdData.Parameters.Add(pCondBirthYearFrom)

			Dim pCondBirthYearTo As New OleDbParameter("pCondBirthYearTo", OleDbType.Char)
			pCondBirthYearTo.Value = String.Format("{0:0000}", cboCondBirthYearTo.SelectedItem.ToString())
			cmdData.Parameters.Add(pCondBirthYearTo)

		End If

		If chkCondBirthMonth.Checked Then

			If blnIsWhere Then
				sbSql.Append(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True
			sbSql.AppendLine(" Mid(Birthday,5,2) >= pCondBirthMonthFrom")
			sbSql.AppendLine(" AND Mid(Birthday,5,2) <= pCondBirthMonthTo")

			If sbParam.Length > 0 Then
				sbParam.AppendLine(" , ")
			Else
				sbParam.AppendLine("PARAMETERS ")
			End If
			sbParam.Append(" pCondBirthMonthFrom Char , pCondBirthMonthTo Char")

			Dim pCondBirthMonthFrom As New OleDbParameter("pCondBirthMonthFrom", OleDbType.Char)
			' Month values come from the list position, not the item text. SelectedIndex 0 gives
			' "01" and index 11 gives "12", which match the two-character slice at position 5 of
			' Birthday.
			pCondBirthMonthFrom.Value = (cboCondBirthMonthFrom.SelectedIndex + 1).ToString("00")
			cmdData.Parameters.Add(pCondBirthMonthFrom)

			Dim pCondBirthMonthTo As New OleDbParameter("pCondBirthMonthTo", OleDbType.Char)
			pCondBirthMonthTo.Value = (cboCondBirthMonthTo.SelectedIndex + 1).ToString("00")
			cmdData.Parameters.Add(pCondBirthMonthTo)

		End If

		If chkCondBirthDay.Checked Then

			If blnIsWhere Then
				sbSql.Append(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True
			sbSql.AppendLine(" Mid(Birthday,7,2) >= pCondBirthDayFrom")
			sbSql.AppendLine(" AND Mid(Birthday,7,2) <= pCondBirthDayTo")

			If sbParam.Length > 0 Then
				sbParam.AppendLine(" , ")
			Else
				sbParam.AppendLine("PARAMETERS ")
			End If
			sbParam.Append(" pCondBirthDayFrom Char , pCondBirthDayTo Char")

			Dim pCondBirthDayFrom As New OleDbParameter("pCondBirthDayFrom", OleDbType.Char)
			' Day values are built the same way as months. Index 0 gives "01" and index 30 gives
			' "31", compared with characters 7 and 8 of Birthday.
			pCondBirthDayFrom.Value = (cboCondBirthDayFrom.SelectedIndex + 1).ToString("00")
			cmdData.Parameters.Add(pCondBirthDayFrom)

			Dim pCondBirthDayTo As New OleDbParameter("pCondBirthDayTo", OleDbType.Char)
			pCondBirthDayTo.Value = (cboCondBirthDayTo.SelectedIndex + 1).ToString("00")
			cmdData.Parameters.Add(pCondBirthDayTo)

		End If

		If chkCondAge.Checked Then

			If blnIsWhere Then
				sbSql.Append(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True
			' The age condition repeats the SELECT's age expression, because a WHERE clause cannot
			' refer to the 年齢 alias. Both bounds are inclusive, so an age range of 20 to 29 keeps
			' rows whose computed age is 20 through 29.
			sbSql.AppendLine(" int((int(Format(Date(),'yyyymmdd')) - int(Birthday) )/ 10000) >=  pCondAgeFrom ")
			sbSql.AppendLine(" AND int((int(Format(Date(),'yyyymmdd')) - int(Birthday) )/ 10000) <= pCondAgeTo ")

			If sbParam.Length > 0 Then
				sbParam.AppendLine(" , ")
			Else
				sbParam.AppendLine("PARAMETERS ")
			End If
			sbParam.Append(" pCondAgeFrom Integer , pCondAgeTo Integer")

			Dim pCondAgeFrom As New OleDbParameter("pCondAgeFrom", OleDbType.Integer)
			' CInt converts the selected item of each age combo directly to the Integer parameter
			' value.
			pCondAgeFrom.Value = CInt(cboCondAgeFrom.SelectedItem)
			cmdData.Parameters.Add(pCondAgeFrom)

			Dim pCondAgeTo As New OleDbParameter("pCondAgeTo", OleDbType.Integer)
			pCondAgeTo.Value = CInt(cboCondAgeTo.SelectedItem)
			cmdData.Parameters.Add(pCondAgeTo)

		End If

		If chkCondSex.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' The label's Tag carries the selected codes as an Integer array. Each element becomes
			' its own numbered parameter inside an IN list.
			If TypeOf lblCondSex.Tag Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondSex.Tag, Integer())
				sbSql.Append(" Sex IN (")
				' For two selected codes, this loop writes Sex IN ( pCondSex0 , pCondSex1 ). It
				' declares pCondSex0 Byte and pCondSex1 Byte and adds two parameters in that
				' order.
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondSex")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondSex" & i.ToString & " Byte ")
					Dim pCondSex As New OleDbParameter("pCondSex" & i.ToString, OleDbType.UnsignedTinyInt)
					' CByte raises an OverflowException for a code outside 0 to 255. Every
					' Byte-typed code condition below has the same limit.
					pCondSex.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondSex)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondHoroscope.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' Horoscope works like the sex condition, with the IN list built from the array in
			' lblCondHoroscope.Tag.
			If TypeOf (lblCondHoroscope.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondHoroscope.Tag, Integer())
				sbSql.Append(" Horoscope IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondHoroscope")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondHoroscope" & i.ToString & " Byte ")
					Dim pCondHoroscope As New OleDbParameter("pCondHoroscope" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondHoroscope.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondHoroscope)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondBloodType.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' Blood type follows the same pattern, using the codes in lblCondBloodType.Tag.
			If TypeOf (lblCondBloodType.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondBloodType.Tag, Integer())
				sbSql.Append(" BloodType IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondBloodType")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondBloodType" & i.ToString & " Byte ")
					Dim pCondBloodType As New OleDbParameter("pCondBloodType" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondBloodType.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondBloodType)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondAnniversaryMonth.Checked Then

			If blnIsWhere Then
				sbSql.Append(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' Matches a customer if the month part of any of the five MemorialDay columns is among
			' the selected months.
			If TypeOf lblCondAnniversaryMonth.Tag Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondAnniversaryMonth.Tag, Integer())
				sbSql.AppendLine(" (")
				' Builds one IN test for each of MemorialDay1 to MemorialDay5, joined with OR
				' inside a single pair of brackets. A single matching anniversary is therefore
				' enough for the row to pass.
				For i As Integer = 1 To 5
					sbSql.Append(" Mid(MemorialDay")
					sbSql.Append(i.ToString())
					sbSql.AppendLine(",5,2) IN (")
					For j As Integer = 0 To UBound(intWork)
						sbSql.Append("  pCondMemorialDayMonth")
						sbSql.Append(j.ToString())
						' Parameters are declared and added only on the first column's pass. The
						' other four columns reuse the same names, so two selected months give ten
						' placeholders but only two declared parameters.
						If i <= 1 Then
							If sbParam.Length > 0 Then
								sbParam.AppendLine(" , ")
							Else
								sbParam.AppendLine("PARAMETERS ")
							End If
							sbParam.Append(" pCondMemorialDayMonth" & j.ToString & " Char ")
							Dim pCondMemorialDayMonth As New OleDbParameter("pCondMemorialDayMonth" & j.ToString, OleDbType.Char)
							' Tag values are month numbers, padded to two characters (3 becomes
							' "03") to compare with characters 5 and 6 of each MemorialDay string.
							pCondMemorialDayMonth.Value = intWork(j).ToString("00")
							cmdData.Parameters.Add(pCondMemorialDayMonth)
						End If
						If j < UBound(intWork) Then sbSql.AppendLine(" , ")
					Next j
					sbSql.AppendLine(" ) ")
					If i < 5 Then sbSql.AppendLine(" OR ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondAnniversaryDay.Checked Then

			If blnIsWhere Then
				sbSql.Append(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' Same structure as the anniversary month block, but it tests characters 7 and 8 of
			' each MemorialDay against the selected day numbers.
			If TypeOf lblCondAnniversaryDay.Tag Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondAnniversaryDay.Tag, Integer())
				sbSql.AppendLine(" (")
				For i As Integer = 1 To 5
					sbSql.Append(" Mid(MemorialDay")
					sbSql.Append(i.ToString())
					sbSql.AppendLine(",7,2) IN (")
					For j As Integer = 0 To UBound(intWork)
						sbSql.Append("  pCondMemorialDayDay")
						sbSql.Append(j.ToString())
						' As with months, only the first pass declares and adds the day
						' parameters, and MemorialDay2 to MemorialDay5 refer back to them by name.
						If i <= 1 Then
							If sbParam.Length > 0 Then
								sbParam.AppendLine(" , ")
							Else
								sbParam.AppendLine("PARAMETERS ")
							End If
							sbParam.Append(" pCondMemorialDayDay" & j.ToString & " Char ")
							Dim pCondMemorialDayDay As New OleDbParameter("pCondMemorialDayDay" & j.ToString, OleDbType.Char)
							pCondMemorialDayDay.Value = intWork(j).ToString("00")
							cmdData.Parameters.Add(pCondMemorialDayDay)
						End If
						If j < UBound(intWork) Then sbSql.AppendLine(" , ")
					Next j
					sbSql.AppendLine(" ) ")
					If i < 5 Then sbSql.AppendLine(" OR ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondPref.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			If TypeOf (lblCondPref.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondPref.Tag, Integer())
				sbSql.Append(" Address1 IN (")
				' The Tag holds positions in the prefecture list. The codes are turned back into
				' the prefecture text that Address1 stores.
				Dim strWorkPrefList() As String = ComboList.GetPrefList(False)

				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondPref")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondPref" & i.ToString & " Text ")
					Dim pCondPref As New OleDbParameter("pCondPref" & i.ToString, OleDbType.WChar)
					' Tag values are 1-based, so a value of 1 picks element 0 of the list returned
					' by GetPrefList.
					pCondPref.Value = strWorkPrefList(intWork(i) - 1)
					cmdData.Parameters.Add(pCondPref)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		' The address filter runs only when its box is ticked and the text is not empty. A ticked
		' box with blank text adds nothing to the query.
		If chkCondAddress.Checked = True AndAlso String.IsNullOrEmpty(txtCondAddress.Text) = False Then

			If blnIsWhere Then
				sbSql.Append(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True
			sbSql.AppendLine(" Address2 LIKE  pCondAddress")

			If sbParam.Length > 0 Then
				sbParam.Append(" , ")
			Else
				sbParam.AppendLine("PARAMETERS ")
			End If
			sbParam.Append(" pCondAddress Text")

			Dim pCondAddress As New OleDbParameter("pCondAddress", OleDbType.WChar)
			' The typed text is wrapped in % on both sides, so it matches anywhere inside
			' Address2. For example, 中央 matches any Address2 containing that text.
			pCondAddress.Value = String.Concat("%", txtCondAddress.Text, "%")
			cmdData.Parameters.Add(pCondAddress)

		End If

		If chkCondStatus.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' The status selection filters the Condition column, which is the same code the 状態
			' lookup join reads.
			If TypeOf (lblCondStatus.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondStatus.Tag, Integer())
				sbSql.Append(" Condition IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondCondition")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondCondition" & i.ToString & " Byte ")
					Dim pCondCondition As New OleDbParameter("pCondCondition" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondCondition.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondCondition)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondOccupation.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' Occupation and media filter their own code columns, using the same IN-list pattern
			' as the other Byte-coded conditions.
			If TypeOf (lblCondOccupation.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondOccupation.Tag, Integer())
				sbSql.Append(" Occupation IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondOccupation")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondOccupation" & i.ToString & " Byte ")
					Dim pCondOccupation As New OleDbParameter("pCondOccupation" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondOccupation.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondOccupation)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondMedia.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			If TypeOf (lblCondMedia.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondMedia.Tag, Integer())
				sbSql.Append(" Media IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondMedia")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondMedia" & i.ToString & " Byte ")
					Dim pCondMedia As New OleDbParameter("pCondMedia" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondMedia.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondMedia)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondEnquete1.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			' Each of the five survey conditions filters its own Enquete column, using the codes
			' stored in its label's Tag.
			If TypeOf (lblCondEnquete1.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondEnquete1.Tag, Integer())
				sbSql.Append(" Enquete1 IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append("  pCondEnquete1")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondEnquete1" & i.ToString & " Byte ")
					Dim pCondEnquete1 As New OleDbParameter("pCondEnquete1" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondEnquete1.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondEnquete1)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondEnquete2.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			If TypeOf (lblCondEnquete2.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondEnquete2.Tag, Integer())
				sbSql.Append(" Enquete2 IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondEnquete2")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondEnquete2" & i.ToString & " Byte ")
					Dim pCondEnquete2 As New OleDbParameter("pCondEnquete2" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondEnquete2.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondEnquete2)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondEnquete3.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			If TypeOf (lblCondEnquete3.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondEnquete3.Tag, Integer())
				sbSql.Append(" Enquete3 IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append("  pCondEnquete3")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondEnquete3" & i.ToString & " Byte ")
					Dim pCondEnquete3 As New OleDbParameter("pCondEnquete3" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondEnquete3.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondEnquete3)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondEnquete4.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			If TypeOf (lblCondEnquete4.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondEnquete4.Tag, Integer())
				sbSql.Append(" Enquete4 IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondEnquete4")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondEnquete4" & i.ToString & " Byte ")
					Dim pCondEnquete4 As New OleDbParameter("pCondEnquete4" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondEnquete4.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondEnquete4)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		If chkCondEnquete5.Checked Then

			If blnIsWhere Then
				sbSql.AppendLine(" AND ")
			Else
				sbSql.AppendLine("WHERE  ")
			End If
			blnIsWhere = True

			If TypeOf (lblCondEnquete5.Tag) Is Integer() Then
				Dim intWork() As Integer = DirectCast(lblCondEnquete5.Tag, Integer())
				sbSql.Append(" Enquete5 IN (")
				For i As Integer = 0 To UBound(intWork)
					sbSql.Append(" pCondEnquete5")
					sbSql.Append(i.ToString())
					If sbParam.Length > 0 Then
						sbParam.AppendLine(" , ")
					Else
						sbParam.AppendLine("PARAMETERS ")
					End If
					sbParam.Append(" pCondEnquete5" & i.ToString & " Byte ")
					Dim pCondEnquete5 As New OleDbParameter("pCondEnquete5" & i.ToString, OleDbType.UnsignedTinyInt)
					pCondEnquete5.Value = CByte(intWork(i))
					cmdData.Parameters.Add(pCondEnquete5)
					If i < UBound(intWork) Then sbSql.AppendLine(" , ")
				Next i
				sbSql.AppendLine(" )")
			End If

		End If

		' When any parameter was declared, the PARAMETERS list, ended by a semicolon, is placed
		' ahead of the SELECT. Jet reads the declaration first, then the query. With no
		' conditions, the bare SELECT returns every customer.
		If sbParam.Length > 0 Then
			sbParam.AppendLine(";")
			cmdData.CommandText = sbParam.ToString & sbSql.ToString
		Else
			cmdData.CommandText = sbSql.ToString
		End If
		cmdData.Connection = dbcExtract
		' Fill opens the closed connection, runs the command, and closes the connection again. The
		' result lands as the first table in the DataSet.
		Dim adpExtract As New OleDbDataAdapter(cmdData)
		Dim dstExtract As New DataSet
		Dim dtblExtract As New DataTable
		adpExtract.Fill(dstExtract)

		dtblExtract = dstExtract.Tables(0)

		' An empty result shows an information message and returns Nothing, the same as a failed
		' check. Callers therefore never receive a table with zero rows.
		If dtblExtract.Rows.Count > 0 Then

			Return dtblExtract

		Else

			MessageBox_Rhythm.Show("条件に一致する", MessageBoxTextMode.Information)
			Return Nothing

		End If

	End Function

End Class
