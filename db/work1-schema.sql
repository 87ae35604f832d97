-- WORK database (mcwork): work orders and their child tables, settings, PM groups, audits,
-- repair codes, time tracker, quick lists.
-- Reached through connWork / WOData.WOConnect() / My.Settings.MCWorkConnectionString / SyraTia
-- (ZalleVo) and My.Settings.MCWorkConnectionString (PrintWO).
-- Conventions: integer keys are INT AUTO_INCREMENT, booleans BIT(1) (TINYINT(1) reaches .NET as
-- Int16 and breaks "= True"), dates DATETIME, times of day text ('8:00 AM'), every table has a
-- primary key (command builders). Ids of the main database (Equipment, Employees, Inventory,
-- Contacts) are plain INT columns here.
SET NAMES utf8mb4;

CREATE TABLE WorkOrders (
  UniqueID          INT            NOT NULL AUTO_INCREMENT,
  TaskID            VARCHAR(25)    NULL,                      -- 'yyMM-n' (NewTaskID)
  WOType            INT            NOT NULL DEFAULT 0,        -- 0..11 index into TaskType(); <5 = PM/recurring
  Status            INT            NOT NULL DEFAULT 0,        -- 0..11 WOStatus(); 7 Ready, 9 Completed
  Priority          INT            NULL DEFAULT 2,
  Subject           VARCHAR(100)   NULL,
  Description       TEXT           NULL,
  Location          VARCHAR(100)   NULL,                      -- WOQuick 1200
  Classification    VARCHAR(100)   NULL,                      -- WOQuick 1100
  Project           VARCHAR(100)   NULL,                      -- WOQuick 1300, Budgets.BudCat
  Account           VARCHAR(100)   NULL,                      -- WOQuick 1400, Budgets.BudCat
  DateCreated       DATETIME       NULL,
  StartDate         DATETIME       NULL,
  EndDate           DATETIME       NULL,
  StartTime         VARCHAR(12)    NULL,                      -- '8:00 AM'
  EndTime           VARCHAR(12)    NULL,
  RecurranceInfo    VARCHAR(50)    NULL DEFAULT 'None',       -- RecurFrequencies() label
  RecurXX           INT            NULL,                      -- the XX of 'Every XX ...' (days, weeks, meter units ...)
  GenerateWhenDone  BIT(1)         NOT NULL DEFAULT b'0',
  Generated         BIT(1)         NOT NULL DEFAULT b'0',     -- 'Do not regenerate'
  ParentID          INT            NULL,                      -- UniqueID this one was generated from
  ChildID           INT            NULL,                      -- UniqueID generated from this one (-2 = error)
  oldID             INT            NULL,
  PMMember          BIT(1)         NOT NULL DEFAULT b'0',
  PMGroupID         INT            NULL,                      -- -> PM_Groups.GroupID
  AuditGroupID      INT            NULL,                      -- -> AuditGroups.GroupID
  SafetyID          INT            NULL,                      -- -> Instructions.InstructID; -1 = none
  RepairCode        INT            NULL,                      -- -> RepairCodes.RepairID
  AssetID           INT            NULL,                      -- -> main Equipment.EquipID (primary asset)
  AssetName         VARCHAR(255)   NULL,
  AssetType         SMALLINT       NULL,
  MeterValue        DOUBLE         NULL,
  NextMeter         DOUBLE         NULL,
  MeterAddCurrent   BIT(1)         NULL,
  MeterWarning      DOUBLE         NULL,
  Assign1           INT            NULL,                      -- -> main Employees.EmployID
  Assign2           INT            NULL,
  Assign3           INT            NULL,
  ManagerID         INT            NULL,
  Requester         VARCHAR(100)   NULL,
  RequesterEmail    VARCHAR(255)   NULL,
  RequesterPhone    VARCHAR(50)    NULL,
  RequesterSendMail BIT(1)         NULL DEFAULT b'0',
  AutoEmailAllow    BIT(1)         NULL DEFAULT b'0',
  AutoEmailSent     BIT(1)         NULL DEFAULT b'0',
  DoneSent          BIT(1)         NULL DEFAULT b'0',
  NewNoticeSent     BIT(1)         NULL DEFAULT b'0',
  EmailList         TEXT           NULL,
  VendorUID         INT            NULL,                      -- primary vendor -> main Contacts.ContactCnt
  VendorName        VARCHAR(100)   NULL,
  VendorUsed        BIT(1)         NULL,
  UserCap1          VARCHAR(50)    NULL,
  UserCap2          VARCHAR(50)    NULL,
  UserVal1          VARCHAR(100)   NULL,
  UserVal2          VARCHAR(100)   NULL,
  Comments1         MEDIUMTEXT     NULL,                      -- work instructions (RTF or text)
  Delays            TEXT           NULL,                      -- completion notes
  CompletionDate    DATETIME       NULL,
  CompletedBy       VARCHAR(40)    NULL,
  InspectedBy       VARCHAR(40)    NULL,
  EstDownTime       INT            NULL,                      -- minutes
  ActualDownTime    INT            NULL,                      -- minutes
  PercentDone       INT            NULL DEFAULT 0,
  History           BIT(1)         NULL DEFAULT b'0',
  CostLabor         DECIMAL(12,2)  NULL,
  CostContractor    DECIMAL(12,2)  NULL,
  CostParts         DECIMAL(12,2)  NULL,
  CostTaxes         DECIMAL(12,2)  NULL,
  CostOther         DECIMAL(12,2)  NULL,
  CostTotal         DECIMAL(12,2)  NULL,
  Label             INT            NULL,
  ResourceID        INT            NULL,
  ReminderInfo      TEXT           NULL,
  CustomField1      VARCHAR(255)   NULL,
  PRIMARY KEY (UniqueID),
  KEY ix_wo_taskid (TaskID),
  KEY ix_wo_start (StartDate),
  KEY ix_wo_end (EndDate),
  KEY ix_wo_pmgroup (PMGroupID),
  KEY ix_wo_asset (AssetID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOSettings (
  SettingsID     INT          NOT NULL AUTO_INCREMENT,
  NextWO         INT          NOT NULL DEFAULT 1,              -- task number counter
  DaysAdvance    INT          NULL DEFAULT 30,                 -- look-ahead days for generation
  PMOpts         VARCHAR(20)  NULL,                            -- '1'/'0' by position: 1 logo, 2 comments, 3 safety,
  WOOpts         VARCHAR(20)  NULL,                            -- 4 tasks, 5 property, 6 parts, 7 done info, 8 parts needed,
  MiscOpts       VARCHAR(20)  NULL,                            -- 9 steps, 10 repair notice, 11 done notice, 12 location;
                                                               -- PMOpts 13 = generation time limit (minutes, digit)
  DefStart       VARCHAR(12)  NULL,                            -- '8:00 AM'
  DefEnd         VARCHAR(12)  NULL,                            -- '5:00 PM'
  PMComments     VARCHAR(50)  NULL,
  PMUseComments  BIT(1)       NULL DEFAULT b'0',
  UseDefined     BIT(1)       NULL DEFAULT b'0',
  InServiceOnly  BIT(1)       NULL DEFAULT b'0',
  SkipWeekends   BIT(1)       NULL DEFAULT b'0',
  UseAudits      BIT(1)       NULL DEFAULT b'0',
  PM1            VARCHAR(50)  NOT NULL DEFAULT '',             -- task type names, TaskType(0..11)
  PM2            VARCHAR(50)  NOT NULL DEFAULT '',
  PM3            VARCHAR(50)  NOT NULL DEFAULT '',
  PM4            VARCHAR(50)  NOT NULL DEFAULT '',
  Contract1      VARCHAR(50)  NOT NULL DEFAULT '',
  Contract2      VARCHAR(50)  NOT NULL DEFAULT '',
  WO1            VARCHAR(50)  NOT NULL DEFAULT '',
  WO2            VARCHAR(50)  NOT NULL DEFAULT '',
  WO3            VARCHAR(50)  NOT NULL DEFAULT '',
  WO4            VARCHAR(50)  NOT NULL DEFAULT '',
  WO5            VARCHAR(50)  NOT NULL DEFAULT '',
  WO6            VARCHAR(50)  NOT NULL DEFAULT '',
  PMControlNo    VARCHAR(20)  NULL,
  WOControlNo    VARCHAR(20)  NULL,
  User1          VARCHAR(50)  NULL,
  User2          VARCHAR(50)  NULL,
  colorPM1       INT          NULL,                            -- task type colours, Color.ToArgb()
  colorPM2       INT          NULL,
  colorPM3       INT          NULL,
  colorPM4       INT          NULL,
  colorContract1 INT          NULL,
  colorContract2 INT          NULL,
  colorWO1       INT          NULL,
  colorWO2       INT          NULL,
  colorWO3       INT          NULL,
  colorWO4       INT          NULL,
  colorWO5       INT          NULL,
  colorWO6       INT          NULL,
  PMStepsLines   INT          NULL,
  PMSignLines    INT          NULL,
  PMPartsLines   INT          NULL,
  WOStepsLine    INT          NULL,
  WOSignLines    INT          NULL,
  WOPartsLines   INT          NULL,
  PRIMARY KEY (SettingsID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE PM_Groups (
  GroupID          INT          NOT NULL AUTO_INCREMENT,
  Title            VARCHAR(100) NULL,
  StartDate        DATETIME     NULL,
  EndDate          DATETIME     NULL,
  StartTime        VARCHAR(12)  NULL,
  EndTime          VARCHAR(12)  NULL,
  RecurranceInfo   VARCHAR(50)  NULL DEFAULT 'None',
  RecurXX          INT          NULL,
  Generated        BIT(1)       NOT NULL DEFAULT b'0',
  GenerateWhenDone BIT(1)       NULL DEFAULT b'0',
  Active           BIT(1)       NULL DEFAULT b'1',
  TaskID           VARCHAR(25)  NULL DEFAULT '',               -- read by GeneratePMGroups (message text only)
  PRIMARY KEY (GroupID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOAssets (
  WOAssetID  INT          NOT NULL AUTO_INCREMENT,
  WorkID     INT          NOT NULL,                            -- -> WorkOrders.UniqueID
  AssetID    INT          NULL,                                -- -> main Equipment.EquipID
  AssetName  VARCHAR(255) NULL,
  AssetRef   VARCHAR(50)  NULL,
  AssetType  SMALLINT     NULL,
  PRIMARY KEY (WOAssetID),
  KEY ix_woassets_work (WorkID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOInstructions (
  UniqueID   INT          NOT NULL AUTO_INCREMENT,
  WorkID     INT          NOT NULL,                            -- -> WorkOrders.UniqueID
  InstructID INT          NOT NULL,                            -- -> Instructions.InstructID
  Title      VARCHAR(100) NULL,
  Sequence   INT          NULL,
  PRIMARY KEY (UniqueID),
  KEY ix_woins_work (WorkID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOLabor (
  UniqueID     INT          NOT NULL AUTO_INCREMENT,
  WorkID       INT          NOT NULL,                          -- -> WorkOrders.UniqueID
  LaborID      INT          NOT NULL,                          -- -> main Employees.EmployID
  Mechanic     VARCHAR(100) NULL,
  HoursNeed    DOUBLE       NULL,                              -- minutes
  HoursWorked  DOUBLE       NULL,                              -- minutes
  PRIMARY KEY (UniqueID),
  KEY ix_wolabor_work (WorkID, LaborID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOParts (
  UniqueID    INT          NOT NULL AUTO_INCREMENT,
  WorkID      INT          NOT NULL,                           -- -> WorkOrders.UniqueID
  PartID      INT          NOT NULL,                           -- -> main Inventory.PartCnt
  AssetID     INT          NULL,
  Description VARCHAR(255) NULL,                               -- '[PartNo]  Description'
  CheckedOut  BIT(1)       NOT NULL DEFAULT b'0',
  QtyNeed     INT          NULL,
  QtyUsed     INT          NULL,
  PRIMARY KEY (UniqueID),
  KEY ix_woparts_work (WorkID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOVendors (
  UniqueID   INT           NOT NULL AUTO_INCREMENT,
  WorkUID    INT           NOT NULL,                           -- -> WorkOrders.UniqueID
  VendorUID  INT           NULL,                               -- -> main Contacts.ContactCnt
  ContactCnt INT           NULL,                               -- grid column; same value as VendorUID
  Company    VARCHAR(100)  NULL,
  Reference  VARCHAR(50)   NULL,
  Charges    DECIMAL(12,2) NULL DEFAULT 0,
  Used       BIT(1)        NULL DEFAULT b'0',
  PRIMARY KEY (UniqueID),
  KEY ix_wovendors_work (WorkUID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOAudits (
  AuditID  INT         NOT NULL AUTO_INCREMENT,
  WorkID   INT         NOT NULL,                               -- -> WorkOrders.UniqueID
  ItemID   INT         NOT NULL,                               -- -> AuditItems.ItemID
  Initial  VARCHAR(20) NULL,                                   -- 'Yes','No','Completed','Skipped','N/A','new'
  PRIMARY KEY (AuditID),
  KEY ix_woaudits (WorkID, ItemID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOQuick (
  UniqueID  INT          NOT NULL AUTO_INCREMENT,
  QType     INT          NOT NULL,                             -- 1100 classifications, 1200 locations, 1300 projects, 1400 accounts
  QItem     VARCHAR(100) NULL,
  PRIMARY KEY (UniqueID),
  KEY ix_woquick_type (QType)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE WOProcedures (
  UniqueID  INT NOT NULL AUTO_INCREMENT,                       -- only named by TableAdapterManager
  PRIMARY KEY (UniqueID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Folders (
  UniqueID  INT NOT NULL AUTO_INCREMENT,                       -- only named by TableAdapterManager
  PRIMARY KEY (UniqueID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Attachments (
  AttachID    INT          NOT NULL AUTO_INCREMENT,
  ParentID    INT          NOT NULL,                           -- -> WorkOrders.UniqueID
  Module      VARCHAR(50)  NULL,
  Link        VARCHAR(512) NULL,                               -- file path or URL
  AttType     VARCHAR(50)  NULL,
  Description VARCHAR(255) NULL,
  PRIMARY KEY (AttachID),
  KEY ix_attach_parent (ParentID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE AuditGroups (
  GroupID     INT          NOT NULL AUTO_INCREMENT,
  Description VARCHAR(100) NULL,
  PRIMARY KEY (GroupID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE AuditItems (
  ItemID    INT          NOT NULL AUTO_INCREMENT,
  GroupID   INT          NOT NULL,                             -- -> AuditGroups.GroupID
  Question  VARCHAR(255) NULL,
  ItemOrder INT          NULL,
  PRIMARY KEY (ItemID),
  KEY ix_audititems_group (GroupID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Instructions (
  InstructID   INT          NOT NULL AUTO_INCREMENT,
  InsType      INT          NULL,                              -- 1 PM, 2 Safety, 3 Comments, 10 work instructions
  Title        VARCHAR(100) NULL,
  Instructions MEDIUMTEXT   NULL,                              -- RTF or plain text
  PRIMARY KEY (InstructID),
  KEY ix_instructions_type (InsType)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE RepairCodes (
  RepairID    INT          NOT NULL AUTO_INCREMENT,
  Description VARCHAR(100) NULL,
  EquipID     INT          NULL,                               -- 1 = global list, else main Equipment.EquipID
  PRIMARY KEY (RepairID),
  KEY ix_repair_equip (EquipID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE TimeTracker (
  UniqueID       INT          NOT NULL AUTO_INCREMENT,
  RecDate        DATETIME     NULL,
  WOuid          INT          NULL,                            -- -> WorkOrders.UniqueID; -1 = none
  EmployeeUID    INT          NULL,                            -- -> main Employees.EmployID
  EmployeeName   VARCHAR(100) NULL,
  VendorName     VARCHAR(100) NULL,
  ContactCnt     INT          NULL,                            -- -> main Contacts.ContactCnt
  CustUID        INT          NULL,
  Project        VARCHAR(100) NULL,
  Subject        VARCHAR(100) NULL,
  EstTime        INT          NULL DEFAULT 0,                  -- minutes
  ActTime        INT          NULL DEFAULT 0,                  -- minutes
  Updated        BIT(1)       NULL DEFAULT b'0',
  Completed      BIT(1)       NULL DEFAULT b'0',
  Billable       BIT(1)       NULL DEFAULT b'0',
  StartDateTime  DATETIME     NULL,
  EndDateTime    DATETIME     NULL,
  ClockStartTime DATETIME     NULL,
  ClockRunning   BIT(1)       NULL DEFAULT b'0',
  ClockRunTime   INT          NULL DEFAULT 0,                  -- seconds
  SavedTime      INT          NULL DEFAULT 0,                  -- seconds
  PRIMARY KEY (UniqueID),
  KEY ix_tt_wo (WOuid),
  KEY ix_tt_recdate (RecDate)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- PrintWO reads WOAssets through its main-database connection, and the document manager lists the
-- work orders' Attachments through the main database too.
CREATE VIEW mcmain.WOAssets AS SELECT * FROM mcwork.WOAssets;
CREATE VIEW mcmain.Attachments AS SELECT * FROM mcwork.Attachments;
