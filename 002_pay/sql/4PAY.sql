-- The payroll database (DSN 4PAY): the tables and views that 002_pay reads and writes on its payroll connection,
-- and the lookup rows the program reads but cannot add. Applied once, to a new database. Start_Date/End_Date of
-- Wages are text ('yyyy/MM/dd'), as the code writes and reads them; other dates are datetime.
CREATE TABLE Company (CompanyID int PRIMARY KEY, Company_Name nvarchar(100), Company_PhysicalAddress nvarchar(255),
  Company_PostalAddress nvarchar(255), Company_PosHeading2 nvarchar(100), Company_PosHeading3 nvarchar(100),
  Company_Telephone nvarchar(50), Company_Fax nvarchar(50), Company_Email nvarchar(100), Company_TaxNumber nvarchar(50),
  Company_BackupPath nvarchar(255), Company_DayEndID nvarchar(20), Active bit NOT NULL DEFAULT 1)
GO
CREATE TABLE CompanyExt (CompanyID int PRIMARY KEY, Company_VNO nvarchar(50), VeriDt nvarchar(255), VerCompanyExt nvarchar(255))
GO
CREATE TABLE CompanyData (CompanyData_ID int PRIMARY KEY, CompanyID int, YearFrom nvarchar(20), YearTo nvarchar(20),
  PayInterval nvarchar(20), PayFrequencyID int, CarryOverLeaveDays bit, CalculateUIF bit, CalculateTax bit,
  WeeklyPayDay nvarchar(20), Mon bit, Tues bit, Wed bit, Thurs bit, Fri bit, Sat bit, Sun bit, LeaveDueAfter int,
  Is4ClockInstalled bit, UsePersonHours bit NOT NULL DEFAULT 0, CompanyData_NormalHours float, CompanyData_Period int,
  CompanyData_PeriodsinYear int, CompanyData_Start_of_week_from_Sunday int, Company_UIF_Ceiling money, CompanyData_Year int,
  WeeklyHours float, WeeklyPeriodsInAYear int, WeeklyPeriodNo int, SystemMajor int, SystemMinor int, SystemRevision int,
  EmployeeUIFRate float, EmployerUIFRate float)
GO
CREATE TABLE CompanyContributions (CompanyID int PRIMARY KEY, UIFPercAmount int, UIFRate float, EmployeeUIFPercAmount int,
  EmployeeUIFRate float)
GO
CREATE TABLE POS (POSID int IDENTITY(1,1) PRIMARY KEY, POS_Name nvarchar(50), POS_IPAddress nvarchar(50), POS_Code nvarchar(100))
GO
CREATE TABLE Menus (MenuID int PRIMARY KEY, MnuName nvarchar(50), MnuCaption nvarchar(100), Mnu_Bit int)
GO
CREATE TABLE SecurityBit (SecurityBitID int PRIMARY KEY, SecurityBit_Value int, SecurityBit_Name nvarchar(50), SecurityBit_Type int)
GO
CREATE TABLE UserGroups (GroupID int PRIMARY KEY, GroupName nvarchar(50))
GO
CREATE TABLE GroupMenus (MenuID int, GroupID int)
GO
CREATE TABLE UserPasswords (UserID int IDENTITY(1,1) PRIMARY KEY, UserName nvarchar(50) UNIQUE, FirstName nvarchar(50),
  LastName nvarchar(50), User_Password nvarchar(50), Disabled bit NOT NULL DEFAULT 0, Hidden bit NOT NULL DEFAULT 0,
  CompanyID int, SecurityBit int, GroupID int NOT NULL DEFAULT 1)
GO
CREATE TABLE PayFrequencies (PayFrequencyID int PRIMARY KEY, PayFrequency nvarchar(20))
GO
CREATE TABLE WeekDays (WeekDayID int PRIMARY KEY, WeekDayName nvarchar(20))
GO
CREATE TABLE PERIODS (PeriodID int, Description nvarchar(20), TypeID int, PRIMARY KEY (TypeID, PeriodID))
GO
CREATE TABLE Person (PersonID int IDENTITY(1,1) PRIMARY KEY, CompanyID int, Person_Title nvarchar(20),
  Person_FirstName nvarchar(50), Person_LastName nvarchar(50), Person_Position nvarchar(50), Person_IDNo nvarchar(20),
  Person_QuickAccess nvarchar(50), Person_Disabled bit NOT NULL DEFAULT 0, Person_Email nvarchar(100), Person_Cell nvarchar(20),
  Person_Telephone nvarchar(20), Person_UserID nvarchar(50), Person_Password nvarchar(50), POSPersonID int)
