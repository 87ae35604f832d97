-- MAIN database (mcmain): equipment, employees, inventory, contacts, budgets, equipment log,
-- properties, main settings, the users' security table and USP_GET_USER_NAME.
-- Reached through connMain / WOData.MainConnect() / MCMainDataSet (ZalleVo) and
-- My.Settings.MCMainConnectionString (PrintWO).
-- Conventions: integer keys are INT AUTO_INCREMENT, booleans BIT(1) (TINYINT(1) reaches .NET as
-- Int16 and breaks "= True"), dates DATETIME, every table has a primary key (command builders).
SET NAMES utf8mb4;

CREATE TABLE Properties (
  UniqueID     INT          NOT NULL AUTO_INCREMENT,           -- PrintWO: Equipment.PropertyID -> here
  Description  VARCHAR(255) NULL,
  Address1     VARCHAR(100) NULL,
  Address2     VARCHAR(100) NULL,
  City         VARCHAR(50)  NULL,
  State        VARCHAR(50)  NULL,
  PostalCode   VARCHAR(20)  NULL,
  ContactName  VARCHAR(100) NULL,
  ContactTitle VARCHAR(100) NULL,
  ContactPhone VARCHAR(50)  NULL,
  Directions   TEXT         NULL,
  PRIMARY KEY (UniqueID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Equipment (
  EquipID      INT          NOT NULL AUTO_INCREMENT,           -- = WorkOrders.AssetID, WOAssets.AssetID
  Reference    VARCHAR(50)  NULL,
  Description  VARCHAR(255) NULL,
  SerialNo     VARCHAR(50)  NULL,
  Manufacturer VARCHAR(100) NULL,
  Location     VARCHAR(100) NULL,
  Building     VARCHAR(50)  NULL,
  Room         VARCHAR(50)  NULL,
  MeterValue   DOUBLE       NULL,                              -- current meter reading
  InService    BIT(1)       NULL DEFAULT b'1',
  PropertyID   INT          NULL,                              -- -> Properties.UniqueID
  PRIMARY KEY (EquipID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Employees (
  EmployID  INT           NOT NULL AUTO_INCREMENT,             -- = WorkOrders.Assign1..3/ManagerID, WOLabor.LaborID
  Name      VARCHAR(100)  NULL,
  FullName  VARCHAR(100)  NULL,                                -- Employees1 DisplayMember
  Title     VARCHAR(100)  NULL,
  Email     VARCHAR(255)  NULL,
  Phone     VARCHAR(50)   NULL,
  PayRate   DECIMAL(10,2) NULL,                                -- per hour
  PRIMARY KEY (EmployID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Inventory (
  PartCnt      INT           NOT NULL AUTO_INCREMENT,          -- = WOParts.PartID
  PartNo       VARCHAR(50)   NULL,
  Description  VARCHAR(255)  NULL,
  Reference    VARCHAR(50)   NULL,
  Vendor       VARCHAR(100)  NULL,
  Manufacturer VARCHAR(100)  NULL,
  Location     VARCHAR(100)  NULL,
  InStockQty   INT           NULL,
  UnitPrice    DECIMAL(12,2) NULL,
  PRIMARY KEY (PartCnt)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Inventory movements logged by smcModules.clsModules.PartsMovement (frmWOParts.vb).
CREATE TABLE PartsMovement (
  MoveID    INT          NOT NULL AUTO_INCREMENT,
  PartID    INT          NOT NULL,                             -- -> Inventory.PartCnt
  MoveDate  DATETIME     NULL,
  Reason    VARCHAR(100) NULL,                                 -- 'Work Order Usage'
  Qty       DOUBLE       NULL,
  Notes     VARCHAR(255) NULL,
  PRIMARY KEY (MoveID),
  KEY ix_partsmovement_part (PartID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Contacts (
  ContactCnt  INT          NOT NULL AUTO_INCREMENT,            -- = WorkOrders.VendorUID, WOVendors.VendorUID
  Company     VARCHAR(100) NULL,
  Reference   VARCHAR(50)  NULL,
  ContactName VARCHAR(100) NULL,
  Phone       VARCHAR(50)  NULL,
  Email       VARCHAR(255) NULL,
  PRIMARY KEY (ContactCnt)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE Budgets (
  BudgetCnt INT           NOT NULL AUTO_INCREMENT,
  BudGroup  INT           NULL,                                -- 1 = maintenance accounts (report), new rows get 2
  BudType   INT           NULL,                                -- 0 = Accounts, other = Projects
  BudYear   INT           NULL,
  BudCat    VARCHAR(100)  NULL,                                -- = WorkOrders.Account / Project
  bud_JAN DECIMAL(12,2) NULL, act_JAN DECIMAL(12,2) NULL,
  bud_FEB DECIMAL(12,2) NULL, act_FEB DECIMAL(12,2) NULL,
  bud_MAR DECIMAL(12,2) NULL, act_MAR DECIMAL(12,2) NULL,
  bud_APR DECIMAL(12,2) NULL, act_APR DECIMAL(12,2) NULL,
  bud_MAY DECIMAL(12,2) NULL, act_MAY DECIMAL(12,2) NULL,
  bud_JUN DECIMAL(12,2) NULL, act_JUN DECIMAL(12,2) NULL,
  bud_JUL DECIMAL(12,2) NULL, act_JUL DECIMAL(12,2) NULL,
  bud_AUG DECIMAL(12,2) NULL, act_AUG DECIMAL(12,2) NULL,
  bud_SEP DECIMAL(12,2) NULL, act_SEP DECIMAL(12,2) NULL,
  bud_OCT DECIMAL(12,2) NULL, act_OCT DECIMAL(12,2) NULL,
  bud_NOV DECIMAL(12,2) NULL, act_NOV DECIMAL(12,2) NULL,
  bud_DEC DECIMAL(12,2) NULL, act_DEC DECIMAL(12,2) NULL,
  PRIMARY KEY (BudgetCnt),
  KEY ix_budgets_year (BudYear)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE EquipLog (
  LogCnt    INT          NOT NULL AUTO_INCREMENT,
  EquipCnt  INT          NULL,                                 -- set by SaveToHistory (= WorkOrders.AssetID)
  EquipID   INT          NULL,                                 -- filtered on by SaveToHistory's adapter SELECT
  LogDate   DATETIME     NULL,
  LogType   VARCHAR(50)  NULL,                                 -- 'Work Order'
  ParentID  INT          NULL,                                 -- WorkOrders.UniqueID
  Entry     VARCHAR(255) NULL,                                 -- history title
  Details   TEXT         NULL,                                 -- history body
  PRIMARY KEY (LogCnt),
  KEY ix_equiplog_equip (EquipCnt)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

CREATE TABLE MainSettings (
  SettingsID       INT          NOT NULL AUTO_INCREMENT,
  NewWOTo          TEXT         NULL,                          -- recipients of new work order notices
  AutoIncludeNewWO BIT(1)       NULL DEFAULT b'0',
  MailFrom         VARCHAR(255) NULL,                          -- mail settings (smcMail, System.Net.Mail)
  MailServer       VARCHAR(255) NULL,                          -- SMTP host; empty = use MailPickupDir
  MailPort         INT          NULL,
  MailUser         VARCHAR(100) NULL,
  MailPassword     VARCHAR(100) NULL,
  MailSSL          BIT(1)       NULL DEFAULT b'0',
  MailPickupDir    VARCHAR(512) NULL,                          -- SpecifiedPickupDirectory when set
  PRIMARY KEY (SettingsID)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

-- Users' security record, one row per logon name (Application.LogOnUserName), read through
-- USP_GET_USER_NAME. No row = no access to the scheduler.
CREATE TABLE UserSecurity (
  UserUID     INT          NOT NULL AUTO_INCREMENT,
  UserName    VARCHAR(50)  NOT NULL,
  FullName    VARCHAR(100) NULL,
  Chk23       BIT(1) NOT NULL DEFAULT b'0',                    -- gblnLaborRights
  Chk28       BIT(1) NOT NULL DEFAULT b'0',                    -- gblnGeneratedBy
  Chk33       BIT(1) NOT NULL DEFAULT b'0',                    -- gblnAuditOnly
  Chk37       BIT(1) NOT NULL DEFAULT b'0',                    -- gblnReportCharts
  Chk39       BIT(1) NOT NULL DEFAULT b'0',                    -- gblnAuditRights
  Chk42       BIT(1) NOT NULL DEFAULT b'0',                    -- gblnEmployeeReportCharts
  Rt_Edit     BIT(1) NOT NULL DEFAULT b'0',                    -- scheduler right flags (modSchedulerRights.Rt_*)
  Rt_New      BIT(1) NOT NULL DEFAULT b'0',
  Rt_Delete   BIT(1) NOT NULL DEFAULT b'0',
  Rt_Print    BIT(1) NOT NULL DEFAULT b'0',
  Rt_Reports  BIT(1) NOT NULL DEFAULT b'0',
  Rt_Grid     BIT(1) NOT NULL DEFAULT b'0',
  Rt_Setup    BIT(1) NOT NULL DEFAULT b'0',
  Rt_Planner  BIT(1) NOT NULL DEFAULT b'0',
  Rt_Calendar BIT(1) NOT NULL DEFAULT b'0',
  Rt_Budgets  BIT(1) NOT NULL DEFAULT b'0',
  Rt_Docs     BIT(1) NOT NULL DEFAULT b'0',
  Rt_Filter   BIT(1) NOT NULL DEFAULT b'0',
  Rt_Admin    BIT(1) NOT NULL DEFAULT b'0',
  PRIMARY KEY (UserUID),
  UNIQUE KEY ux_usersecurity_name (UserName)
) ENGINE=InnoDB DEFAULT CHARSET=utf8mb4;

DELIMITER //
CREATE PROCEDURE USP_GET_USER_NAME(IN pUserName VARCHAR(50))
BEGIN
  SELECT * FROM UserSecurity WHERE UserName = pUserName;
END //
DELIMITER ;
