-- The clock database (DSN cyretia): staff, their clocking state, history and running totals.
-- Dates and hours are text, as the programs write them. Applied once, to a new database.
CREATE TABLE Company (
    CompanyID int IDENTITY(1,1) PRIMARY KEY,
    Company_Name nvarchar(100) NULL)
GO
CREATE TABLE Person (
    PersonID int IDENTITY(1,1) PRIMARY KEY,
    Person_QuickAccess nvarchar(50) NULL,
    Person_FirstName nvarchar(50) NULL,
    Person_LastName nvarchar(50) NULL,
    Person_Disabled bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Clock (
    TinaID int IDENTITY(1,1) PRIMARY KEY,
    PersonID int NOT NULL,
    Tina_LoginDate nvarchar(50) NULL,
    Tina_LogoutDate nvarchar(50) NULL,
    Tina_LoginCheck bit NOT NULL DEFAULT 0,
    Tina_LogoutCheck bit NOT NULL DEFAULT 1,
    Tina_Reason nvarchar(100) NULL,
    Tina_HrsWorked nvarchar(50) NULL,
    Tina_TotalHrsWorked nvarchar(50) NULL)
GO
CREATE TABLE Clock1 (
    Tina1_TinaID int NOT NULL,
    PersonID int NOT NULL,
    Tina_Date nvarchar(50) NULL,
    Tina_LoginDate1 nvarchar(50) NULL,
    Tina_LogoutDate1 nvarchar(50) NULL,
    Tina_LoginCheck1 bit NOT NULL DEFAULT 0,
    Tina_LogoutCheck1 bit NOT NULL DEFAULT 0,
    Tina_Reason1 nvarchar(100) NULL,
    Tina_HrsWorked1 nvarchar(50) NULL,
    Tina_TotalHrsWorked1 nvarchar(50) NULL,
    Tina_year int NULL)
GO
CREATE TABLE ClockSum (
    TinaSum_TinaID int IDENTITY(1,1) PRIMARY KEY,
    PersonID int NOT NULL,
    Tina_LoginDates nvarchar(50) NULL,
    Tina_LogoutDates nvarchar(50) NULL,
    Tina_LoginChecks bit NOT NULL DEFAULT 0,
    Tina_LogoutChecks bit NOT NULL DEFAULT 1,
    Tina_Reasons nvarchar(100) NULL,
    Tina_HrsWorkeds nvarchar(50) NULL,
    Tina_TotalHrsWorkeds nvarchar(50) NULL)
GO
CREATE TABLE ClockForlogins (
    Tina1_TinaID int NULL,
    PersonID int NULL,
    Name nvarchar(50) NULL,
    Surname nvarchar(50) NULL,
    Tina_LoginDate1 nvarchar(50) NULL,
    Tina_LogoutDate1 nvarchar(50) NULL,
    Tina_LoginCheck1 bit NULL,
    Tina_LogoutCheck1 bit NULL,
    Tina_Reason1 nvarchar(100) NULL,
    Tina_HrsWorked1 nvarchar(50) NULL,
    Tina_TotalHrsWorked1 nvarchar(50) NULL)
GO
CREATE TABLE LogoutReason (
    LogoutID int IDENTITY(1,1) PRIMARY KEY,
    LogoutReason nvarchar(100) NULL)
GO
CREATE VIEW VClockSum AS SELECT * FROM ClockSum
GO
INSERT INTO LogoutReason (LogoutReason) VALUES ('Lunch'), ('Going Home'), ('Meeting'), ('Sick')
GO
