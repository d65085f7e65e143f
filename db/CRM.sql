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
    Yahoo varchar(100) NULL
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
