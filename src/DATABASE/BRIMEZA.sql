-- BRIMEZA.sql: the MelmeRia database (schema, catalogue views, seed rows).
-- Built by: sqlite3 BRIMEZA.mdb < BRIMEZA.sql
-- Conventions for the OleDb stand-in: DATETIME = date/time (ISO text 'yyyy-MM-dd HH:mm:ss'),
-- BIT = Boolean (0/1), INTEGER = whole number, DOUBLE = amount/quantity, TEXT COLLATE NOCASE = text
-- (compared without regard to case, as Jet and SQL Server compare it),
-- BLOB = binary. Every table has IsDeleted; the code filters IsDeleted=0.

PRAGMA foreign_keys = OFF;
BEGIN TRANSACTION;

------------------------------------------------------------------------------------------------
-- Framework: application, users, access
------------------------------------------------------------------------------------------------

-- AppInfo10, UP_Application, LicenseKey
CREATE TABLE ST_UP_Application (
    ApplicationAutoID      TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationTitle       TEXT COLLATE NOCASE,
    ApplicationID          TEXT COLLATE NOCASE,        -- 4 letters, matched against the licence key's first 4
    ApplicationDescription TEXT COLLATE NOCASE,
    ApplicationKey         TEXT COLLATE NOCASE,
    ApplicationVersion     TEXT COLLATE NOCASE,
    ApplicationReleaseDate DATETIME NOT NULL DEFAULT (datetime('now','localtime')),
    SupportTelephone       TEXT COLLATE NOCASE,
    SupportEMail           TEXT COLLATE NOCASE,
    SupportURL             TEXT COLLATE NOCASE,
    ApplicationWebsiteURL  TEXT COLLATE NOCASE,
    ApplicationUpdateURL   TEXT COLLATE NOCASE,
    ApplicationTypeID      INTEGER DEFAULT 0,
    IsDeleted              BIT DEFAULT 0
);

-- UserInfo20, UserManagement, ChangePassword
CREATE TABLE ST_UP_UserInfo20 (
    UserInfoAutoID       TEXT COLLATE NOCASE PRIMARY KEY,
    UserTitle            TEXT COLLATE NOCASE,
    UserID               TEXT COLLATE NOCASE,
    UserPassword         TEXT COLLATE NOCASE,        -- Encrypt(password, UserKey)
    UserKey              TEXT COLLATE NOCASE,
    UserEmailAddress     TEXT COLLATE NOCASE,
    UserMobileNumber     TEXT COLLATE NOCASE,
    UserCreationDate     DATETIME DEFAULT (datetime('now','localtime')),
    UserModificationDate DATETIME DEFAULT (datetime('now','localtime')),
    IsAdmin              BIT DEFAULT 0,
    IsSuspended          BIT DEFAULT 0,
    UserAccessDay        TEXT COLLATE NOCASE,        -- 7 x '0'/'1', Sun..Sat
    UserAccessTime       TEXT COLLATE NOCASE,        -- 'HHmmHHmm'
    OrganizationID       TEXT COLLATE NOCASE DEFAULT '0',
    LocationID           TEXT COLLATE NOCASE DEFAULT '0',
    IsDeleted            BIT DEFAULT 0
);

-- UP_AccessLog (CurrentUser.LoginInfo), UserManagement export
CREATE TABLE ST_UP_AccessLog (
    AccessLogAutoID   TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationAutoID TEXT COLLATE NOCASE,
    UserAutoID        TEXT COLLATE NOCASE,
    MachineName       TEXT COLLATE NOCASE,
    MachineIPAddress  TEXT COLLATE NOCASE,
    LoginDateTime     DATETIME DEFAULT (datetime('now','localtime')),
    LogoutDateTime    DATETIME DEFAULT (datetime('now','localtime')),
    IsLoggedOut       BIT DEFAULT 0,
    CompanyID         TEXT COLLATE NOCASE DEFAULT '0',
    LocationID        TEXT COLLATE NOCASE DEFAULT '0',
    IsDeleted         BIT DEFAULT 0
);

-- UP_AccessRights, AccessRight, SynchronizeDB
CREATE TABLE ST_UP_AccessRights (
    AccessRightAutoID      TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationAutoID      TEXT COLLATE NOCASE,
    AccessRightTitle       TEXT COLLATE NOCASE,
    AccessRightID          INTEGER DEFAULT 0,
    AccessRightDescription TEXT COLLATE NOCASE,
    IsDeleted              BIT DEFAULT 0
);