GO
CREATE TABLE PersonData (PersonData_PersonID int PRIMARY KEY, EmployeeNo nvarchar(20), PersonData_Salary money NOT NULL DEFAULT 0,
  PersonData_Interval nvarchar(20), PersonHours float NOT NULL DEFAULT 0, PersonData_Loan money NOT NULL DEFAULT 0,
  PersonData_CustomerID int, Person_PayMethod nvarchar(20) NOT NULL DEFAULT 'Cash', TransferPercAmountID int NOT NULL DEFAULT 1,
  TransferValue float NOT NULL DEFAULT 0, CalcTax bit NOT NULL DEFAULT 1, CalcUIF bit NOT NULL DEFAULT 1,
  PersonData_DOB datetime, PersonData_EmployDate datetime, PersonData_ResignDate datetime, PersonData_Sex nvarchar(10),
  PersonData_Race nvarchar(50), PersonData_RaceCode nvarchar(10), PersonData_MStatus nvarchar(50),
  PersonData_MStatusCode nvarchar(10), PersonData_Children int, PersonData_BankName nvarchar(50), PersonData_BankCode nvarchar(20),
  PersonData_AccountName nvarchar(50), PersonData_AccountNumber nvarchar(30), PersonData_Address1 nvarchar(100),
  PersonData_Address2 nvarchar(100), PersonData_Address3 nvarchar(100), PersonData_Code nvarchar(10), PersonData_Leave float,
  PersonData_SickLeave float, PersonData_LeaveBalance float, PersonData_Department nvarchar(50), PersonData_DepartmentC nvarchar(10),
  PersonData_OCName nvarchar(50), PersonData_OCTell nvarchar(20), PersonData_OCRelation nvarchar(50), TaxNumber nvarchar(20),
  Search_Pool nvarchar(255))
GO
CREATE TABLE Person_WorkingDays (PersonID int PRIMARY KEY, Mon bit, Tue bit, Wed bit, Thur bit, Fri bit, Sat bit, Sun bit)
GO
CREATE TABLE Department (DepartmentID int IDENTITY(1,1) PRIMARY KEY, Department_Name nvarchar(50), CompanyID int)
GO
CREATE TABLE Positions (PositionID int IDENTITY(1,1) PRIMARY KEY, Position nvarchar(50), CompanyID int)
GO
CREATE TABLE Race (RaceID int PRIMARY KEY, Race_Name nvarchar(50), Race_Code nvarchar(10))
GO
CREATE TABLE MStatus (MStatusID int PRIMARY KEY, MStatus_Name nvarchar(50), MStatus_Code nvarchar(10))
GO
CREATE TABLE PercAmounts (PercAmountID int PRIMARY KEY, PercAmount nvarchar(20))
GO
CREATE TABLE EarningTypes (EarningTypeID int PRIMARY KEY, EarningType nvarchar(50))
GO
CREATE TABLE DeductionTypes (DeductionTypeID int PRIMARY KEY, DeductionDescr nvarchar(50))
GO
CREATE TABLE Addition (AdditionID int IDENTITY(1,1) PRIMARY KEY, Addition_Code nvarchar(10), Addition_Name nvarchar(50),
  PercAmountID int, EarningTypeID int, Active bit, Visible bit, Editable bit, CompanyID int)
GO
CREATE TABLE Subtraction (SubtractionID int IDENTITY(1,1) PRIMARY KEY, Subtraction_Code nvarchar(10), Subtraction_Name nvarchar(50),
  PercAmountID int, DeductionTypeID int, Active bit, Visible bit, Editable bit, CompanyID int)
GO
CREATE TABLE CompanyAdditions (CodeID int PRIMARY KEY, Rate money, PercAmt int)
GO
CREATE TABLE CompanySubtractions (CodeID int PRIMARY KEY, Rate money, PercAmt int)
GO
CREATE TABLE EarnDeduct (EarnDeductID int, CodeID int, AddSubID int)
GO
CREATE TABLE CompanyEarnDeduct (AUTOID int PRIMARY KEY, Description nvarchar(50))
GO
CREATE TABLE PersonEarnDeduct (PersonID int, CodeID int, AddSubID int, CompanyEarnDeductID int)
GO
CREATE TABLE PersonAdd (PersonAddID int IDENTITY(1,1) PRIMARY KEY, PersonAdd_PersonID int, PersonAdd_AdditionID int,
  PersonAdd_AdditionCode nvarchar(10), PersonAdd_AdditionName nvarchar(50), PersonAdd_Amount money, Naration nvarchar(255),
  PercAmountID int NOT NULL DEFAULT 2, Percentage float DEFAULT 0, BasedOnID int)
