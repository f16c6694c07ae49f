-- Schema and seed rows of a new, empty database. The build turns this into the file
-- "NewDatabaseTemplate" beside the exe with: sqlite3 NewDatabaseTemplate < NewDatabaseTemplate.sql
-- Declared types are read by the Jet stand-in (stubs/OleDb): DATETIME -> Date, YESNO -> Boolean,
-- INTEGER -> Long, VARCHAR(n) -> Text(n), LONGTEXT -> Memo. Text compares case-insensitively,
-- as in Jet, through COLLATE NOCASE.
BEGIN;

CREATE TABLE tblGages (
  GageID INTEGER PRIMARY KEY AUTOINCREMENT, ToolID VARCHAR(40) COLLATE NOCASE,
  PartNo VARCHAR(40) COLLATE NOCASE, Description VARCHAR(100) COLLATE NOCASE,
  Custodian VARCHAR(255) COLLATE NOCASE, CurrentStatus INTEGER DEFAULT 0, WithCustodian DATETIME,
  InToolControl DATETIME, InCalibration DATETIME, OutOfService DATETIME,
  CalibrationStatus INTEGER DEFAULT 0, SpecificDate DATETIME, ScheduleDays INTEGER DEFAULT 0,
  ScheduleDate DATETIME, NoCalibrationReq YESNO DEFAULT 0, CalibrationDue DATETIME,
  Location VARCHAR(255) COLLATE NOCASE, Notes LONGTEXT COLLATE NOCASE,
  Lab VARCHAR(255) COLLATE NOCASE, Path VARCHAR(255) COLLATE NOCASE,
  CertificateNotes LONGTEXT COLLATE NOCASE, CertificateProcedure VARCHAR(100) COLLATE NOCASE,
  Received VARCHAR(40) COLLATE NOCASE, [Left] VARCHAR(40) COLLATE NOCASE,
  General LONGTEXT COLLATE NOCASE, SubmittedTo VARCHAR(255) COLLATE NOCASE,
  SubmittedBy VARCHAR(255) COLLATE NOCASE, DateCal VARCHAR(255) COLLATE NOCASE
);
CREATE TABLE tblRiskInstruments (
  RINID INTEGER PRIMARY KEY AUTOINCREMENT, RIN VARCHAR(40) COLLATE NOCASE,
  RINToolID VARCHAR(40) COLLATE NOCASE, RINPartNo VARCHAR(40) COLLATE NOCASE,
  RINDescription VARCHAR(100) COLLATE NOCASE, Assignee VARCHAR(40) COLLATE NOCASE, Opened DATETIME,
  Closed DATETIME, Problem LONGTEXT COLLATE NOCASE, Actions LONGTEXT COLLATE NOCASE
);
CREATE TABLE tblUsers (
  UserID INTEGER PRIMARY KEY AUTOINCREMENT, UserName VARCHAR(40) COLLATE NOCASE,
  Email VARCHAR(255) COLLATE NOCASE, Phone VARCHAR(255) COLLATE NOCASE,
  Title VARCHAR(40) COLLATE NOCASE, Password VARCHAR(255), xmlData LONGTEXT, GroupID INTEGER
);
CREATE TABLE tblGroups (
  GroupID INTEGER PRIMARY KEY AUTOINCREMENT, GroupName VARCHAR(80) COLLATE NOCASE,
  GroupDescription VARCHAR(255) COLLATE NOCASE, Access VARCHAR(255), dbType INTEGER DEFAULT 0
);
CREATE TABLE tblHistory (
  HistoryID INTEGER PRIMARY KEY AUTOINCREMENT, GageID INTEGER DEFAULT 0, EventDate DATETIME,
  Event LONGTEXT COLLATE NOCASE
);
CREATE TABLE tblCustodians (
  CustodianID INTEGER PRIMARY KEY AUTOINCREMENT, Custodian VARCHAR(255) COLLATE NOCASE,
  EmailID VARCHAR(255) COLLATE NOCASE
);
CREATE TABLE tblLocation (
  LocationID INTEGER PRIMARY KEY AUTOINCREMENT, Location VARCHAR(255) COLLATE NOCASE
);
CREATE TABLE tblAttachments (
  AttachmentID INTEGER PRIMARY KEY AUTOINCREMENT, ViewID INTEGER DEFAULT 0,
  ParentRecordID INTEGER DEFAULT 0, FileName VARCHAR(50) COLLATE NOCASE,
  RelativePath VARCHAR(200) COLLATE NOCASE
);
CREATE TABLE tblQuery (
  QueryID INTEGER PRIMARY KEY AUTOINCREMENT, QueryName VARCHAR(255) COLLATE NOCASE,
  ViewID INTEGER DEFAULT 0
);
CREATE TABLE tblQueryItems (
  QueryItemID INTEGER PRIMARY KEY AUTOINCREMENT, QueryID INTEGER DEFAULT 0,
  ItemGroup INTEGER DEFAULT 0, FieldName VARCHAR(255) COLLATE NOCASE, OperatorType INTEGER DEFAULT 0,
  QueryItemValue VARCHAR(255) COLLATE NOCASE
);
CREATE TABLE tblFields (
  FieldID INTEGER PRIMARY KEY AUTOINCREMENT, ViewID INTEGER DEFAULT 0,
  ColumnName VARCHAR(255) COLLATE NOCASE, FieldLabel VARCHAR(255) COLLATE NOCASE,
  DisplayIndex INTEGER DEFAULT 0, FieldType INTEGER DEFAULT 0, PanelID INTEGER DEFAULT 0,
  FullViewField INTEGER DEFAULT 0
);
CREATE TABLE tblfieldOptionValues (
  OptionValueID INTEGER PRIMARY KEY AUTOINCREMENT, FieldID INTEGER DEFAULT 0,
  OptionValue VARCHAR(255) COLLATE NOCASE
);
CREATE TABLE tblReports (
  ReportID INTEGER PRIMARY KEY AUTOINCREMENT, ReportTitle VARCHAR(255) COLLATE NOCASE,
  ReportFile VARCHAR(255) COLLATE NOCASE, [View] INTEGER DEFAULT 0, [Type] INTEGER DEFAULT 0
);
CREATE TABLE tblSettings (
  VersionNumber VARCHAR(50) COLLATE NOCASE, FormNumber00 VARCHAR(255) COLLATE NOCASE,
  FormNumber01 VARCHAR(255) COLLATE NOCASE, FormNumber02 VARCHAR(255) COLLATE NOCASE,
  FormNumber03 VARCHAR(255) COLLATE NOCASE, FormNumber04 VARCHAR(255) COLLATE NOCASE,
  FormNumber05 VARCHAR(255) COLLATE NOCASE, FormNumber06 VARCHAR(255) COLLATE NOCASE,
  FormNumber07 VARCHAR(255) COLLATE NOCASE, FormNumber08 VARCHAR(255) COLLATE NOCASE,
  FormNumber09 VARCHAR(255) COLLATE NOCASE, CalOverRpt VARCHAR(255) COLLATE NOCASE,
  CalForRpt VARCHAR(255) COLLATE NOCASE, CertificateRpt VARCHAR(255) COLLATE NOCASE,
  GageReclRpt VARCHAR(255) COLLATE NOCASE, GageStatRpt VARCHAR(255) COLLATE NOCASE,
  GageHistRpt VARCHAR(255) COLLATE NOCASE, GenGageRpt VARCHAR(255) COLLATE NOCASE,
  RecNoticeRpt VARCHAR(255) COLLATE NOCASE, RINStatsRpt VARCHAR(255) COLLATE NOCASE,
  RINNoteRpt VARCHAR(255) COLLATE NOCASE
);
CREATE TABLE tblOptions (
  OptionsID INTEGER PRIMARY KEY, AttachmentsPath VARCHAR(255) COLLATE NOCASE,
  ReportsPath VARCHAR(255) COLLATE NOCASE, DeleteOption YESNO DEFAULT 0,
  ReportsOptions YESNO DEFAULT 0
);
CREATE TABLE tblSetLanguage (
  id INTEGER PRIMARY KEY, [language] VARCHAR(50) COLLATE NOCASE
);
CREATE TABLE tblSMTPConfig (
  ID INTEGER PRIMARY KEY, SMTPServer VARCHAR(255) COLLATE NOCASE,
  FromEmail VARCHAR(255) COLLATE NOCASE, UserName VARCHAR(255) COLLATE NOCASE, Password VARCHAR(255)
);