-- UP_UserAccessRights, UserManagement
CREATE TABLE ST_UP_UserAccessRights (
    UserAccessRightsAutoID TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationAutoID      TEXT COLLATE NOCASE,
    AccessRightAutoID      TEXT COLLATE NOCASE,
    AccessRightID          INTEGER DEFAULT 0,
    UserAutoID             TEXT COLLATE NOCASE,
    IsDeleted              BIT DEFAULT 0
);

-- AccessID20
CREATE TABLE ST_UP_AccessID (
    AccessIDAutoID  TEXT COLLATE NOCASE PRIMARY KEY,
    ReferenceAutoID TEXT COLLATE NOCASE,
    ReferenceNumber TEXT COLLATE NOCASE,
    RFIDH           TEXT COLLATE NOCASE,
    RFIDD           TEXT COLLATE NOCASE,
    Barcode         TEXT COLLATE NOCASE,
    BiometricNumber BLOB,
    ReferenceTypeID INTEGER DEFAULT 0,
    IsDeleted       BIT DEFAULT 0
);

-- Notes10, NoteID, ManageReceipts (print)
CREATE TABLE ST_UP_Notes (
    NoteAutoID      TEXT COLLATE NOCASE PRIMARY KEY,
    ReferenceAutoID TEXT COLLATE NOCASE,
    NoteText        TEXT COLLATE NOCASE,
    IsDeleted       BIT DEFAULT 0
);

-- RalbeVel20Functions.UpdateAccessLog (change history of a record)
CREATE TABLE ST_Log (
    ReferenceAutoID TEXT COLLATE NOCASE,
    LogDateTime     DATETIME DEFAULT (datetime('now','localtime')),
    UserAutoID      TEXT COLLATE NOCASE,
    AccessLogAutoID TEXT COLLATE NOCASE,
    IsDeleted       BIT DEFAULT 0
);

-- MyPrompts, Prompts20, Prompt (DataAdapter + CommandBuilder: needs the key), PrinterSetting
CREATE TABLE ST_Prompts (
    PromptID          TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationAutoID TEXT COLLATE NOCASE,
    PromptTag         TEXT COLLATE NOCASE,
    PromptValue       INTEGER DEFAULT 0,
    PromptSeparator   INTEGER DEFAULT 0,  -- list id, e.g. 1001 gender, 2021 counters
    ParentID          INTEGER DEFAULT 0,
    PromptPriority    INTEGER DEFAULT 0,
    IsIgnored         BIT DEFAULT 0,
    IsSystemDefined   BIT DEFAULT 0,
    CompanyID         TEXT COLLATE NOCASE DEFAULT '0',
    LocationID        TEXT COLLATE NOCASE DEFAULT '0',
    IsDeleted         BIT DEFAULT 0
);

-- SerialNos, SerialNumber, SerialNos20 (creates a missing series row itself)
CREATE TABLE ST_SerialNos (
    SerialNoAutoID     TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationAutoID  TEXT COLLATE NOCASE,
    SerialNoID         INTEGER DEFAULT 0,
    SerialNoPrompt     TEXT COLLATE NOCASE,
    SerialNoValue      DOUBLE DEFAULT 0,    -- last number given
    SerialNoPrefix     TEXT COLLATE NOCASE,
    SerialNoPostFix    TEXT COLLATE NOCASE,
    SerialNumberFormat TEXT COLLATE NOCASE,
    Description        TEXT COLLATE NOCASE,
    CompanyID          TEXT COLLATE NOCASE DEFAULT '0',
    LocationID         TEXT COLLATE NOCASE DEFAULT '0',
    IsDeleted          BIT DEFAULT 0
);

-- Query, ManageSqlQuery, LoadQuery20, SynchronizeDB
CREATE TABLE ST_Query (
    QueryAutoID       TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationAutoID TEXT COLLATE NOCASE,              -- '0' = shared
    QueryID           INTEGER DEFAULT 0,
    QueryTitle        TEXT COLLATE NOCASE,
    QueryString       TEXT COLLATE NOCASE,
    Description       TEXT COLLATE NOCASE,
    IsIgnored         BIT DEFAULT 0,
    IsDeleted         BIT DEFAULT 0
);