GO
CREATE TABLE PersonSub (PersonSubID int IDENTITY(1,1) PRIMARY KEY, PersonSub_PersonID int, PersonSub_SubtractionID int,
  PersonSub_SubtractionCode nvarchar(10), PersonSub_SubtractionName nvarchar(50), PersonSub_Amount money, Naration nvarchar(255),
  PercAmountID int NOT NULL DEFAULT 2, Percentage float DEFAULT 0, BasedOnID int)
GO
CREATE TABLE Wages (WageID int IDENTITY(1,1) PRIMARY KEY, Wage_PersonID int, Wage_PayPeriod nvarchar(50), Wage_PayPeriodNumber int,
  [Interval] int, Start_Date nvarchar(30), End_Date nvarchar(30), PayDate datetime, WageType nvarchar(20),
  Processed bit NOT NULL DEFAULT 0, UserName nvarchar(50), Wage_LoanID int, Wage_PersonBHours float,
  Wage_PersonBSalary money, RegHRS float DEFAULT 0, HRS13 float DEFAULT 0,
  HRS15 float DEFAULT 0, HRS20 float DEFAULT 0, NSHRS float DEFAULT 0, TotalHRS float DEFAULT 0, HRSamount money DEFAULT 0,
  HRS13amount money DEFAULT 0, HRS15amount money DEFAULT 0, HRS20amount money DEFAULT 0, NSHRSamount money DEFAULT 0,
  TotHPay money DEFAULT 0, TotGPay money DEFAULT 0, TotAdd money DEFAULT 0, TotSub money DEFAULT 0, TotNetPay money DEFAULT 0,
  Tax money DEFAULT 0, UIF money DEFAULT 0, UIFTAX money DEFAULT 0, CashPaid money DEFAULT 0, BankTransfer money DEFAULT 0)
GO
CREATE TABLE WageAdd (WageAddID int IDENTITY(1,1) PRIMARY KEY, WageAdd_WageID int, WageAdd_PersonID int, WageAdd_AdditionID int,
  WageAdd_AdditionCode nvarchar(10), WageAdd_AdditionName nvarchar(50), WageAdd_Amount money, Naration nvarchar(255),
  PercAmountID int NOT NULL DEFAULT 2, Percentage float DEFAULT 0, BasedOnID int)
GO
CREATE TABLE WageSub (WageSubID int IDENTITY(1,1) PRIMARY KEY, WageSub_WageID int, WageSub_PersonID int, WageSub_SubtractionID int,
  WageSub_SubtractionCode nvarchar(10), WageSub_SubtractionName nvarchar(50), WageSub_Amount money, Naration nvarchar(255),
  PercAmountID int NOT NULL DEFAULT 2, Percentage float DEFAULT 0, BasedOnID int)
GO
CREATE TABLE AllAdd (AddID int IDENTITY(1,1) PRIMARY KEY, Add_WageID int, Add_AddCode nvarchar(10), Add_AddName nvarchar(50),
  Add_AddAmount money, Wage_PeriodNumber int)
GO
CREATE TABLE AllSub (SubID int IDENTITY(1,1) PRIMARY KEY, Sub_WageID int, Sub_SubCode nvarchar(10), Sub_SubName nvarchar(50),
  Sub_SubAmount money, Wage_PeriodNumber int)
GO
CREATE TABLE Coin (CoinID int IDENTITY(1,1) PRIMARY KEY, WageID int, WagePeriod_Number int, PersonID int, CoinTotal money,
  [200] int, [100] int, [50] int, [20] int, [10] int, [5] int, [2] int, [1] int, [050] int, [020] int, [010] int, [005] int,
  [002] int, [001] int)
GO
CREATE TABLE TaxTables (TaxID int IDENTITY(1,1) PRIMARY KEY, FrequencyID int, CompanyID int, [Min] float, [Max] float,
  Anual float, U65 float, O65 float, O75 float)