-- Built-in fields 1-42 (FieldLabel is overwritten per language by CreateDB.SetLanguageDefaults).
-- FieldType: 0 Text, 1 DateTime, 3 Numeric, 4 Memo, 5 custodian list, 6 location list,
-- 7 user list, 8 tool look-up, 9 file look-up. PanelID 1: shown by the Status panel,
-- 2: by the Certificate panel, 0: by the general details panel. FullViewField 1: a grid column.
INSERT INTO tblFields (FieldID, ViewID, ColumnName, FieldLabel, DisplayIndex, FieldType, PanelID, FullViewField) VALUES
  (1, 0, 'ToolID', 'Tool ID', 1, 0, 0, 1),
  (2, 0, 'PartNo', 'Part Number', 2, 0, 0, 1),
  (3, 0, 'Description', 'Description', 3, 0, 0, 1),
  (4, 0, 'Custodian', 'Custodian', 4, 5, 0, 1),
  (5, 0, 'CurrentStatus', 'Current Status', 5, 3, 1, 1),
  (6, 0, 'WithCustodian', 'With Custodian', 6, 1, 1, 1),
  (7, 0, 'InToolControl', 'In Tool Control', 7, 1, 1, 1),
  (8, 0, 'InCalibration', 'In Calibration', 8, 1, 1, 1),
  (9, 0, 'OutOfService', 'Out Of Service', 9, 1, 1, 1),
  (10, 0, 'CalibrationStatus', 'Calibration Status', 10, 3, 1, 1),
  (11, 0, 'SpecificDate', 'Specific Date', 11, 1, 1, 1),
  (12, 0, 'ScheduleDays', 'Schedule Days', 12, 3, 1, 1),
  (13, 0, 'ScheduleDate', 'Schedule Date', 13, 1, 1, 1),
  (14, 0, 'NoCalibrationReq', 'No Calibration Required', 14, 0, 1, 1),
  (15, 0, 'CalibrationDue', 'Calibration Due', 15, 1, 1, 1),
  (16, 0, 'Location', 'Location', 16, 6, 0, 1),
  (17, 0, 'Notes', 'Notes', 17, 4, 0, 1),
  (18, 0, 'Lab', 'Lab', 18, 0, 0, 1),
  (19, 0, 'Path', 'Path', 19, 9, 0, 1),
  (20, 0, 'CertificateNotes', 'Certificate Notes', 20, 0, 2, 1),
  (21, 0, 'CertificateProcedure', 'Certificate Procedure', 21, 0, 2, 1),
  (22, 0, 'Received', 'Received', 22, 0, 0, 1),
  (23, 0, 'Left', 'Left', 23, 0, 0, 1),
  (24, 0, 'General', 'General', 24, 0, 0, 1),
  (25, 0, 'SubmittedTo', 'Submitted To', 25, 0, 0, 1),
  (26, 0, 'SubmittedBy', 'Submitted By', 26, 0, 0, 1),
  (27, 0, 'DateCal', 'Date Calibrated', 27, 0, 0, 1),
  (28, 1, 'RIN', 'RIN', 1, 0, 0, 1),
  (29, 1, 'RINToolID', 'Tool ID', 2, 8, 0, 1),
  (30, 1, 'RINPartNo', 'Part Number', 3, 0, 0, 1),
  (31, 1, 'RINDescription', 'RIN Description', 4, 0, 0, 1),
  (32, 1, 'Assignee', 'Assignee', 5, 7, 0, 1),
  (33, 1, 'Problem', 'Problem', 8, 4, 0, 1),
  (34, 1, 'Opened', 'Date Opened', 6, 1, 0, 1),
  (35, 1, 'Actions', 'Actions', 9, 4, 0, 1),
  (36, 1, 'Closed', 'Date Closed', 7, 1, 0, 1),
  (37, 2, 'UserName', 'User Name', 1, 0, 0, 1),
  (38, 2, 'Email', 'Email', 2, 0, 0, 1),
  (39, 2, 'Phone', 'Phone', 3, 0, 0, 1),
  (40, 2, 'Title', 'Title', 4, 0, 0, 1),
  (41, 3, 'GroupName', 'Group Name', 1, 0, 0, 1),
  (42, 3, 'GroupDescription', 'Group Description', 2, 0, 0, 1);