-- SMSRequest (writes SenderTypeID), RalbeVel20Functions.Add2SMSQueue (writes SenderInterfaceTypeID)
CREATE TABLE ST_SMSRequest (
    SMSRequestAutoID      TEXT COLLATE NOCASE PRIMARY KEY,
    RequestedByAutoID     TEXT COLLATE NOCASE,
    ReferenceAutoID       TEXT COLLATE NOCASE,
    RequestDateTime       DATETIME DEFAULT (datetime('now','localtime')),
    RecipientNumber       TEXT COLLATE NOCASE,
    MessageText           TEXT COLLATE NOCASE,
    ApplicationID         TEXT COLLATE NOCASE,
    StatusID              INTEGER DEFAULT 0,
    ExpiryInterval        INTEGER DEFAULT 60,
    ResponceString        TEXT COLLATE NOCASE,
    ScheduleDateTime      DATETIME,
    SenderTypeID          INTEGER DEFAULT -1,
    SenderInterfaceTypeID INTEGER DEFAULT -1,
    IsDeleted             BIT DEFAULT 0
);

------------------------------------------------------------------------------------------------
-- Reports and printing
------------------------------------------------------------------------------------------------

-- ReportsM30, Report30, ManageReports, PrinterSetting, ManageInvoiceGroup
CREATE TABLE ST_ReportsM30 (
    ReportMAutoID     TEXT COLLATE NOCASE PRIMARY KEY,
    ApplicationAutoID TEXT COLLATE NOCASE,
    ReportID          INTEGER DEFAULT 0,  -- shared by the fragments of one template
    ReportOrder       INTEGER DEFAULT 0,
    ReportTitle       TEXT COLLATE NOCASE,
    ReportText        TEXT COLLATE NOCASE,
    LoopCount         INTEGER DEFAULT 0,
    ReportModeID      INTEGER DEFAULT 0,  -- 0 HTML, 1 ASCII
    CompanyID         TEXT COLLATE NOCASE DEFAULT '0',
    LocationID        TEXT COLLATE NOCASE DEFAULT '0',
    IsDeleted         BIT DEFAULT 0
);

-- ReportsR30, Report30, ManageReports
CREATE TABLE ST_ReportsR30 (
    ReportsRAutoID  TEXT COLLATE NOCASE PRIMARY KEY,
    ReportID        INTEGER DEFAULT 0,
    ReplaceVAR      TEXT COLLATE NOCASE,                 -- token in the template
    ReplaceFLD      TEXT COLLATE NOCASE,                 -- result column
    LoopID          INTEGER DEFAULT 0,    -- 0 single value, >0 inside loop blocks
    ReplacePAD      INTEGER DEFAULT 0,
    TextAlign       TEXT COLLATE NOCASE DEFAULT 'L',
    ReplaceFormat   TEXT COLLATE NOCASE DEFAULT '',
    ReplaceDataType INTEGER DEFAULT 1,    -- 0 number, 1 text, 2 date
    IsDeleted       BIT DEFAULT 0
);

-- clsPrinterSettings, PrinterSetting, Print40
CREATE TABLE ST_PrinterSettings (
    PrinterSettingsAutoID TEXT COLLATE NOCASE PRIMARY KEY,
    SeparatorID           INTEGER DEFAULT 0,
    ReferenceGroupID      INTEGER DEFAULT 0,
    PrinterTitle          TEXT COLLATE NOCASE,
    PrintParameters       TEXT COLLATE NOCASE,
    IsPortPrinting        BIT DEFAULT 0,
    Narration             TEXT COLLATE NOCASE,
    IsSkipPrinting        BIT DEFAULT 0,
    IsSystemDefined       BIT DEFAULT 0,
    MachineID             TEXT COLLATE NOCASE DEFAULT '0',
    IsDeleted             BIT DEFAULT 0
);

------------------------------------------------------------------------------------------------
-- Members, packages, memberships
------------------------------------------------------------------------------------------------

