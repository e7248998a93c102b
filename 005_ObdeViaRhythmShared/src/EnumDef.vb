''' <summary>
''' Holds the shared enumerations for customer attributes, screen and form modes, master-data
''' categories, message and icon kinds, products and report sort orders, while GetEnumLiteral turns
''' some of them into display text. Many enums declare alias members that are set to another member,
''' so several names share one number and any code that tests the value cannot tell those names
''' apart. Many enums start at 1, which leaves 0 outside their members. A variable left at its
''' default value then reaches the Case Else branches of GetEnumLiteral and gets an empty string.
''' The GetEnumLiteral functions are plain lookups and share no state.
''' </summary>
Public Class EnumDef

    ''' <summary>
    ''' 性別
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Sex
        ''' <summary>
        ''' Values run from 1 to 3. 0 is not a member, and GetSex returns an empty string for it.
        ''' </summary>
        Male = 1
        Female
        Corporation
    End Enum

    ''' <summary>
    ''' 送付先
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SendTo
        ''' <summary>
        ''' NoSend is 0, Home is 1 and Office is 2. The two members after them are aliases that
        ''' carry the same values.
        ''' </summary>
        NoSend = 0
        Home
        Office
        SendToHome = Home
        SendToOffice = Office
    End Enum

    ''' <summary>
    ''' 血液型
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum BloodType
        ''' <summary>
        ''' A is 1, B is 2, O is 3, AB is 4 and Unknown is 5.
        ''' </summary>
        A = 1
        B
        O
        AB
        Unknown
    End Enum

    ''' <summary>
    ''' 星座
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Horoscope
        ''' <summary>
        ''' Aries is 1, so the twelve signs run from 1 to 12 and Unknown is 13.
        ''' </summary>
        Aries = 1       'おひつじ
        Taurus          'おうし
        Gemini          'ふたご
        Cancer          'かに
        Leo             'しし
        Virgo           'おとめ
        Libra           'てんびん
        Scorpius        'さそり
        Sagittarius     'いて
        Capricornus     'やぎ
        Aquarius        'みずがめ
        Pisces          'うお
        Unknown
    End Enum

    ''' <summary>
    ''' 星座(取込用)
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum HoroscopeMode
        ''' <summary>
        ''' Each member takes its value from Horoscope, so a cast between the two enums keeps the
        ''' sign even where the spelling differs. This enum has no Unknown member, so 13 has no name
        ''' here.
        ''' </summary>
        Aries = Horoscope.Aries
        Taure = Horoscope.Taurus
        Gemini = Horoscope.Gemini
        Cancer = Horoscope.Cancer
        Leo = Horoscope.Leo
        Virgo = Horoscope.Virgo
        Libra = Horoscope.Libra
        Scorpio = Horoscope.Scorpius
        Sagittarius = Horoscope.Sagittarius
        Capricorn = Horoscope.Capricornus
        Aquarius = Horoscope.Aquarius
        Pisces = Horoscope.Pisces
    End Enum

    ''' <summary>
    ''' やること状態
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TodoStatus
        ''' <summary>
        ''' Numbered 1 to 5 in the order declared.
        ''' </summary>
        UnDecided = 1
        UnExecution
        Continuation
        Completion
        NoNeed
    End Enum

    ''' <summary>
    ''' Yes No
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum YesNo
        ''' <summary>
        ''' No is 0 and Yes is 1, so CInt gives the flag as 0 or 1.
        ''' </summary>
        No = 0
        Yes
    End Enum

    ''' <summary>
    ''' 権限欄列挙
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Authority
        Admin = 1
        User
    End Enum

    ''' <summary>
    ''' 処理モード定義(F1Command)
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ExecutionMode As Integer
        ''' <summary>
        ''' Add is 1, Modify is 2, Delete is 3 and Other is 4.
        ''' </summary>
        Add = 1
        Modify
        Delete
        Other
    End Enum

    ''' <summary>
    ''' Form操作モード
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum OpeMode
        ''' <summary>
        ''' Blank is 1, Display is 2 and Edit is 3.
        ''' </summary>
        Blank = 1
        Display
        Edit
    End Enum

    ''' <summary>
    ''' Every value is taken from DispStatus, so Occupation is 1 and Enquete1 to Enquete5 are 21 to
    ''' 25.
    ''' </summary>
    Public Enum NameDiv
        Occupation = DispStatus.Occupation      '職業
        Media = DispStatus.Media                '媒体名
        Condition = DispStatus.Condition        '状況
        EnqueteItem = DispStatus.EnqueteItem    'アンケート項目名
        Enquete1 = DispStatus.Enquete1          '回答１
        Enquete2 = DispStatus.Enquete2          '回答２
        Enquete3 = DispStatus.Enquete3          '回答３
        Enquete4 = DispStatus.Enquete4          '回答４
        Enquete5 = DispStatus.Enquete5          '回答５
        ''' <summary>
        ''' Biko shares 20 with EnqueteItem, and EnqueteDetail shares 21 with Enquete1. Neither
        ''' Select Case nor ToString can tell the two members of a pair apart.
        ''' </summary>
        Biko = DispStatus.EnqueteItem           'アンケート項目名
        EnqueteDetail = DispStatus.Enquete1     'アンケート回答
    End Enum

    ''' <summary>
    ''' マスタ名定義
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum DispStatus As Integer
        ''' <summary>
        ''' OwnerInfo at 0 up to Condition at 3 count upward. The explicit values 20, 30, 40 and 99
        ''' restart the numbering, so Enquete1 to Enquete5 are 21 to 25 and StepDetail is 41.
        ''' </summary>
        OwnerInfo = 0           '変数類
        Occupation              '職業
        Media                   '媒体
        Condition               '状況
        EnqueteItem = 20        'アンケート項目名
        Enquete1                'アンケート回答１
        Enquete2                'アンケート回答２
        Enquete3                'アンケート回答３
        Enquete4                'アンケート回答４
        Enquete5                'アンケート回答５
        Item = 30               '商品
        StepPattern = 40        '職種
        StepDetail              '年代
        StatLast = 99           '全体
        '名称マスタ画面
        DispDB_Staff = Occupation
        DispDB_Media = Media
        DispCondition = Condition
        DispEnquete = EnqueteItem
        DispItem = Enquete1
        DispCount = Enquete2
        DispDate = Enquete3
        DispText = Enquete4
        DispTimes = Enquete5
        DispAll = StatLast
        Browse = 100
        '使用者情報登録画面
        OwnerDisp = OwnerInfo
        JobDisp = Occupation
        ReasonDisp = Media
        RateDisp = Condition
        ChooseBikoDisp = EnqueteItem
        BikoDisp1 = Enquete1
        BikoDisp2 = Enquete2
        BikoDisp3 = Enquete3
        BikoDisp4 = Enquete4
        BikoDisp5 = Enquete5
        OwnerSetEnd = 101
    End Enum

    Public Enum ProductName
        ''' <summary>
        ''' Members run from 1 to 5.
        ''' </summary>
        RhythmSales = 1
        RhythmCustomer
        RhythmDB
        RhythmSalesPro
        RhythmDBPro
        ''' <summary>
        ''' The alias shares the value 3 with the third member, so ProdcutName and
        ''' GetProductIdBaseString treat it as that product.
        ''' </summary>
        Rhythm = RhythmDB
    End Enum

    ''' <summary>
    ''' SVGA is 0 and XGA is 1.
    ''' </summary>
    Public Enum DisplaySizeMode As Integer
        ''' <summary>
        ''' 画面サイズ 800*600
        ''' </summary>
        ''' <remarks></remarks>
        SVGA
        ''' <summary>
        ''' 画面サイズ 1024*768
        ''' </summary>
        ''' <remarks></remarks>
        XGA
    End Enum

    ''' <summary>
    ''' メッセージボックス用各種メッセージ指定項目
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum MessageBoxTextMode
        'タイトル：注意  それ以外：エラー
        '注意【質問】
        DataRegistQuestion
        ''' <summary>
        ''' Base members count up from DataRegistQuestion at 0, so DataDeleteQuestion is 1 and
        ''' AccountNotFondErr, the last one, is 23.
        ''' </summary>
        DataDeleteQuestion
        SaveQuestion
        ChangeSaveQuestion
        RestoreQuestion
        SaveFileOpenQuestion
        ExeQuestion
        '情報
        OkOperationInfomation
        OkRegistInfomation
        NgOperationInfomation
        NgOperationFileSaveInfomation
        NotFondDataInfomation
        NotFondFileInfomation
        '注意【警告・エラー】
        NotDesignateWarning
        IndispensableWarning
        DateTimeRangeWarning
        TextLengthWarning
        ItemDataNothing
        TextFormatWarning
        '更新一括確認
        SimultaneousUpdateWarning
        'パスワード確認
        PasswordAuthWarning
        'プロダクトID未入力エラー
        ProductIDErr
        'プロダクトID認証異常(Pro)
        ProductIDAuthErr_Pro
        'アカウント
        AccountNotFondErr
        'RhythmDBでの呼び名
        INSERTING_DATA = DataRegistQuestion
        ''' <summary>
        ''' Every member from here on is an alias defined by reference, such as SAVING, which equals
        ''' SaveQuestion at 2. Adding a base member higher up would shift every later base number,
        ''' but each alias would still follow its target.
        ''' </summary>
        DELETING_DATA = DataDeleteQuestion
        SAVING = SaveQuestion
        ANY_CHANGE_SAVING = ChangeSaveQuestion
        RECOVERING_DATA_CONF = RestoreQuestion
        SHELL_FILE_CONF = SaveFileOpenQuestion
        SUCCESSFULLY_FINISHED = OkOperationInfomation
        SUCCESSFULLY_SAVED = OkRegistInfomation
        FAILD_TO_TASK = NgOperationInfomation
        FAILD_TO_SAVE_FILE = NgOperationFileSaveInfomation
        NOT_FOUNT_DATA = NotFondDataInfomation
        NOT_FOUNT_FILE = NotFondFileInfomation
        NOT_SELECTED = NotDesignateWarning
        REQUERED_FIELD = IndispensableWarning
        ENDDATE_REL_STARTDATE = DateTimeRangeWarning
        TOO_MUCH_CHARS = TextLengthWarning
        NOT_FOUND_PROD = ItemDataNothing
        ''' <summary>
        ''' Some targets have many aliases: ChangeSaveQuestion (3) has six. The value alone
        ''' therefore cannot show which name a caller used.
        ''' </summary>
        KakuninHenkou = ChangeSaveQuestion
        Ques_Modified = ChangeSaveQuestion
        AskCustomerSave = ChangeSaveQuestion
        ExitSave = ChangeSaveQuestion
        SaveChangeConfirm = ChangeSaveQuestion
        KakuninTouroku = DataRegistQuestion
        AskRegistration = DataRegistQuestion
        Save = SaveQuestion
        CheckSave = SaveQuestion
        DataRestore = RestoreQuestion
        DeleteSelect = DataDeleteQuestion
        DeleteConfirm = DataDeleteQuestion
        SaveConfirm = SaveFileOpenQuestion
        CompleteBackup = OkOperationInfomation
        ProcessComp = OkOperationInfomation
        SUCCESS = OkOperationInfomation
        Registered = OkRegistInfomation
        Information = NotFondDataInfomation
        AppearanceOfThereWasn = NotFondDataInfomation
        DidNotSelectAnyItem = NotDesignateWarning
        FileNotFound = NotFondFileInfomation
        FileOpenError = NgOperationInfomation
        ProcessExecutionErr = NgOperationInfomation
        ProcessSaveErr = NgOperationFileSaveInfomation
        Necessary = IndispensableWarning
        MaxLength = TextLengthWarning
    End Enum

    ''' <summary>
    ''' メッセージボックスのアイコン区分
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum MessageBoxIconMode
        ''' <summary>
        ''' Err is 0, Warn is 1, Info is 2 and Question is 3. Every later member is an alias of one
        ''' of these four.
        ''' </summary>
        Err
        Warn
        Info
        Question
        ''' <summary>
        ''' [Error] and [Stop] are written in brackets because Error and Stop are Visual Basic
        ''' keywords. Both equal Err, which is 0.
        ''' </summary>
        ERROR_ICON = Err
        [Error] = Err
        ErrorM = Err
        Critical = Err
        [Stop] = Err
        ModifiedError = Err
        WARNING = Warn
        Exclamation = Warn
        ExclamationForConfirm_YN = Warn
        INFORMATION = Info
        Informational = Info
        OK_DefaultInformation = Info
        Confirm = Question
    End Enum

    ''' <summary>
    ''' ソート条件
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum SortMode_Reports
        ''' <summary>
        ''' 来店日時順
        ''' </summary>
        ''' <remarks></remarks>
        InTime
        ''' <summary>
        ''' 退店日時順
        ''' </summary>
        ''' <remarks></remarks>
        OutTime
        ''' <summary>
        ''' 来場日時順
        ''' </summary>
        ''' <remarks></remarks>
        VisitTime
        ''' <summary>
        ''' 最終利用日順
        ''' </summary>
        ''' <remarks></remarks>
        LastUse
        ''' <summary>
        ''' No順
        ''' </summary>
        ''' <remarks></remarks>
        CustomerNo
        ''' <summary>
        ''' 名前順
        ''' </summary>
        ''' <remarks></remarks>
        CustomerName
        ''' <summary>
        ''' 名前（カナ）順
        ''' </summary>
        ''' <remarks></remarks>
        CustomerKana
        ''' <summary>
        ''' 商品順
        ''' </summary>
        ''' <remarks></remarks>
        ItemID
        ''' <summary>
        ''' 数量順
        ''' </summary>
        ''' <remarks></remarks>
        ItemNum
        ''' <summary>
        ''' 単価順
        ''' </summary>
        ''' <remarks></remarks>
        Price
        ''' <summary>
        ''' 前回比較
        ''' </summary>
        ''' <remarks></remarks>
        LastBuy
    End Enum

