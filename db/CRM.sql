-- The CRM database shared by the import wizard and the CRM, in plain T-SQL.
-- Batches are split by lines holding only GO.

CREATE TABLE QCF220 (
    PersonID varchar(10) NOT NULL PRIMARY KEY,
    ChnName nvarchar(10) NULL,
    EngName varchar(100) NULL,
    NickName nvarchar(10) NULL,
    Mobile varchar(10) NULL,
    CompanyName nvarchar(50) NULL,
    UnifyNo varchar(8) NULL,
    URL varchar(50) NULL,
    CompanyEmail varchar(100) NULL,
    Department nvarchar(10) NULL,
    BossName nvarchar(10) NULL,
    ChnTitle nvarchar(20) NULL,
    EngTitle nvarchar(20) NULL,
    Post1 varchar(10) NULL,
    ConnAddress nvarchar(50) NULL,
    Post2 varchar(10) NULL,
    HomeAddress nvarchar(50) NULL,
    Post3 varchar(10) NULL,
    CompanyAddress nvarchar(50) NULL,
    DayTel varchar(20) NULL,
    NightTel varchar(20) NULL,
    CompanyTel varchar(20) NULL,
    Fax varchar(20) NULL,
    IM varchar(100) NULL,
    Email varchar(100) NULL,
    ICQ varchar(100) NULL,
    MSN varchar(100) NULL,
    Yahoo varchar(100) NULL,
    -- The CRM's columns: codes, combo positions (FM, MasterEmail, Constellation, Marriage, Escuage),
    -- dates as yyyy/MM/dd text, reminders.
    RelationID varchar(10) NULL,
    CategoryNo1 varchar(10) NULL,
    CategoryNo2 varchar(10) NULL,
    LevelNo varchar(10) NULL,
    IndustryNo varchar(10) NULL,
    EduNo varchar(10) NULL,
    FM int NULL DEFAULT 0,
    MasterEmail int NULL DEFAULT 0,
    Birthday varchar(10) NULL,
    Constellation int NULL DEFAULT 0,
    Birthplace nvarchar(20) NULL,
    Blood nvarchar(10) NULL,
    IdentidyNo varchar(10) NULL,
    Cha nvarchar(10) NULL,
    Marriage int NULL DEFAULT 0,
    SpouseName nvarchar(10) NULL,
    Belieft nvarchar(20) NULL,
    Corperation nvarchar(100) NULL,
    Escuage int NULL DEFAULT 0,
    Clan nvarchar(20) NULL,
    Interest nvarchar(100) NULL,
    Skill nvarchar(100) NULL,
    Fond nvarchar(100) NULL,
    IsDead bit NULL DEFAULT 0,
    DeadDate varchar(10) NULL,
    MariageDate varchar(10) NULL,
    ImportantDate varchar(10) NULL,
    VisitCycle int NULL DEFAULT 0,
    LastVisitDate varchar(10) NULL,
    PurchaseCycle int NULL DEFAULT 0,
    LastPurchaseDate varchar(10) NULL,
    ContributionAMT int NULL DEFAULT 0,
    CreateDate varchar(10) NULL,
    EditDate varchar(10) NULL,
    Descriptions nvarchar(200) NULL,
    Notes nvarchar(200) NULL,
    RBirthday bit NULL DEFAULT 0,
    RMarriageDate bit NULL DEFAULT 0,
    RImportantDate bit NULL DEFAULT 0,
    RBDays int NULL DEFAULT 0,
    RMDays int NULL DEFAULT 0,
    RIDays int NULL DEFAULT 0,
    RBDescriptions nvarchar(100) NULL,
    RMDescriptions nvarchar(100) NULL,
    RIDescriptions nvarchar(100) NULL
)
GO

CREATE TABLE EmailGroupMember (
    Group_ID varchar(30) NOT NULL,
    User_Email varchar(75) NOT NULL,
    User_Name varchar(50) NULL,
    PRIMARY KEY (Group_ID, User_Email)
)
GO

CREATE PROCEDURE sp_AddNewQCF220
    @PersonID varchar(10), @ChnName nvarchar(10), @EngName varchar(100), @NickName nvarchar(10),
    @Mobile varchar(10), @CompanyName nvarchar(50), @UnifyNo varchar(8), @URL varchar(50),
    @CompanyEmail varchar(100), @Department nvarchar(10), @BossName nvarchar(10),
    @ChnTitle nvarchar(20), @EngTitle nvarchar(20), @Post1 varchar(10), @ConnAddress nvarchar(50),
    @Post2 varchar(10), @HomeAddress nvarchar(50), @Post3 varchar(10), @CompanyAddress nvarchar(50),
    @DayTel varchar(20), @NightTel varchar(20), @CompanyTel varchar(20), @Fax varchar(20),
    @IM varchar(100), @Email varchar(100), @ICQ varchar(100), @MSN varchar(100), @Yahoo varchar(100)
AS
INSERT INTO QCF220 (PersonID, ChnName, EngName, NickName, Mobile, CompanyName, UnifyNo, URL,
    CompanyEmail, Department, BossName, ChnTitle, EngTitle, Post1, ConnAddress, Post2, HomeAddress,
    Post3, CompanyAddress, DayTel, NightTel, CompanyTel, Fax, IM, Email, ICQ, MSN, Yahoo)
VALUES (@PersonID, @ChnName, @EngName, @NickName, @Mobile, @CompanyName, @UnifyNo, @URL,
    @CompanyEmail, @Department, @BossName, @ChnTitle, @EngTitle, @Post1, @ConnAddress, @Post2, @HomeAddress,
    @Post3, @CompanyAddress, @DayTel, @NightTel, @CompanyTel, @Fax, @IM, @Email, @ICQ, @MSN, @Yahoo)