-- clsContactManager, ContactsManager, ManageMembership, MembershipReports, Messenger feed
CREATE TABLE ST_ContactManager (
    ContactManagerAutoID TEXT COLLATE NOCASE PRIMARY KEY,
    MembershipNumber     TEXT COLLATE NOCASE,
    ContactTitle         TEXT COLLATE NOCASE,
    CareOfTitle          TEXT COLLATE NOCASE,
    ContactTypeID        INTEGER DEFAULT 0,
    ContactSubTypeID     INTEGER DEFAULT 0,
    GenderID             INTEGER DEFAULT 0,   -- ST_Prompts.PromptValue, separator 1001
    Address              TEXT COLLATE NOCASE,
    City                 TEXT COLLATE NOCASE,
    State                TEXT COLLATE NOCASE,
    Zip                  TEXT COLLATE NOCASE,
    Country              TEXT COLLATE NOCASE,
    Phone                TEXT COLLATE NOCASE,
    Fax                  TEXT COLLATE NOCASE,
    Mobile               TEXT COLLATE NOCASE,
    EMailAddress         TEXT COLLATE NOCASE,
    DefaultDiscount      DOUBLE DEFAULT 0,
    IsDeleted            BIT DEFAULT 0
);

-- Packages, ManagePackage, ManageMembership
CREATE TABLE ST_Packages (
    PackageAutoID                 TEXT COLLATE NOCASE PRIMARY KEY,
    PackageTitle                  TEXT COLLATE NOCASE,
    Validity                      INTEGER DEFAULT 0,
    DurationUnitID                INTEGER NOT NULL DEFAULT 1,  -- 1 day, 2 month, 3 year
    PointsEarned                  DOUBLE DEFAULT 0,
    UnitPrice                     DOUBLE DEFAULT 0,
    VATApplicableAmountPercentage DOUBLE DEFAULT 0,
    VATPercentage                 DOUBLE DEFAULT 0,
    STApplicableAmountPercentage  DOUBLE DEFAULT 0,
    ServiceTaxPrecentage          DOUBLE DEFAULT 0,
    SCApplicableAmountPercentage  DOUBLE DEFAULT 0,
    ServiceChargesPercentage      DOUBLE DEFAULT 0,
    IsAvailable                   BIT DEFAULT 0,
    AuthenticationSignature       TEXT COLLATE NOCASE,
    IsDeleted                     BIT DEFAULT 0
);

-- Membership, ManageMembership, MembershipReports (SerialNumber is numbered by the database)
CREATE TABLE ST_Membership (
    MembershipAutoID          TEXT COLLATE NOCASE PRIMARY KEY,
    SerialNumber              INTEGER,
    ReferenceAutoID           TEXT COLLATE NOCASE,
    PackageAutoID             TEXT COLLATE NOCASE,
    StartDateTime             DATETIME NOT NULL DEFAULT (datetime('now','localtime')),
    ExpiryDateTime            DATETIME NOT NULL DEFAULT (datetime('now','localtime')),
    UnitPrice                 DOUBLE DEFAULT 0,
    VATAmount                 DOUBLE DEFAULT 0,
    ServiceTaxAmount          DOUBLE DEFAULT 0,
    ServiceChargeAmount       DOUBLE DEFAULT 0,
    VATPercentValue           DOUBLE DEFAULT 0,
    ServiceTaxPercentValue    DOUBLE DEFAULT 0,
    ServiceChargePercentValue DOUBLE DEFAULT 0,
    MembershipAmount          DOUBLE DEFAULT 0,
    ContactManagerAutoID      TEXT COLLATE NOCASE DEFAULT '',
    MembershipStatusID        INTEGER DEFAULT 0,  -- 0 open, 1 in use, 2 expired
    IsDeleted                 BIT DEFAULT 0
);
CREATE TRIGGER ST_Membership_SerialNumber AFTER INSERT ON ST_Membership
WHEN NEW.SerialNumber IS NULL
BEGIN
    UPDATE ST_Membership SET SerialNumber = (SELECT IFNULL(MAX(SerialNumber), 0) + 1 FROM ST_Membership)
    WHERE rowid = NEW.rowid;
END;

------------------------------------------------------------------------------------------------
-- Receipts and accounts
------------------------------------------------------------------------------------------------

-- AccountsLib (one row per account and financial year)
CREATE TABLE ST_AccountsM (
    AccountsMAutoID      TEXT COLLATE NOCASE PRIMARY KEY,
    ReferenceAutoID      TEXT COLLATE NOCASE,
    YearID               TEXT COLLATE NOCASE,        -- 'yyyyyyyy', e.g. '20242025'
    AccountOpeningYearID TEXT COLLATE NOCASE,
    OpeningBalance       DOUBLE DEFAULT 0,
    ClosingBalance       DOUBLE DEFAULT 0,
    AutoChargedValue     DOUBLE DEFAULT 0,
    ReceiptValue         DOUBLE DEFAULT 0,
    PaymentValue         DOUBLE DEFAULT 0,
    BudgetValue          DOUBLE DEFAULT 0,
    IsDeleted            BIT DEFAULT 0
);

