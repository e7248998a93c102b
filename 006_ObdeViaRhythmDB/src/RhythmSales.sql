-- The RhythmSales database (the setup package once shipped it as a Jet file; here SQLite).
-- The build turns this file into RhythmSales next to the program.
CREATE TABLE [Control] (
    keyword TEXT(50) NOT NULL PRIMARY KEY,
    [value] TEXT(50) CHECK (length([value]) <= 50)
);

CREATE TABLE Customer (
    CustomerID INTEGER PRIMARY KEY AUTOINCREMENT,
    CustomerNo INT,
    CustomerName TEXT,
    CustomerKana TEXT,
    Birthday TEXT,
    Horoscope TINYINT,
    Sex TINYINT,
    BloodType TINYINT,
    ZipCode TEXT,
    Address1 TEXT,
    Address2 TEXT,
    Address3 TEXT,
    TelNo TEXT,
    FaxNo TEXT,
    KeitaiNo TEXT,
    MailAddress1 TEXT,
    MailSendDiv1 TINYINT,
    MailAddress2 TEXT,
    MailSendDiv2 TINYINT,
    Occupation INT,
    OfficeName TEXT,
    OfficeZipCode TEXT,
    OfficeAddress1 TEXT,
    OfficeAddress2 TEXT,
    OfficeAddress3 TEXT,
    OfficeSection TEXT,
    OfficePost TEXT,
    OfficeTelNo TEXT,
    OfficeFaxNo TEXT,
    OfficeURL TEXT,
    Remarks TEXT,
    Enquete1 INT,
    Enquete2 INT,
    Enquete3 INT,
    Enquete4 INT,
    Enquete5 INT,
    Media INT,
    MediaDetail TEXT,
    DMSendDiv TINYINT,
    PostcardSendDiv TINYINT,
    SendToDiv TINYINT,
    MemorialDay1 TEXT,
    MemorialDay2 TEXT,
    MemorialDay3 TEXT,
    MemorialDay4 TEXT,
    MemorialDay5 TEXT,
    MemorialDayName1 TEXT,
    MemorialDayName2 TEXT,
    MemorialDayName3 TEXT,
    MemorialDayName4 TEXT,
    MemorialDayName5 TEXT,
    PictureFileName1 TEXT,
    PictureFileName2 TEXT,
    PictureComment1 TEXT,
    PictureComment2 TEXT,
    Condition INT
);

CREATE TABLE CustomerNote (
    CustomerID INT NOT NULL,
    LineNo INT NOT NULL,
    ActDate TEXT,
    NoteTitle TEXT(50),
    NoteDetail TEXT,
    FilePath TEXT,
    PRIMARY KEY (CustomerID, LineNo)
);

-- NameDiv 1 occupation, 2 media, 3 condition, 20 questionnaire titles, 21-25 their answers.
CREATE TABLE NameSetting (
    NameDiv TINYINT NOT NULL,
    NameID INT NOT NULL,
    NameStr TEXT(50),
    PRIMARY KEY (NameDiv, NameID)
);

CREATE TABLE ZipCode (
    ZipCode TEXT,
    PrefName TEXT,
    CityName TEXT,
    TownName TEXT
);

-- Owner keywords the program reads as Rows(0) without creating them.
INSERT INTO [Control] (keyword) VALUES
    ('OwnerName'), ('OwnerKana'), ('OwnerBirthday'), ('OwnerZipCode'),
    ('OwnerAddress1'), ('OwnerAddress2'), ('OwnerAddress3'), ('OwnerTelNo'),
    ('OwnerKeitaiNo'), ('OwnerMailAddress1'), ('OwnerURL');
