-- EzSupport-NY database (SupportNY.nyd): the version row the Application requires and the
-- document field lists (empty: no documents are set up).
CREATE TABLE DatabaseVersion (Version int NOT NULL);
INSERT INTO DatabaseVersion (Version) VALUES (210);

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