-- AccountsLib, AccountsD (vouchers)
CREATE TABLE ST_AccountsD (
    AccountsDAutoID     TEXT COLLATE NOCASE PRIMARY KEY,
    AccountsMAutoID     TEXT COLLATE NOCASE,
    ReferenceKeyID      TEXT COLLATE NOCASE,
    YearID              TEXT COLLATE NOCASE,
    VoucherTypeID       INTEGER DEFAULT 0,
    VoucherBatchID      INTEGER DEFAULT 0,
    VoucherSerialNumber INTEGER DEFAULT 0,
    VoucherNumber       INTEGER DEFAULT 0,
    VoucherDateTime     DATETIME DEFAULT (datetime('now','localtime')),
    VoucherValue        DOUBLE DEFAULT 0,
    VoucherTagID        INTEGER DEFAULT 0,
    PayModeID           INTEGER DEFAULT 0,
    VoucherNarration    TEXT COLLATE NOCASE,
    IsAutoVoucher       BIT DEFAULT 0,
    ControlReferenceID  TEXT COLLATE NOCASE,
    IsDeleted           BIT DEFAULT 0
);

-- ReceiptH, ManageReceiptHeads, ManageReceipts, ReceiptReports
CREATE TABLE ST_ReceiptH (
    ReceiptHeadAutoID   TEXT COLLATE NOCASE PRIMARY KEY,
    ReceiptHeadID       INTEGER DEFAULT 0,
    ReceiptTitle        TEXT COLLATE NOCASE,
    DefaultAmount       DOUBLE DEFAULT 0,
    VoucherTypeID       INTEGER DEFAULT 0,
    IsNarrationRequired BIT DEFAULT 0,
    DisplayOrder        INTEGER DEFAULT 0,
    IsDeleted           BIT DEFAULT 0
);

-- Receipt, ManageReceipts, ReceiptReports (SerialNumber is numbered by the database)
CREATE TABLE ST_Receipt (
    ReceiptAutoID           TEXT COLLATE NOCASE PRIMARY KEY,
    BatchAutoID             TEXT COLLATE NOCASE,     -- one receipt
    SerialNumber            INTEGER,
    ReferenceAutoID         TEXT COLLATE NOCASE,
    ReceiptHeadID           INTEGER DEFAULT 0,
    ReceiptDateTime         DATETIME DEFAULT (datetime('now','localtime')),
    PayModeID               INTEGER DEFAULT 0,
    ReceiptNumber           TEXT COLLATE NOCASE,
    ApplicableQuantity      DOUBLE DEFAULT 0,
    UnitPrice               DOUBLE DEFAULT 0,
    ItemAmount              DOUBLE DEFAULT 0,
    Narration               TEXT COLLATE NOCASE,
    AuthenticationSignature TEXT COLLATE NOCASE,
    IsDeleted               BIT DEFAULT 0
);
CREATE TRIGGER ST_Receipt_SerialNumber AFTER INSERT ON ST_Receipt
WHEN NEW.SerialNumber IS NULL
BEGIN
    UPDATE ST_Receipt SET SerialNumber = (SELECT IFNULL(MAX(SerialNumber), 0) + 1 FROM ST_Receipt)
    WHERE rowid = NEW.rowid;
END;

-- clsInvoiceGroup, ManageInvoiceGroup (InvoiceGroupID is numbered by the database)
CREATE TABLE ST_InvoiceGroup (
    InvoiceGroupAutoID  TEXT COLLATE NOCASE PRIMARY KEY,
    InvoiceGroupID      INTEGER,
    InvoiceGroupTitle   TEXT COLLATE NOCASE,
    InvoiceTempletID    INTEGER DEFAULT 0,   -- ST_ReportsM30.ReportID
    InvoiceStartNumber  INTEGER DEFAULT 0,
    InvoiceNumberFormat INTEGER DEFAULT 0,
    InvoiceStartDate    DATETIME DEFAULT (datetime('now','localtime')),
    InvoicePrefix       TEXT COLLATE NOCASE,
    InvoiceResetTypeID  INTEGER DEFAULT 0,
    IsDeleted           BIT DEFAULT 0
);
CREATE TRIGGER ST_InvoiceGroup_InvoiceGroupID AFTER INSERT ON ST_InvoiceGroup
WHEN NEW.InvoiceGroupID IS NULL
BEGIN
    UPDATE ST_InvoiceGroup SET InvoiceGroupID = (SELECT IFNULL(MAX(InvoiceGroupID), 0) + 1 FROM ST_InvoiceGroup)
    WHERE rowid = NEW.rowid;
