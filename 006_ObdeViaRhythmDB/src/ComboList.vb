''' <summary>
''' Builds the fixed choice lists that combo boxes bind to. Coded choices (sex, blood type,
''' horoscope, to-do status, send-to) come back as ArrayLists of ComboItem for binding by Moji and
''' Id. Prefectures, birth years, months, days, ages and half-hour times come back as String arrays.
''' Every builder takes blnEmpty, true by default, which puts a blank entry first: Id 0 in the coded
''' lists, or an empty string at index 0 in the arrays, moving every other array entry up one index.
''' Each call builds a new list, and the year and age lists are sized from the current year at that
''' moment.
''' </summary>
Public Class ComboList

    Public Shared Function GetSexList(Optional ByVal blnEmpty As Boolean = True) _
            As ArrayList

        Dim listSex As New ArrayList

        ' The blank entry carries Id 0, so a bound combo left on it yields 0; the real sex codes
        ' start at 1.
        If blnEmpty = True Then
            listSex.Add(New ComboItem(0, ""))
        End If

        listSex.Add(New ComboItem(1, "男性"))
        listSex.Add(New ComboItem(2, "女性"))
        listSex.Add(New ComboItem(3, "法人"))

        Return listSex

    End Function

    Public Shared Function GetBloodTypeList(Optional ByVal blnEmpty As Boolean = True) _
            As ArrayList

        Dim listBloodType As New ArrayList

        If blnEmpty = True Then
            listBloodType.Add(New ComboItem(0, ""))
        End If

        ' The letters are full-width (Ａ, not A), so comparing a selection against ASCII text will
        ' not match.
        listBloodType.Add(New ComboItem(1, "Ａ"))
        listBloodType.Add(New ComboItem(2, "Ｂ"))
        listBloodType.Add(New ComboItem(3, "Ｏ"))
        listBloodType.Add(New ComboItem(4, "ＡＢ"))

        Return listBloodType

    End Function

    Public Shared Function GetHoroscopeList(Optional ByVal blnEmpty As Boolean = True) _
            As ArrayList

        Dim listHoroscope As New ArrayList

        If blnEmpty = True Then
            listHoroscope.Add(New ComboItem(0, ""))
        End If

        ' Codes 1–12 run in zodiac order starting from おひつじ.
        listHoroscope.Add(New ComboItem(1, "おひつじ"))
        listHoroscope.Add(New ComboItem(2, "おうし"))
        listHoroscope.Add(New ComboItem(3, "ふたご"))
        listHoroscope.Add(New ComboItem(4, "かに"))
        listHoroscope.Add(New ComboItem(5, "しし"))
        listHoroscope.Add(New ComboItem(6, "おとめ"))
        listHoroscope.Add(New ComboItem(7, "てんびん"))
        listHoroscope.Add(New ComboItem(8, "さそり"))
        listHoroscope.Add(New ComboItem(9, "いて"))
        listHoroscope.Add(New ComboItem(10, "やぎ"))
        listHoroscope.Add(New ComboItem(11, "みずがめ"))
        listHoroscope.Add(New ComboItem(12, "うお"))

        Return listHoroscope

    End Function

    Public Shared Function GetTodoStatusList(Optional ByVal blnEmpty As Boolean = True) _
            As ArrayList

        Dim listTodoStatusList As New ArrayList

        If blnEmpty = True Then
            listTodoStatusList.Add(New ComboItem(0, ""))
        End If

        ' Each code comes from the number written here, not from its position, so a status
        ' inserted between others needs its own number.
        listTodoStatusList.Add(New ComboItem(1, "未定"))
        listTodoStatusList.Add(New ComboItem(2, "未実行"))
        listTodoStatusList.Add(New ComboItem(3, "継続中"))
        listTodoStatusList.Add(New ComboItem(4, "完了"))
        listTodoStatusList.Add(New ComboItem(5, "不要"))

        Return listTodoStatusList

    End Function

    Public Shared Function GetSendToDiv(Optional ByVal blnEmpty As Boolean = True) _
            As ArrayList

        Dim listSendToDiv As New ArrayList

        If blnEmpty = True Then
            listSendToDiv.Add(New ComboItem(0, ""))
        End If

        listSendToDiv.Add(New ComboItem(0, "発送しない"))
        listSendToDiv.Add(New ComboItem(1, "自宅"))
        listSendToDiv.Add(New ComboItem(2, "勤務先"))

        Return listSendToDiv

    End Function

    Public Shared Function GetPrefList(Optional ByVal blnEmpty As Boolean = True) _
            As Array
        ' With the blank, indices 0–47 hold the blank, then 北海道 through 沖縄県, so a prefecture's
        ' index is its number in this order (東京都 is 13). Without the blank, the same 47 names sit
        ' at 0–46, so 東京都 is 12.
        If blnEmpty = True Then
            Dim listPref(0 To 47) As String
            listPref(0) = ""
            listPref(1) = "北海道"
            listPref(2) = "青森県"
            listPref(3) = "岩手県"
            listPref(4) = "宮城県"
            listPref(5) = "秋田県"
            listPref(6) = "山形県"
            listPref(7) = "福島県"
            listPref(8) = "茨城県"
            listPref(9) = "栃木県"
            listPref(10) = "群馬県"
            listPref(11) = "埼玉県"
            listPref(12) = "千葉県"
            listPref(13) = "東京都"
            listPref(14) = "神奈川県"
            listPref(15) = "新潟県"
            listPref(16) = "富山県"
            listPref(17) = "石川県"
            listPref(18) = "福井県"
            listPref(19) = "山梨県"
            listPref(20) = "長野県"
            listPref(21) = "岐阜県"
            listPref(22) = "静岡県"
            listPref(23) = "愛知県"
            listPref(24) = "三重県"
            listPref(25) = "滋賀県"
            listPref(26) = "京都府"
            listPref(27) = "大阪府"
            listPref(28) = "兵庫県"
            listPref(29) = "奈良県"
            listPref(30) = "和歌山県"
            listPref(31) = "鳥取県"
            listPref(32) = "島根県"
            listPref(33) = "岡山県"
            listPref(34) = "広島県"
            listPref(35) = "山口県"
            listPref(36) = "徳島県"
            listPref(37) = "香川県"
            listPref(38) = "愛媛県"
            listPref(39) = "高知県"
            listPref(40) = "福岡県"
            listPref(41) = "佐賀県"
            listPref(42) = "長崎県"
            listPref(43) = "熊本県"
            listPref(44) = "大分県"
            listPref(45) = "宮崎県"
            listPref(46) = "鹿児島県"
            listPref(47) = "沖縄県"
            Return listPref
        Else
            Dim listPref(0 To 47 - 1) As String
            listPref(0) = "北海道"
            listPref(1) = "青森県"
            listPref(2) = "岩手県"
            listPref(3) = "宮城県"
            listPref(4) = "秋田県"
            listPref(5) = "山形県"
            listPref(6) = "福島県"
            listPref(7) = "茨城県"
            listPref(8) = "栃木県"
            listPref(9) = "群馬県"
            listPref(10) = "埼玉県"
            listPref(11) = "千葉県"
            listPref(12) = "東京都"
            listPref(13) = "神奈川県"
            listPref(14) = "新潟県"
            listPref(15) = "富山県"
            listPref(16) = "石川県"
            listPref(17) = "福井県"
            listPref(18) = "山梨県"
            listPref(19) = "長野県"
            listPref(20) = "岐阜県"
            listPref(21) = "静岡県"
            listPref(22) = "愛知県"
            listPref(23) = "三重県"
            listPref(24) = "滋賀県"
            listPref(25) = "京都府"
            listPref(26) = "大阪府"
            listPref(27) = "兵庫県"
            listPref(28) = "奈良県"
            listPref(29) = "和歌山県"
            listPref(30) = "鳥取県"
            listPref(31) = "島根県"
            listPref(32) = "岡山県"
            listPref(33) = "広島県"
            listPref(34) = "山口県"
            listPref(35) = "徳島県"
            listPref(36) = "香川県"
            listPref(37) = "愛媛県"
            listPref(38) = "高知県"
            listPref(39) = "福岡県"
            listPref(40) = "佐賀県"
            listPref(41) = "長崎県"
            listPref(42) = "熊本県"
            listPref(43) = "大分県"
            listPref(44) = "宮崎県"
            listPref(45) = "鹿児島県"
            listPref(46) = "沖縄県"
            Return listPref
        End If
    End Function

    Public Shared Function GetBirthdayYearList(Optional ByVal blnEmpty As Boolean = True) _
            As Array
        If blnEmpty = True Then
            ' The length is current year − 1900 + 2: slot 0 is blank, then one slot per year. For
            ' a current year N, slot 1 holds N and the last slot holds 1900, newest first.
            Dim listYear(0 To Now.Year - 1900 + 1) As String
            Dim intIndex As Integer = 1
            Dim i As Integer

            listYear(0) = ""
            For i = Now.Year To 1900 Step -1
                listYear(intIndex) = i.ToString
                intIndex += 1
            Next
            Return listYear
        Else
            ' Without the blank the array is one slot shorter, and index 0 holds the current year.
            Dim listYear(0 To Now.Year - 1900) As String
            Dim intIndex As Integer = 0
            Dim i As Integer

            For i = Now.Year To 1900 Step -1
                listYear(intIndex) = i.ToString
                intIndex += 1
            Next
            Return listYear
        End If
    End Function

    Public Shared Function GetMonthList(Optional ByVal blnEmpty As Boolean = True) _
            As Array
        If blnEmpty = True Then
            ' Integers assigned to a String array are stored as their decimal text. With the
            ' blank, each month's index equals its number.
            Dim listMonth(0 To 12) As String
            listMonth(0) = ""
            listMonth(1) = 1
            listMonth(2) = 2
            listMonth(3) = 3
            listMonth(4) = 4
            listMonth(5) = 5
            listMonth(6) = 6
            listMonth(7) = 7
            listMonth(8) = 8
            listMonth(9) = 9
            listMonth(10) = 10
            listMonth(11) = 11
            listMonth(12) = 12
            Return listMonth
        Else
            Dim listMonth(0 To 12 - 1) As String
            listMonth(0) = 1
            listMonth(1) = 2
            listMonth(2) = 3
            listMonth(3) = 4
            listMonth(4) = 5
            listMonth(5) = 6
            listMonth(6) = 7
            listMonth(7) = 8
            listMonth(8) = 9
            listMonth(9) = 10
            listMonth(10) = 11
            listMonth(11) = 12
            Return listMonth
        End If
    End Function

    Public Shared Function GetDayList(Optional ByVal blnEmpty As Boolean = True) _
            As Array
        If blnEmpty = True Then
            ' This list always has 31 days, whatever the month, so nothing here stops picking a
            ' day the chosen month lacks. With the blank, each day's index equals the day.
            Dim listDay(0 To 31) As String
            Dim i As Integer
            listDay(0) = ""
            For i = 1 To 31
                listDay(i) = i.ToString
            Next
            Return listDay
        Else
            Dim listDay(0 To 31 - 1) As String
            Dim i As Integer
            For i = 0 To 30
                listDay(i) = (i) + 1.ToString
            Next
            Return listDay
        End If
    End Function

    Public Shared Function GetAgeList(Optional ByVal blnEmpty As Boolean = True) _
            As Array
        If blnEmpty = True Then
            ' Sized like the year list, so ages run from 1 up to current year − 1900 + 1. With the
            ' blank, index i holds age i.
            Dim listAge(0 To Now.Year - 1900 + 1) As String
            Dim i As Integer
            listAge(0) = ""
            For i = 1 To UBound(listAge)
                listAge(i) = i
            Next
            Return listAge
        Else
            Dim listAge(0 To Now.Year - 1900) As String
            Dim i As Integer
            ' Without the blank, index i holds age i + 1, giving the same ages one slot lower.
            For i = 0 To UBound(listAge)
                listAge(i) = i + 1
            Next
            Return listAge
        End If
    End Function

    Public Shared Function GetTimeList(Optional ByVal blnEmpty As Boolean = True) _
            As Array
        If blnEmpty = True Then
            Dim listTime(0 To 48) As String
            listTime(0) = ""
            Dim i As Integer
            ' A new DateTime starts at midnight, and each pass adds 30 minutes, so 48 passes give
            ' 0:00, 0:30 … 23:30. The "H:mm" format leaves the hour unpadded (9:00, not 09:00).
            Dim dtmTime As New DateTime
            For i = 1 To 48
                listTime(i) = dtmTime.ToString("H:mm")
                dtmTime = dtmTime.AddMinutes(30)
            Next
            Return listTime
        Else
            Dim listTime(0 To 47) As String
            Dim i As Integer
            Dim dtmTime As New DateTime
            For i = 0 To 47
                listTime(i) = dtmTime.ToString("H:mm")
                dtmTime = dtmTime.AddMinutes(30)
            Next
            Return listTime
        End If
    End Function

End Class
