-- HUD user (case) database (EasyHUDData.ehd, no password): the case log and its tasks, the master
-- task lists, contacts and their categories, and the lookup tables. Built into bin/, and copied
-- into a new database folder by createDatabase.
CREATE TABLE DatabaseVersion (Version int NOT NULL);
INSERT INTO DatabaseVersion (Version) VALUES (500);

CREATE TABLE CaseType (CaseTypeID int NOT NULL PRIMARY KEY, Description nvarchar(50));
INSERT INTO CaseType VALUES (1, 'Purchase');
INSERT INTO CaseType VALUES (2, 'Refinance');

CREATE TABLE TaskPriorityType (TaskPriorityTypeID int NOT NULL PRIMARY KEY, Description nvarchar(50));
INSERT INTO TaskPriorityType VALUES (1, 'Low');
INSERT INTO TaskPriorityType VALUES (2, 'Medium');
INSERT INTO TaskPriorityType VALUES (3, 'High');

CREATE TABLE State (StateID nvarchar(2) NOT NULL PRIMARY KEY, Description nvarchar(50));
INSERT INTO State VALUES ('CT', 'Connecticut');
INSERT INTO State VALUES ('NJ', 'New Jersey');
INSERT INTO State VALUES ('NY', 'New York');
INSERT INTO State VALUES ('PA', 'Pennsylvania');

CREATE TABLE Category (CategoryID uniqueidentifier NOT NULL PRIMARY KEY, Description nvarchar(100));
INSERT INTO Category VALUES ('a1b2c3d4-0001-4000-8000-000000000001', 'Lenders');
INSERT INTO Category VALUES ('a1b2c3d4-0002-4000-8000-000000000002', 'Title Companies');

CREATE TABLE Contact (
    ContactID uniqueidentifier NOT NULL PRIMARY KEY,
    CategoryID uniqueidentifier NOT NULL CONSTRAINT Contacts_Category REFERENCES Category (CategoryID),
    InactiveFlag bit NOT NULL DEFAULT 0,
    ContactName nvarchar(100), CompanyName nvarchar(100), Email nvarchar(100), Phone nvarchar(30),
    Fax nvarchar(30), Cell nvarchar(30), Address1 nvarchar(100), Address2 nvarchar(100),
    City nvarchar(50), StateID nvarchar(2), Zip nvarchar(10), TaxID nvarchar(20), Notes ntext
);

CREATE TABLE CaseLog (
    CaseLogID uniqueidentifier NOT NULL PRIMARY KEY,
    CaseTypeID int, InactiveFlag bit NOT NULL DEFAULT 0, FilePath nvarchar(260),
    BuyerName1 nvarchar(100), BuyerName2 nvarchar(100), SellerName1 nvarchar(100), SellerName2 nvarchar(100),
    CreatedBy nvarchar(50), CaseNum nvarchar(50), SettlementDate datetime,
    PropAddress1 nvarchar(100), PropAddress2 nvarchar(100), PropCity nvarchar(50), PropState nvarchar(2), PropZip nvarchar(10),
    LedgerFlag bit, DualHUDFlag bit, S1099Flag bit,
    insUser nvarchar(50), insDate datetime, updUser nvarchar(50), updDate datetime
);

CREATE TABLE CaseLogTaskList (
    CaseLogTaskID uniqueidentifier NOT NULL PRIMARY KEY,
    CaseLogID uniqueidentifier NOT NULL,
    Description nvarchar(255), Assigned nvarchar(100), TaskPriorityTypeID int, CaseTypeID int,
    Status bit, DueDate datetime, Notes ntext,
    insUser nvarchar(50), insDate datetime, updUser nvarchar(50), updDate datetime
);

CREATE TABLE MasterTaskList (
    MasterTaskID uniqueidentifier NOT NULL PRIMARY KEY,
    Description nvarchar(255), Assigned nvarchar(100), TaskPriorityTypeID int, CaseTypeID int,
    Status bit, DueDate datetime, Notes ntext, SortID int,
    insUser nvarchar(50), insDate datetime, updUser nvarchar(50), updDate datetime
);
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0001-4000-8000-000000000001', 'Order title search', 'Paralegal', 3, 1, 0, NULL, '', 1, 'setup', '2026-01-01', 'setup', '2026-01-01');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0002-4000-8000-000000000002', 'Review contract of sale', 'Attorney', 2, 1, 0, NULL, '', 2, 'setup', '2026-01-01', 'setup', '2026-01-01');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0003-4000-8000-000000000003', 'Schedule closing', 'Paralegal', 1, 1, 0, NULL, '', 3, 'setup', '2026-01-01', 'setup', '2026-01-01');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0004-4000-8000-000000000004', 'Order payoff letter', 'Paralegal', 3, 2, 0, NULL, '', 1, 'setup', '2026-01-01', 'setup', '2026-01-01');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0005-4000-8000-000000000005', 'Review loan commitment', 'Attorney', 2, 2, 0, NULL, '', 2, 'setup', '2026-01-01', 'setup', '2026-01-01');