END;

------------------------------------------------------------------------------------------------
-- SQL Server catalogue, as the code reads it (GenerateCode, RalbeVelFrameWorkManagementStudio,
-- SynchronizeDB). The stand-in maps INFORMATION_SCHEMA.X to INFORMATION_SCHEMA_X.
-- xtype codes: 56 int, 61 datetime, 62 float, 104 bit, 165 varbinary, 167 varchar, 231 nvarchar.
------------------------------------------------------------------------------------------------

-- Primary keys: the PRIMARY KEY columns, or the unique index PK_<table> that the stand-in makes for
-- ALTER TABLE ... ADD PRIMARY KEY.
CREATE VIEW INFORMATION_SCHEMA_KEY_COLUMN_USAGE AS
SELECT 'BRIMEZA' AS CONSTRAINT_CATALOG, 'dbo' AS CONSTRAINT_SCHEMA, 'PK_' || t.name AS CONSTRAINT_NAME,
       'BRIMEZA' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, t.name AS TABLE_NAME,
       p.name AS COLUMN_NAME, p.pk AS ORDINAL_POSITION
FROM sqlite_master t, pragma_table_info(t.name) p
WHERE t.type = 'table' AND t.name NOT LIKE 'sqlite%' AND p.pk > 0
UNION ALL
SELECT 'BRIMEZA', 'dbo', 'PK_' || t.name, 'BRIMEZA', 'dbo', t.name, i.name, i.seqno + 1
FROM sqlite_master t, pragma_index_info('PK_' || t.name) i
WHERE t.type = 'table';

-- Tables 'U', views 'V' and one 'PK' row for each primary key.
CREATE VIEW sysobjects AS
SELECT rowid AS id, name, CASE type WHEN 'table' THEN 'U' ELSE 'V' END AS xtype
FROM sqlite_master
WHERE type IN ('table', 'view')
  AND name NOT LIKE 'sqlite%'
  AND name NOT IN ('sysobjects', 'syscolumns')
  AND name NOT LIKE 'INFORMATION_SCHEMA%'
UNION ALL
SELECT DISTINCT 100000 + t.rowid, k.CONSTRAINT_NAME, 'PK'
FROM sqlite_master t JOIN INFORMATION_SCHEMA_KEY_COLUMN_USAGE k ON k.TABLE_NAME = t.name
WHERE t.type = 'table';

-- colstat 1: an identity column, numbered by the database (a trigger named <table>_<column>).
-- xprec, xscale: precision and scale of decimal/numeric columns, which SQLite does not declare: 0.
CREATE VIEW syscolumns AS
SELECT id, name, xtype,
       CASE xtype WHEN 56 THEN 4 WHEN 61 THEN 8 WHEN 62 THEN 8 WHEN 104 THEN 1
                  WHEN 165 THEN -1 ELSE 510 END AS length,
       colid, isnullable, colstat, 0 AS xprec, 0 AS xscale
FROM (SELECT o.id, p.name, p.cid + 1 AS colid, CASE WHEN p."notnull" OR p.pk > 0 THEN 0 ELSE 1 END AS isnullable,
             CASE WHEN upper(p.type) LIKE 'INT%' OR upper(p.type) IN ('BIGINT', 'SMALLINT', 'TINYINT') THEN 56
                  WHEN upper(p.type) LIKE '%DATETIME%' OR upper(p.type) = 'DATE' THEN 61
                  WHEN upper(p.type) IN ('DOUBLE', 'FLOAT', 'REAL', 'MONEY') THEN 62
                  WHEN upper(p.type) = 'BIT' THEN 104
                  WHEN upper(p.type) IN ('BLOB', 'IMAGE') OR upper(p.type) LIKE 'VARBINARY%' THEN 165
                  WHEN upper(p.type) LIKE 'VARCHAR%' THEN 167
                  ELSE 231 END AS xtype,
             EXISTS (SELECT 1 FROM sqlite_master g WHERE g.type = 'trigger' AND g.name = o.name || '_' || p.name) AS colstat
      FROM sysobjects o, pragma_table_info(o.name) p
      WHERE o.xtype IN ('U', 'V'));