GO
CREATE TABLE Loan (LoanID int IDENTITY(1,1) PRIMARY KEY, Loan_PersonID int, Loan_Owed money)
GO
CREATE TABLE LoanTranTypes (LoanTranTypeID int PRIMARY KEY, TranType nvarchar(50), EffectOnBalance int)
GO
CREATE TABLE LoanTran (LoanTranID int IDENTITY(1,1) PRIMARY KEY, PersonID int, TranTypeID int, TranAmt money, TranDate datetime,
  Balance money DEFAULT 0, WagePeriodNumber int, WageID int NOT NULL DEFAULT 0)
GO
CREATE TABLE RepaymentIntervals (IntervalID int PRIMARY KEY, RepaymentInterval nvarchar(20))
GO
CREATE TABLE LoanAccDetails (LoanAccID int IDENTITY(1,1) PRIMARY KEY, PersonID int, LoanAmount money, DateTaken datetime,
  Interest float, Duration int, IntervalID int, RepaymentValue money)
GO
CREATE TABLE StockTran (StockTran_PersonID int, StockTran_WageID int)
GO
CREATE TABLE LeaveTypes (LeaveTypeID int IDENTITY(1,1) PRIMARY KEY, LeaveType nvarchar(50), Duration int, CompanyID int)
GO
CREATE TABLE LeaveTran (LeaveTranID int IDENTITY(1,1) PRIMARY KEY, PersonID int, WagePeriodNumber int, LeaveType int, Days int,
  DateStarted datetime, DateEnded datetime, Processed bit NOT NULL DEFAULT 0)
GO
CREATE TABLE Holidays (HolidayID int IDENTITY(1,1) PRIMARY KEY, Description nvarchar(100), HolidayDate datetime, CompanyID int,
  HolidayRate float)
GO
CREATE TABLE MedicalAidSchemes (PersonID int PRIMARY KEY, Scheme nvarchar(50), SubscriptionAmount money, EmployeeRate float,
  EmployerRate float, Percentage float, BasedOnID int, PercAmountID int, Naration nvarchar(255))
GO
CREATE TABLE PensionTypes (PensionTypeID int PRIMARY KEY, PensionType nvarchar(50))
GO
CREATE TABLE Pension (PensionID int IDENTITY(1,1) PRIMARY KEY, PersonID int, PensionTypeID int, Amount money, Percentage float,
  BasedOnID int, EmployeeRate float, EmployerRate float, PercAmount int, Naration nvarchar(255))
GO
CREATE TABLE PeriodEndLog (PeriodEndID int IDENTITY(1,1) PRIMARY KEY, PeriodEndDate datetime, PayInterval nvarchar(20),
  Wage_PayPeriodNumber int, UserID int, PeriodYear int)
GO
CREATE TABLE WageUpdated (CompanyID int)
GO
CREATE TABLE Warning (WarningID int IDENTITY(1,1) PRIMARY KEY, PersonID int, IssuedBy nvarchar(50), Designation nvarchar(50),
  Description nvarchar(1000), ActionToBeTaken nvarchar(1000), IssuedDate datetime, ExpiryDate datetime)
GO
CREATE TABLE LogoutReason (LogoutID int IDENTITY(1,1) PRIMARY KEY, LogoutReason nvarchar(100))
GO
CREATE TABLE VISADetails (VisaNo nvarchar(50), VisaPersonID int PRIMARY KEY, VisaDesc nvarchar(255), DocumentNo nvarchar(50),
  PermitNo nvarchar(50), Conditions nvarchar(255), VisaDateOfIssue datetime, VisaDateOfexpiry datetime, IssuedAt nvarchar(50),
  PassportDateOfIssue datetime, PassportDateOfexpiry datetime, Other nvarchar(255))
GO
CREATE TABLE Remarks (RemarkID int IDENTITY(1,1) PRIMARY KEY, Remark_PersonID int, DateOfremarks datetime, Notes nvarchar(1000),
  Username nvarchar(50))
