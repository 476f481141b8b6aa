-- HUD state-charges database (EHSC.ehd): jurisdictions with their recording fees (line 1201) and
-- transfer taxes (lines 1202-1205), the tier limit types, the document field lists and the version
-- row the Application requires.
CREATE TABLE DatabaseVersion (Version int NOT NULL);
INSERT INTO DatabaseVersion (Version) VALUES (500);

CREATE TABLE HUDState (
    HUDStateID int NOT NULL PRIMARY KEY,
    Code nvarchar(10) NOT NULL,
    Description nvarchar(100),
    SortID int
);
INSERT INTO HUDState VALUES (0, 'None', 'None', 0);
INSERT INTO HUDState VALUES (1, 'NY', 'New York', 1);
INSERT INTO HUDState VALUES (2, 'CT', 'Connecticut', 2);

CREATE TABLE Tier1AmtLimitType (
    Tier1AmtLimitTypeID int NOT NULL PRIMARY KEY,
    Description nvarchar(50)
);
INSERT INTO Tier1AmtLimitType VALUES (1, 'For first');
INSERT INTO Tier1AmtLimitType VALUES (2, 'Till');

CREATE TABLE RF1201Grp (
    RF1201GrpID uniqueidentifier NOT NULL PRIMARY KEY,
    HUDStateID int NOT NULL,
    payee nvarchar(100),
    FixedAmount float,
    FixedAmtFlag bit,
    BlockedUIFlag bit
);
-- RF1201TypeID: 1 deed, 2 mortgage, 3 release. Amounts are per page (first page, each further page).
CREATE TABLE RecordFee1201 (
    RF1201GrpID uniqueidentifier NOT NULL,
    RF1201TypeID int NOT NULL,
    FirstAmount float,
    FirstAmtFixedFlag bit,
    SecondAmount float,
    SecondAmtFixedFlag bit,
    BuyerPercentage float
);
INSERT INTO RF1201Grp VALUES ('6b1f6d7e-0001-4c1a-9a01-000000000001', 1, 'County Clerk', 0, 0, 0);
INSERT INTO RecordFee1201 VALUES ('6b1f6d7e-0001-4c1a-9a01-000000000001', 1, 45, 0, 5, 0, 0);
INSERT INTO RecordFee1201 VALUES ('6b1f6d7e-0001-4c1a-9a01-000000000001', 2, 45, 0, 5, 0, 100);
INSERT INTO RecordFee1201 VALUES ('6b1f6d7e-0001-4c1a-9a01-000000000001', 3, 45, 0, 5, 0, 0);
INSERT INTO RF1201Grp VALUES ('6b1f6d7e-0002-4c1a-9a01-000000000002', 2, 'Town Clerk', 0, 0, 0);
INSERT INTO RecordFee1201 VALUES ('6b1f6d7e-0002-4c1a-9a01-000000000002', 1, 60, 1, 0, 0, 100);
INSERT INTO RecordFee1201 VALUES ('6b1f6d7e-0002-4c1a-9a01-000000000002', 2, 60, 1, 0, 0, 100);
INSERT INTO RecordFee1201 VALUES ('6b1f6d7e-0002-4c1a-9a01-000000000002', 3, 60, 1, 0, 0, 0);