CREATE VIEW INFORMATION_SCHEMA_TABLES AS
SELECT 'BRIMEZA' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME,
       CASE xtype WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END AS TABLE_TYPE
FROM sysobjects
WHERE xtype IN ('U', 'V');

CREATE VIEW INFORMATION_SCHEMA_COLUMNS AS
SELECT 'BRIMEZA' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, o.name AS TABLE_NAME,
       c.name AS COLUMN_NAME, c.colid AS ORDINAL_POSITION,
       CASE c.isnullable WHEN 1 THEN 'YES' ELSE 'NO' END AS IS_NULLABLE,
       CASE c.xtype WHEN 56 THEN 'int' WHEN 61 THEN 'datetime' WHEN 62 THEN 'float' WHEN 104 THEN 'bit'
                    WHEN 165 THEN 'varbinary' WHEN 167 THEN 'varchar' ELSE 'nvarchar' END AS DATA_TYPE,
       CASE WHEN c.xtype = 231 THEN c.length / 2 WHEN c.xtype IN (165, 167) THEN c.length END AS CHARACTER_MAXIMUM_LENGTH
FROM sysobjects o JOIN syscolumns c ON c.id = o.id;

CREATE VIEW INFORMATION_SCHEMA_TABLE_CONSTRAINTS AS
SELECT DISTINCT 'BRIMEZA' AS CONSTRAINT_CATALOG, 'dbo' AS CONSTRAINT_SCHEMA, CONSTRAINT_NAME,
       'BRIMEZA' AS TABLE_CATALOG, 'dbo' AS TABLE_SCHEMA, TABLE_NAME, 'PRIMARY KEY' AS CONSTRAINT_TYPE
FROM INFORMATION_SCHEMA_KEY_COLUMN_USAGE;

------------------------------------------------------------------------------------------------
-- Seed rows
------------------------------------------------------------------------------------------------

-- The application. A DEMO licence loads the first row; a full key loads ApplicationID = its
-- first 4 letters, upper case.
INSERT INTO ST_UP_Application (ApplicationAutoID, ApplicationTitle, ApplicationID, ApplicationDescription,
    ApplicationKey, ApplicationVersion, ApplicationReleaseDate, SupportTelephone, SupportEMail, SupportURL,
    ApplicationWebsiteURL, ApplicationUpdateURL, ApplicationTypeID, IsDeleted)
VALUES ('6f3c2a1e-5b7d-4c89-9e0a-4d2b8f1c7a35', 'MelmeRia', 'MELM', 'Membership, receipts and accounts',
    '', '1.0', '2024-01-01 00:00:00', '', '', '', '', '', 0, 0);

-- Gender list for ContactsManager: PromptSeparator = LLPROMPTTITLES.GENDER = 1001,
-- GenderID = PromptValue.
INSERT INTO ST_Prompts (PromptID, ApplicationAutoID, PromptTag, PromptValue, PromptSeparator, ParentID,
    PromptPriority, IsIgnored, IsSystemDefined, CompanyID, LocationID, IsDeleted)
VALUES ('0b9e4d2c-1f6a-4e3b-8c7d-5a2f9e1b3c01', '6f3c2a1e-5b7d-4c89-9e0a-4d2b8f1c7a35', 'Male',   1, 1001, 0, 1, 0, 0, '0', '0', 0),
       ('0b9e4d2c-1f6a-4e3b-8c7d-5a2f9e1b3c02', '6f3c2a1e-5b7d-4c89-9e0a-4d2b8f1c7a35', 'Female', 2, 1001, 0, 2, 0, 0, '0', '0', 0);

-- Receipt template, ReportID 11 (ManageReceipts.PrintReceipts). Table 0 = the receipt lines
-- (BatchAutoID, SerialNumber, ReceiptDateTime, PayModeID, UnitPrice, ItemAmount, Narration,
-- ReceiptNumber, ReceiptTitle) fills the LOOP 0 block; the other var... tokens are filled by
-- ManageReceipts through ReplaceString, varPrintDateTime and varSrNo by Report30.
INSERT INTO ST_ReportsM30 (ReportMAutoID, ApplicationAutoID, ReportID, ReportOrder, ReportTitle, ReportText,
    LoopCount, ReportModeID, CompanyID, LocationID, IsDeleted)
