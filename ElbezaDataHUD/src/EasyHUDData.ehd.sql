-- The case database EasyHUDData.ehd (SQL Server Compact): the build makes bin/EasyHUDData.ehd from it, and
-- SqlCeServer.createDatabase copies that file into the folder the user chose.
CREATE TABLE CaseType (
    CaseTypeID int NOT NULL PRIMARY KEY,
    Description nvarchar(50) NOT NULL
);
INSERT INTO CaseType (CaseTypeID, Description) VALUES (1, 'Purchase');
INSERT INTO CaseType (CaseTypeID, Description) VALUES (2, 'Refinance');

CREATE TABLE State (
    StateID nchar(2) NOT NULL PRIMARY KEY,
    Description nvarchar(50) NOT NULL
);
INSERT INTO State (StateID, Description) VALUES
    ('AL', 'Alabama'), ('AK', 'Alaska'), ('AZ', 'Arizona'), ('AR', 'Arkansas'), ('CA', 'California'),
    ('CO', 'Colorado'), ('CT', 'Connecticut'), ('DE', 'Delaware'), ('DC', 'District of Columbia'),
    ('FL', 'Florida'), ('GA', 'Georgia'), ('HI', 'Hawaii'), ('ID', 'Idaho'), ('IL', 'Illinois'),
    ('IN', 'Indiana'), ('IA', 'Iowa'), ('KS', 'Kansas'), ('KY', 'Kentucky'), ('LA', 'Louisiana'),
    ('ME', 'Maine'), ('MD', 'Maryland'), ('MA', 'Massachusetts'), ('MI', 'Michigan'), ('MN', 'Minnesota'),
    ('MS', 'Mississippi'), ('MO', 'Missouri'), ('MT', 'Montana'), ('NE', 'Nebraska'), ('NV', 'Nevada'),
    ('NH', 'New Hampshire'), ('NJ', 'New Jersey'), ('NM', 'New Mexico'), ('NY', 'New York'),
    ('NC', 'North Carolina'), ('ND', 'North Dakota'), ('OH', 'Ohio'), ('OK', 'Oklahoma'), ('OR', 'Oregon'),
    ('PA', 'Pennsylvania'), ('RI', 'Rhode Island'), ('SC', 'South Carolina'), ('SD', 'South Dakota'),
    ('TN', 'Tennessee'), ('TX', 'Texas'), ('UT', 'Utah'), ('VT', 'Vermont'), ('VA', 'Virginia'),
    ('WA', 'Washington'), ('WV', 'West Virginia'), ('WI', 'Wisconsin'), ('WY', 'Wyoming');

CREATE TABLE Category (
    CategoryID uniqueidentifier NOT NULL PRIMARY KEY,
    Description nvarchar(100) NOT NULL
);

CREATE TABLE Contact (
    ContactID uniqueidentifier NOT NULL PRIMARY KEY,
    CategoryID uniqueidentifier NOT NULL,
    InactiveFlag bit NOT NULL DEFAULT 0,
    ContactName nvarchar(100),
    CompanyName nvarchar(100),
    Email nvarchar(100),
    Phone nvarchar(20),
    Fax nvarchar(20),
    Cell nvarchar(20),
    Address1 nvarchar(100),
    Address2 nvarchar(100),
    City nvarchar(50),
    StateID nchar(2),
    Zip nvarchar(10),
    TaxID nvarchar(20),
    Notes ntext,
    CONSTRAINT Contacts_Category FOREIGN KEY (CategoryID) REFERENCES Category (CategoryID)
);
-- Two contact categories to start with: a contact is saved only in a category.
INSERT INTO Category (CategoryID, Description) VALUES ('c3d4e5f6-0001-4000-8000-000000000001', 'Lenders');
INSERT INTO Category (CategoryID, Description) VALUES ('c3d4e5f6-0002-4000-8000-000000000002', 'Title Companies');

CREATE TABLE CaseLog (
    CaseLogID uniqueidentifier NOT NULL PRIMARY KEY,
    CaseTypeID int NOT NULL,
    InactiveFlag bit NOT NULL DEFAULT 0,
    FilePath nvarchar(260),
    BuyerName1 nvarchar(100),
    BuyerName2 nvarchar(100),
    SellerName1 nvarchar(100),
    SellerName2 nvarchar(100),
    CreatedBy nvarchar(50),
    CaseNum nvarchar(50),
    SettlementDate datetime,
    PropAddress1 nvarchar(100),
    PropAddress2 nvarchar(100),
    PropCity nvarchar(50),
    PropState nchar(2),
    PropZip nvarchar(10),
    LedgerFlag bit NOT NULL DEFAULT 0,
    DualHUDFlag bit NOT NULL DEFAULT 0,
    S1099Flag bit NOT NULL DEFAULT 0,
    insUser nvarchar(50),
    insDate datetime,
    updUser nvarchar(50),
    updDate datetime,
    CONSTRAINT CaseType_CaseLog FOREIGN KEY (CaseTypeID) REFERENCES CaseType (CaseTypeID)
);

-- The case tasks and master task lists of the HUD business objects (038), with their priorities.
CREATE TABLE DatabaseVersion (Version int NOT NULL);
INSERT INTO DatabaseVersion (Version) VALUES (500);

CREATE TABLE TaskPriorityType (TaskPriorityTypeID int NOT NULL PRIMARY KEY, Description nvarchar(50) NOT NULL);
INSERT INTO TaskPriorityType (TaskPriorityTypeID, Description) VALUES (1, 'Low'), (2, 'Medium'), (3, 'High');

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
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0001-4000-8000-000000000001', 'Order title search', 'Paralegal', 3, 1, 0, NULL, '', 1, 'setup', '2026-01-01 00:00:00', 'setup', '2026-01-01 00:00:00');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0002-4000-8000-000000000002', 'Review contract of sale', 'Attorney', 2, 1, 0, NULL, '', 2, 'setup', '2026-01-01 00:00:00', 'setup', '2026-01-01 00:00:00');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0003-4000-8000-000000000003', 'Schedule closing', 'Paralegal', 1, 1, 0, NULL, '', 3, 'setup', '2026-01-01 00:00:00', 'setup', '2026-01-01 00:00:00');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0004-4000-8000-000000000004', 'Order payoff letter', 'Paralegal', 3, 2, 0, NULL, '', 1, 'setup', '2026-01-01 00:00:00', 'setup', '2026-01-01 00:00:00');
INSERT INTO MasterTaskList VALUES ('b2c3d4e5-0005-4000-8000-000000000005', 'Review loan commitment', 'Attorney', 2, 2, 0, NULL, '', 2, 'setup', '2026-01-01 00:00:00', 'setup', '2026-01-01 00:00:00');