-- OtherRFGrpID 1-4 are lines 1202-1205; OtherRFTypeID 1 deed (on the sale price), 2 mortgage (on the loan).
-- Tier1AmtLimitTypeID 1: tier 1 up to the limit, tier 2 above it; 2: one tier for the whole amount.
CREATE TABLE StateOtherFeeGrp (
    StateOtherFeeGrpID uniqueidentifier NOT NULL PRIMARY KEY,
    HUDStateID int NOT NULL,
    OtherRFGrpID int NOT NULL,
    payee nvarchar(100),
    Tier1AmtLimitTypeID int,
    BlockedUIFlag bit
);
CREATE TABLE OtherFee (
    StateOtherFeeGrpID uniqueidentifier NOT NULL,
    OtherRFTypeID int NOT NULL,
    Tier1UnitRate float,
    Tier1UnitSize float,
    Tier1AmtLimit float,
    Tier2UnitRate float,
    Tier2UnitSize float,
    BuyerPercentage float,
    MaxAmount float
);
-- New York: 1202 county transfer tax, 1203 state transfer tax ($2 per $500), 1204 mortgage tax.
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0001-4d2b-8b02-000000000001', 1, 1, 'County Treasurer', 2, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0001-4d2b-8b02-000000000001', 1, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0001-4d2b-8b02-000000000001', 2, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0002-4d2b-8b02-000000000002', 1, 2, 'NYS Dept. of Taxation', 2, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0002-4d2b-8b02-000000000002', 1, 2, 500, 0, 2, 500, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0002-4d2b-8b02-000000000002', 2, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0003-4d2b-8b02-000000000003', 1, 3, 'County Clerk', 2, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0003-4d2b-8b02-000000000003', 1, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0003-4d2b-8b02-000000000003', 2, 1.05, 100, 0, 1.05, 100, 100, 0);
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0004-4d2b-8b02-000000000004', 1, 4, '', 2, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0004-4d2b-8b02-000000000004', 1, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0004-4d2b-8b02-000000000004', 2, 0, 1, 0, 0, 1, 0, 0);
-- Connecticut: 1202 town conveyance tax 0.25%, 1203 state conveyance tax 0.75% up to 800,000 and 1.25% above.
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0005-4d2b-8b02-000000000005', 2, 1, 'Town Clerk', 2, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0005-4d2b-8b02-000000000005', 1, 0.25, 100, 0, 0.25, 100, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0005-4d2b-8b02-000000000005', 2, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0006-4d2b-8b02-000000000006', 2, 2, 'Dept. of Revenue Services', 1, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0006-4d2b-8b02-000000000006', 1, 0.75, 100, 800000, 1.25, 100, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0006-4d2b-8b02-000000000006', 2, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0007-4d2b-8b02-000000000007', 2, 3, '', 2, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0007-4d2b-8b02-000000000007', 1, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0007-4d2b-8b02-000000000007', 2, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO StateOtherFeeGrp VALUES ('7c2e7e8f-0008-4d2b-8b02-000000000008', 2, 4, '', 2, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0008-4d2b-8b02-000000000008', 1, 0, 1, 0, 0, 1, 0, 0);
INSERT INTO OtherFee VALUES ('7c2e7e8f-0008-4d2b-8b02-000000000008', 2, 0, 1, 0, 0, 1, 0, 0);

-- Document merge fields: FldName is the print field tag (object.line.field) the case answers.
CREATE TABLE FldGroup (
    FldGroupID uniqueidentifier NOT NULL PRIMARY KEY,
    Description nvarchar(100),
    SortID int
);
CREATE TABLE TemplateFld (
    FldID uniqueidentifier NOT NULL PRIMARY KEY,
    FldGroupID uniqueidentifier NOT NULL,
    FldName nvarchar(100),
    FldTypeID int,
    SortID int,
    Description nvarchar(255)
);
INSERT INTO FldGroup VALUES ('8d3f8f90-0001-4e3c-9c03-000000000001', 'Parties', 1);
INSERT INTO FldGroup VALUES ('8d3f8f90-0002-4e3c-9c03-000000000002', 'Property', 2);
INSERT INTO TemplateFld VALUES ('9e4090a1-0001-4f4d-8d04-000000000001', '8d3f8f90-0001-4e3c-9c03-000000000001', 'GBorro.Names', 1, 1, 'Borrower names');
INSERT INTO TemplateFld VALUES ('9e4090a1-0002-4f4d-8d04-000000000002', '8d3f8f90-0001-4e3c-9c03-000000000001', 'GSeller.Names', 1, 2, 'Seller names');
INSERT INTO TemplateFld VALUES ('9e4090a1-0003-4f4d-8d04-000000000003', '8d3f8f90-0001-4e3c-9c03-000000000001', 'GLender.Names', 1, 3, 'Lender names');
INSERT INTO TemplateFld VALUES ('9e4090a1-0004-4f4d-8d04-000000000004', '8d3f8f90-0002-4e3c-9c03-000000000002', 'GProp.L0.Address', 1, 1, 'Property address');