End Class

Public Class GetEnumLiteral

    ''' <summary>
    ''' 性別の日本語文字列への変換 
    ''' </summary>
    ''' <param name="enumSex">性別 </param>
    ''' <returns>変換文字列</returns>
    ''' <remarks></remarks>
    Public Shared Function GetSex(ByVal enumSex As EnumDef.Sex) As String

        ' Values outside 1 to 3 reach Case Else and give an empty string.
        Select Case enumSex
            Case EnumDef.Sex.Male
                Return "男性"
            Case EnumDef.Sex.Female
                Return "女性"
            Case EnumDef.Sex.Corporation
                Return "法人"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' 血液型の日本語文字列取得
    ''' </summary>
    ''' <param name="enumBlood"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetBloodType(ByVal enumBlood As EnumDef.BloodType) As String

        ' Unknown and any undefined value both give an empty string.
        Select Case enumBlood
            Case EnumDef.BloodType.A
                Return "A型"
            Case EnumDef.BloodType.B
                Return "B型"
            Case EnumDef.BloodType.O
                Return "O型"
            Case EnumDef.BloodType.AB
                Return "AB型"
            Case EnumDef.BloodType.Unknown
                Return ""
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' 星座の日本語文字列取得
    ''' </summary>
    ''' <param name="enumHoroscope"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetHoroscope(ByVal enumHoroscope As EnumDef.Horoscope) As String

        ' Unknown (13) and any undefined value fall through to Case Else.
        Select Case enumHoroscope
            Case EnumDef.Horoscope.Aries 'おひつじ
                Return "おひつじ"
            Case EnumDef.Horoscope.Taurus 'おうし
                Return "おうし"
            Case EnumDef.Horoscope.Gemini 'ふたご
                Return "ふたご"
            Case EnumDef.Horoscope.Cancer 'かに
                Return "かに"
            Case EnumDef.Horoscope.Leo    'しし
                Return "しし"
            Case EnumDef.Horoscope.Virgo 'おとめ
                Return "おとめ"
            Case EnumDef.Horoscope.Libra 'てんびん
                Return "てんびん"
            Case EnumDef.Horoscope.Scorpius 'さそり
                Return "さそり"
            Case EnumDef.Horoscope.Sagittarius 'いて
                Return "いて"
            Case EnumDef.Horoscope.Capricornus 'やぎ
                Return "やぎ"
            Case EnumDef.Horoscope.Aquarius 'みずがめ
                Return "みずがめ"
            Case EnumDef.Horoscope.Pisces 'うお
                Return "うお"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' The function is declared without a return type, so it returns an Object that holds a String.
    ''' Callers convert the result with CStr or with string concatenation.
    ''' </summary>
    Public Shared Function ProdcutName(ByVal prd As EnumDef.ProductName)
        ' An unmatched value leaves String.Empty. The alias at value 3 returns the same text as
        ' the third member.
        Dim strProdcutName As String = String.Empty
        Select Case prd
            Case EnumDef.ProductName.RhythmSales
                strProdcutName = "RhythmSales"
            Case EnumDef.ProductName.RhythmCustomer
                strProdcutName = "RhythmCustomer"
            Case EnumDef.ProductName.RhythmDB
                strProdcutName = "RhythmDB"
            Case EnumDef.ProductName.RhythmSalesPro
                strProdcutName = "RhythmSalesPro"
            Case EnumDef.ProductName.RhythmDBPro
                strProdcutName = "RhythmDBPro"
        End Select

        Return strProdcutName
    End Function

End Class