-- Group 1: every right ('1' x 255); the first user is created in it.
INSERT INTO tblGroups (GroupID, GroupName, GroupDescription, Access, dbType) VALUES
  (1, 'Administrators', 'Full access to every module',
   replace(printf('%255s', ''), ' ', '1'), 0);

-- View: 0 gages, 1 risk instruments, 2 users, 3 workgroups. Type: 1 detail, 0 list.
INSERT INTO tblReports (ReportID, ReportTitle, ReportFile, [View], [Type]) VALUES
  (1, 'General Instrument Information', 'GeneralInstrumentInformation.rdlc', 0, 1),
  (2, 'Instrument Recall', 'InstrumentRecall.rdlc', 0, 1),
  (3, 'Calibration Overdue Report', 'CalibrationOverdue.rdlc', 0, 0),
  (4, 'Calibration Forecast Report', 'CalibrationForecast.rdlc', 0, 0),
  (5, 'Calibration Certificate', 'CalibrationCertificate.rdlc', 0, 1),
  (6, 'Instrument History Report', 'InstrumentHistory.rdlc', 0, 1),
  (7, 'Instrument Recall Status Report', 'InstrumentRecallStatus.rdlc', 0, 0),
  (8, 'Instrument Status Report', 'InstrumentStatus.rdlc', 0, 0),
  (9, 'Risk Instrument Notification', 'RiskInstrumentNotification.rdlc', 1, 1),
  (10, 'Risk Instrument Status', 'RiskInstrumentStatus.rdlc', 1, 0),
  (11, 'User List', 'UserList.rdlc', 2, 0),
  (12, 'Workgroup List', 'WorkgroupList.rdlc', 3, 0);

INSERT INTO tblSettings VALUES ('CR4.0', '', '', '', '', '', '', '', '', '', '',
  'Calibration Overdue Report', 'Calibration Schedule/Forcast Report', 'Certificate of Calibration',
  'Instrument Recall Notification', 'Instrument Status Report', 'Instrument History Report',
  'General Instrument Information Report', 'Instrument Recall Notice',
  'Risk Instrument Information Status Report', 'Risk Instrument Notification');

-- Yes/No values are stored as Jet does: -1 for True, 0 for False.
INSERT INTO tblOptions (OptionsID, AttachmentsPath, ReportsPath, DeleteOption, ReportsOptions)
  VALUES (0, '', '', -1, 0);
INSERT INTO tblSetLanguage (id, [language]) VALUES (2, 'en-US');
INSERT INTO tblSMTPConfig (ID, SMTPServer, FromEmail, UserName, Password) VALUES (1, '', '', '', '');

COMMIT;