GO
CREATE VIEW QRY_GET_Menus AS SELECT GroupMenus.GroupID, Menus.MenuID, Menus.MnuName FROM GroupMenus INNER JOIN Menus ON GroupMenus.MenuID = Menus.MenuID
GO
CREATE VIEW QRY_GET_USERS AS SELECT UserID, UserName, FirstName, LastName, Disabled FROM UserPasswords
GO
-- Each person's leave entitlement: the leave types (and durations) of the person's company.
CREATE VIEW PersonAllowedLeave AS SELECT Person.PersonID, LeaveTypes.LeaveTypeID, LeaveTypes.Duration FROM Person INNER JOIN LeaveTypes ON LeaveTypes.CompanyID = Person.CompanyID
GO
INSERT INTO Menus (MenuID, MnuName, MnuCaption, Mnu_Bit) VALUES
(1,'mnuWagesMaintenance','Wages Maintenance',1), (2,'mnuMaintainStaticInformation','Maintain Static Information',1),
(3,'mnuMaintainWeeklyInputs','Maintain Periodic Inputs',1), (4,'mnuClockSummary','Clock Summary',1),
(5,'mnuLeavemanagement','Leave Inputs',1), (6,'mnuEditAdditionList','Edit Addition List',1),
(7,'mnuEditSubtractionList','Edit Subtraction List',1), (8,'mnuHolidaySetup','Edit Holidays',1),
(9,'mnuDepartments','Edit Departments',1), (10,'mnuPositions','Edit Positions',1),
(11,'mnuWageMaintenanceConfig','Configuration',1), (12,'MenuItem2','Employee Detail List',1),
(13,'mnuUpdate','Update',2), (14,'mnuWagePeriodUpdate','Wage Period Update',2), (15,'mnuEditreasons','Edit Reasons',2),
(16,'mnuMonthendRun','Run Month End',2), (17,'mnuBackUpDB','Backup Database',8), (18,'mnuPermissions','Permissions',2),
(19,'mnuReport','Reports',4), (20,'mnuCheckStaffStatus','Check Staff Status',4),
(21,'mnuSummaryReportforSelectedEmployee','Summary Report for Selected Employee',4),
(22,'mnuDetailReportforSelectedEmployee','Detail Report For Selected Employee',4),
(23,'mnuSummaryReportForAll','Summary Report For All',4), (24,'MenuItem4','Employee Clock Report',4),
(25,'mnuDetailReportForAll','Detail Report For All',4), (26,'mnuLoanTranReport','Loan Transaction Report',4),
(27,'mnuLeaverpt','Leave Report',4), (28,'mnuLeaverptforselectedemployee','Leave Report for Selected employee',4),
(29,'mnuWeeklyReports','Periodic Reports',4), (30,'mnuPrintWageSlips','Print Wage Slips',4),
(31,'mnuPrintCoinage','Print Coinage Analysis Report',4), (32,'mnuReportsPrintBanks','Print Bank Transfers',4),
(33,'mnuReportWeeklyUif','UIF',4), (34,'mnuReportWeeklyTax','Tax',4), (35,'mnuReportWeeklyHours','Hours',4),
(36,'mnuReportWeeklyTotals','Totals',4), (37,'mnuAdditionsReport','Additions Report',4),
(38,'mnuDeductionsrpt','Deductions Report',4), (39,'mnuContributionsRpt','Contributions Report',4),
(40,'mnuReportStockDeductions','Stock Deductions',4), (41,'mnuReportYearlyTotal','Yearly Reports',4),
(42,'mnuIRP5','IRP 5 Report',4), (43,'mnuUIF','UIF',4), (44,'mnuTax','Tax',4), (45,'mnuHours','Hours',4),
(46,'mnuTotals','Totals',4), (47,'mnuAdditions','Additions',4), (48,'mnuDeductions','Deductions',4),
(49,'BankTransfers','Bank Transfers',4), (50,'mnuContributions','Contributions',4), (51,'mnuUtilities','Utilities',8),
(52,'mnuSettings','Company Parameters',8), (53,'MenuItem1','Maintain Terminals',8),
(54,'mnuCSVFile','Create CSV file',8), (55,'mnuExportCSV','Export CSV',8),
(56,'mnumaintainPasswords','Mantain Passwords',8), (57,'mnu4PAYAgreement','4PAY Agreement',8),
(58,'mnu4PaySettlement','4PAY Settlement',8), (59,'mnu4PAYWarning','4PAY Warning',8),
(60,'mnu4PAYLeaveform','4PAY Leave Form',8), (61,'MenuItem3','Import Hours',8),
(62,'MenuItem5','Import Employee Details',8), (63,'mnurestorebackup','Restore Database',8),
(64,'MnuBackup','Backup Database',8), (65,'MenuItem7','Leave Types',8), (66,'mnuPeriodEnd','Period End',16),
(67,'mnuRunPeriodEnd','Run Period End',16), (68,'mnuHelp','Help',32), (69,'MnuAbout4PAY','About 4PAY',32),
(70,'mnushowHelp','Show Help',32), (71,'MenuItem6','Check For Update',32),
(72,'MenuItem8','Download Latest 4PAY Upgrade',32), (73,'MenuItem9','View EULA',32),
(74,'MenuItem10','Verify License',32)
GO
INSERT INTO SecurityBit (SecurityBitID, SecurityBit_Value, SecurityBit_Name, SecurityBit_Type) VALUES
(1,1,'Wages Maintenance',0), (2,2,'Update',0), (3,4,'Reports',0), (4,8,'Utilities',0), (5,16,'Period End',0), (6,32,'Help',0)
INSERT INTO UserGroups (GroupID, GroupName) VALUES (1,'Administrators'), (2,'Users')
INSERT INTO POS (POS_Name, POS_IPAddress) VALUES ('Server','localhost')
INSERT INTO GroupMenus (MenuID, GroupID) SELECT MenuID, 1 FROM Menus
INSERT INTO PayFrequencies (PayFrequencyID, PayFrequency) VALUES (1,'Weekly'), (2,'Fortnightly'), (3,'Monthly')
INSERT INTO WeekDays (WeekDayID, WeekDayName) VALUES
(1,'Sunday'), (2,'Monday'), (3,'Tuesday'), (4,'Wednesday'), (5,'Thursday'), (6,'Friday'), (7,'Saturday')
INSERT INTO Race (RaceID, Race_Name, Race_Code) VALUES (1,'African','A'), (2,'Coloured','C'), (3,'Indian','I'), (4,'White','W')
INSERT INTO MStatus (MStatusID, MStatus_Name, MStatus_Code) VALUES (1,'Single','S'), (2,'Married','M'), (3,'Divorced','D'), (4,'Widowed','W')
INSERT INTO PercAmounts (PercAmountID, PercAmount) VALUES (2,'Amount'), (3,'Percentage')
INSERT INTO EarningTypes (EarningTypeID, EarningType) VALUES (1,'Earning'), (4,'Fringe Benefit'), (5,'Non-Taxable')
INSERT INTO DeductionTypes (DeductionTypeID, DeductionDescr) VALUES (1,'Deduction'), (3,'Contribution')
INSERT INTO CompanyEarnDeduct (AUTOID, Description) VALUES (1,'Basic Salary'), (2,'Basic + Additions'), (3,'Basic + Additions - Deductions')
INSERT INTO LogoutReason (LogoutReason) VALUES ('Lunch'), ('Going Home'), ('Meeting'), ('Sick')
INSERT INTO PensionTypes (PensionTypeID, PensionType) VALUES (1,'Pension Fund'), (2,'Provident Fund')
INSERT INTO LoanTranTypes (LoanTranTypeID, TranType, EffectOnBalance) VALUES (1,'Loan',1), (2,'Repayment',-1)
INSERT INTO RepaymentIntervals (IntervalID, RepaymentInterval) VALUES (1,'Weekly'), (2,'Monthly')
INSERT INTO PERIODS (PeriodID, Description, TypeID) VALUES
(1,'January',1), (2,'February',1), (3,'March',1), (4,'April',1), (5,'May',1), (6,'June',1), (7,'July',1),
(8,'August',1), (9,'September',1), (10,'October',1), (11,'November',1), (12,'December',1), (1,'Week 1',2),
(2,'Week 2',2), (3,'Week 3',2), (4,'Week 4',2), (5,'Week 5',2), (6,'Week 6',2), (7,'Week 7',2), (8,'Week 8',2),
(9,'Week 9',2), (10,'Week 10',2), (11,'Week 11',2), (12,'Week 12',2), (13,'Week 13',2), (14,'Week 14',2),
(15,'Week 15',2), (16,'Week 16',2), (17,'Week 17',2), (18,'Week 18',2), (19,'Week 19',2), (20,'Week 20',2),
(21,'Week 21',2), (22,'Week 22',2), (23,'Week 23',2), (24,'Week 24',2), (25,'Week 25',2), (26,'Week 26',2),
(27,'Week 27',2), (28,'Week 28',2), (29,'Week 29',2), (30,'Week 30',2), (31,'Week 31',2), (32,'Week 32',2),
(33,'Week 33',2), (34,'Week 34',2), (35,'Week 35',2), (36,'Week 36',2), (37,'Week 37',2), (38,'Week 38',2),
(39,'Week 39',2), (40,'Week 40',2), (41,'Week 41',2), (42,'Week 42',2), (43,'Week 43',2), (44,'Week 44',2),
(45,'Week 45',2), (46,'Week 46',2), (47,'Week 47',2), (48,'Week 48',2), (49,'Week 49',2), (50,'Week 50',2),
(51,'Week 51',2), (52,'Week 52',2)
GO