GO

CREATE PROCEDURE sp_InsertEmailGroupMember
    @Group_ID varchar(30), @User_Email varchar(75), @User_Name varchar(50)
AS
INSERT INTO EmailGroupMember (Group_ID, User_Email, User_Name) VALUES (@Group_ID, @User_Email, @User_Name)
GO

-- The CRM's code tables: relation, category 1 and 2, level, industry, education.
CREATE TABLE QCF100 (RelationID varchar(10) NOT NULL PRIMARY KEY, RelationName nvarchar(20) NULL)
GO
CREATE TABLE QCF110 (CategoryNo1 varchar(10) NOT NULL PRIMARY KEY, CategoryName1 nvarchar(20) NULL)
GO
CREATE TABLE QCF120 (CategoryNo2 varchar(10) NOT NULL PRIMARY KEY, CategoryName2 nvarchar(20) NULL)
GO
CREATE TABLE QCF130 (LevelNo varchar(10) NOT NULL PRIMARY KEY, LevelName nvarchar(20) NULL)
GO
CREATE TABLE QCF140 (IndustryNo varchar(10) NOT NULL PRIMARY KEY, IndustryName nvarchar(20) NULL)
GO
CREATE TABLE QCF150 (EduNo varchar(10) NOT NULL PRIMARY KEY, EduName nvarchar(20) NULL)
GO

-- Settings the CRM keeps between runs (tree width, open tree).
CREATE TABLE SysParameter (ParName varchar(50) NOT NULL PRIMARY KEY, ParValue nvarchar(200) NULL)
GO

-- A person's photo and business card.
CREATE TABLE QCF221 (PersonID varchar(10) NOT NULL PRIMARY KEY, Photo image NULL)
GO
CREATE TABLE QCF300 (PersonID varchar(10) NOT NULL PRIMARY KEY, FrontImage image NULL, BackImage image NULL, Notes nvarchar(200) NULL)
GO

-- A person's family, experience, relationships (PID: the related person) and education. A family,
-- experience or education row is found by its SeqNo, which the database numbers.
CREATE TABLE QCF302 (PersonID varchar(10) NOT NULL, KinName nvarchar(20) NULL, Relation nvarchar(10) NULL, CompanyName nvarchar(50) NULL,
    Interest nvarchar(100) NULL, Birthday varchar(10) NULL, Tel varchar(20) NULL, Notes nvarchar(200) NULL, SeqNo int IDENTITY(1,1) PRIMARY KEY)
GO
CREATE TABLE QCF303 (PersonID varchar(10) NOT NULL, BegDate varchar(10) NULL, EndDate varchar(10) NULL, Content nvarchar(200) NULL, Notes nvarchar(200) NULL,
    SeqNo int IDENTITY(1,1) PRIMARY KEY)
GO
CREATE TABLE QCF304 (PersonID varchar(10) NOT NULL, PID varchar(10) NOT NULL, RelationID varchar(10) NULL, Notes nvarchar(200) NULL,
    PRIMARY KEY (PersonID, PID))
GO
CREATE TABLE QCF305 (PersonID varchar(10) NOT NULL, EduNo varchar(10) NULL, School nvarchar(50) NULL, ColDepartment nvarchar(50) NULL, Notes nvarchar(200) NULL,
    SeqNo int IDENTITY(1,1) PRIMARY KEY)
GO

-- A few codes to start with.
INSERT INTO QCF100 (RelationID, RelationName) VALUES ('01', N'朋友')
INSERT INTO QCF100 (RelationID, RelationName) VALUES ('02', N'同事')
INSERT INTO QCF100 (RelationID, RelationName) VALUES ('03', N'親戚')
INSERT INTO QCF110 (CategoryNo1, CategoryName1) VALUES ('A', N'客戶')
INSERT INTO QCF110 (CategoryNo1, CategoryName1) VALUES ('B', N'廠商')
INSERT INTO QCF120 (CategoryNo2, CategoryName2) VALUES ('A1', N'重要')
INSERT INTO QCF120 (CategoryNo2, CategoryName2) VALUES ('A2', N'一般')
INSERT INTO QCF130 (LevelNo, LevelName) VALUES ('1', N'高')
INSERT INTO QCF130 (LevelNo, LevelName) VALUES ('2', N'中')
INSERT INTO QCF140 (IndustryNo, IndustryName) VALUES ('IT', N'資訊')
INSERT INTO QCF140 (IndustryNo, IndustryName) VALUES ('MF', N'製造')
INSERT INTO QCF150 (EduNo, EduName) VALUES ('U', N'大學')
INSERT INTO QCF150 (EduNo, EduName) VALUES ('M', N'碩士')
GO

-- The reports of a person's dealings: visits (QCF240), wedding and funeral courtesies
-- (QCF260) and gift money received and given (QCF270); dates as yyyy/MM/dd text.
CREATE TABLE QCF240 (PersonID varchar(10) NOT NULL, VisitDate varchar(10) NULL, Subject nvarchar(50) NULL, Content nvarchar(200) NULL, Notes nvarchar(200) NULL)
GO
CREATE TABLE QCF260 (PersonID varchar(10) NOT NULL, EventDate varchar(10) NULL, EventType nvarchar(10) NULL, Content nvarchar(200) NULL, Notes nvarchar(200) NULL)
GO
CREATE TABLE QCF270 (PersonID varchar(10) NOT NULL, GiftDate varchar(10) NULL, Occasion nvarchar(50) NULL, Received int NULL DEFAULT 0, Given int NULL DEFAULT 0,
    Notes nvarchar(200) NULL)
GO