VALUES ('a4d8e2f1-3c6b-4a97-b1e5-7f0c2d9a8e11', '6f3c2a1e-5b7d-4c89-9e0a-4d2b8f1c7a35', 11, 0, 'Receipt',
'<html><head><meta charset="utf-8"><title>Receipt varRecieptNumber</title></head>
<body style="font-family:Arial,sans-serif;font-size:13px">
<h2 style="text-align:center">RECEIPT</h2>
<table width="100%">
<tr><td>Receipt No: <b>varRecieptNumber</b></td><td style="text-align:right">Date: varDate</td></tr>
<tr><td>Received from: <b>varReferenceName</b></td><td style="text-align:right">Member No: varReferenceNumber</td></tr>
<tr><td colspan="2">Pay mode: varPayMode</td></tr>
</table>
<table width="100%" border="1" cellspacing="0" cellpadding="4">
<tr><th>Sr.</th><th>Particulars</th><th>Narration</th><th style="text-align:right">Amount</th></tr>
<!-- LOOP 0 START --><tr><td>varSrNo</td><td>varLineHead</td><td>varLineNarration</td><td style="text-align:right">varLineAmount</td></tr>
<!-- LOOP 0 END -->
<tr><td colspan="3" style="text-align:right"><b>Total</b></td><td style="text-align:right"><b>varNetPayAmount</b></td></tr>
</table>
<p>Amount in words: varAmountInWords</p>
<p>varAmountInWordsMarathi</p>
<p>Note: varNoteText</p>
<p style="font-size:10px">Printed varPrintDateTime</p>
</body></html>
', 0, 0, '0', '0', 0);

-- Invoice template, ReportID 1: ManageInvoiceGroup offers the templates with ReportID < 10.
INSERT INTO ST_ReportsM30 (ReportMAutoID, ApplicationAutoID, ReportID, ReportOrder, ReportTitle, ReportText,
    LoopCount, ReportModeID, CompanyID, LocationID, IsDeleted)
VALUES ('a4d8e2f1-3c6b-4a97-b1e5-7f0c2d9a8e01', '6f3c2a1e-5b7d-4c89-9e0a-4d2b8f1c7a35', 1, 0, 'Invoice',
'<html><head><meta charset="utf-8"><title>Invoice</title></head>
<body style="font-family:Arial,sans-serif;font-size:13px">
<h2 style="text-align:center">INVOICE</h2>
<p style="font-size:10px">Printed varPrintDateTime</p>
</body></html>
', 0, 0, '0', '0', 0);

INSERT INTO ST_ReportsR30 (ReportsRAutoID, ReportID, ReplaceVAR, ReplaceFLD, LoopID, ReplacePAD, TextAlign,
    ReplaceFormat, ReplaceDataType, IsDeleted)
VALUES ('c2e7f9a3-6d1b-4f58-a0c4-9b3e5d7f1a21', 11, 'varLineHead',      'ReceiptTitle', 1, 0, 'L', '',     1, 0),
       ('c2e7f9a3-6d1b-4f58-a0c4-9b3e5d7f1a22', 11, 'varLineNarration', 'Narration',    1, 0, 'L', '',     1, 0),
       ('c2e7f9a3-6d1b-4f58-a0c4-9b3e5d7f1a23', 11, 'varLineAmount',    'ItemAmount',   1, 0, 'R', '0.00', 0, 0);

COMMIT;

-- The built-in administrator: UserID 999, password "admin" (stored as Encrypt(password, UserKey)).
INSERT INTO ST_UP_UserInfo20 (UserInfoAutoID, UserTitle, UserID, UserPassword, UserKey, UserEmailAddress,
    UserMobileNumber, UserCreationDate, UserModificationDate, IsAdmin, IsSuspended, UserAccessDay,
    UserAccessTime, OrganizationID, LocationID, IsDeleted)
VALUES ('7d1e5a2c-9b34-4f60-8c7a-1e2d3f4a5b6c', 'Administrator', '999', 'PogBQLEof68/Kk9V119vQg==',
    '3b9d6c1e-8f42-4a7e-b5d0-2c6e9f1a4d87', '', '', '2024-01-01 00:00:00', '2024-01-01 00:00:00', 1, 0,
    '1111111', '00002359', '0', '0', 0);
