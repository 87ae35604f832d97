-- Seed data for the MAIN database (mcmain). Ids are explicit where the work database refers to
-- them (Equipment 101-107, Employees 1-6, Inventory 1-9, Contacts 1-5). Dates are relative to the
-- load time.
SET NAMES utf8mb4;

INSERT INTO Properties (UniqueID, Description, Address1, Address2, City, State, PostalCode,
                        ContactName, ContactTitle, ContactPhone, Directions) VALUES
 (1, 'Main Plant', '1200 Industrial Parkway', 'Building A', 'Springfield', 'IL', '62701',
     'Dana Brooks', 'Facilities Manager', '555-0150', 'Enter through Gate 2 and sign in at the security desk.'),
 (2, 'North Warehouse', '45 Depot Road', NULL, 'Springfield', 'IL', '62702',
     'Victor Lane', 'Warehouse Supervisor', '555-0160', 'Use the truck entrance on Depot Road; dock office at door 1.');

INSERT INTO Equipment (EquipID, Reference, Description, SerialNo, Manufacturer, Location, Building, Room,
                       MeterValue, InService, PropertyID) VALUES
 (101, 'AC-101', 'Air Compressor #1',       'NC-88213-A',    'Northwind Compressors', 'Building A - Production',  'Building A', 'Compressor Room', 12450, 1, 1),
 (102, 'FL-02',  'Forklift #2',             'FK2-55190',     'Liftmaster Trucks',     'Building B - Warehouse',   'Building B', 'Dock',            3820,  1, 2),
 (103, 'HV-301', 'Rooftop HVAC Unit 3',     'RT3-2019-0457', 'Climatech',             'Roof',                     'Building A', 'Roof',            0,     1, 1),
 (104, 'CNV-01', 'Conveyor Line A',         'CLA-7710',      'Beltway Systems',       'Building A - Production',  'Building A', 'Line A',          0,     1, 1),
 (105, 'BLR-01', 'Boiler #1',               'B1-40021',      'Thermex',               'Building A - Boiler Room', 'Building A', 'Boiler Room',     0,     0, 1),
 (106, 'GEN-01', 'Emergency Generator',     'EG-3301-X',     'PowerPlus',             'Yard',                     'Yard',       'Generator Pad',   412,   1, 1),
 (107, 'PMP-07', 'Cooling Water Pump #7',   'CWP7-1189',     'Aquaflow',              'Building A - Boiler Room', 'Building A', 'Pump Room',       0,     1, 1);

INSERT INTO Employees (EmployID, Name, FullName, Title, Email, Phone, PayRate) VALUES
 (1, 'Mike Turner',    'Mike Turner',    'Maintenance Manager', 'mike.turner@example.com',    '555-0101', 42.50),
 (2, 'Carlos Ramirez', 'Carlos Ramirez', 'Mechanic',            'carlos.ramirez@example.com', '555-0102', 31.00),
 (3, 'Linda Chen',     'Linda Chen',     'Electrician',         'linda.chen@example.com',     '555-0103', 34.75),
 (4, 'Tom Becker',     'Tom Becker',     'Mechanic',            'tom.becker@example.com',     '555-0104', 28.50),
 (5, 'Aisha Patel',    'Aisha Patel',    'HVAC Technician',     'aisha.patel@example.com',    '555-0105', 33.00),
 (6, 'Greg Olsen',     'Greg Olsen',     'Maintenance Planner', 'greg.olsen@example.com',     '555-0106', 30.00);

INSERT INTO Inventory (PartCnt, PartNo, Description, Reference, Vendor, Manufacturer, Location, InStockQty, UnitPrice) VALUES
 (1, 'AF-1020',  'Air filter element, compressor',  'AC-101', 'Northwind Supply',    'Northwind Compressors', 'Crib A-01', 6,  48.50),
 (2, 'OIL-46',   'Compressor oil ISO 46, 1 gal',    'AC-101', 'Northwind Supply',    'Lubrex',                'Crib A-02', 12, 32.00),
 (3, 'BRG-6205', 'Bearing 6205-2RS',                'CNV-01', 'Bearing House',       'RollTec',               'Crib B-04', 20, 9.75),
 (4, 'BLT-A48',  'V-belt A48',                      'CNV-01', 'Bearing House',       'Beltway Systems',       'Crib B-05', 8,  14.20),
 (5, 'FLT-2020', 'HVAC filter 20x20x2 MERV 8',      'HV-301', 'Climate Parts Co',    'Climatech',             'Crib C-01', 24, 7.80),
 (6, 'SPR-DD3',  'Dock door torsion spring',        NULL,     'Door Pros Inc',       'Door Pros',             'Crib D-02', 0,  189.00),
 (7, 'WIRE-12',  'THHN wire 12 AWG, 100 ft',        NULL,     'Electric Supply Inc', 'Copperline',            'Crib E-01', 5,  64.90),
 (8, 'BKR-20',   'Circuit breaker 20A 1P',          NULL,     'Electric Supply Inc', 'Voltguard',             'Crib E-03', 10, 22.40),
 (9, 'SEAL-07',  'Mechanical seal kit, pump 7',     'PMP-07', 'Aquaflow',            'Aquaflow',              'Crib A-06', 2,  129.00);

INSERT INTO PartsMovement (PartID, MoveDate, Reason, Qty, Notes) VALUES
 (8, LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 12 DAY, 'Work Order Usage', 2, 'Panel LP-2 repair'),
 (7, LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 12 DAY, 'Work Order Usage', 1, 'Panel LP-2 repair');

INSERT INTO Contacts (ContactCnt, Company, Reference, ContactName, Phone, Email) VALUES
 (1, 'Bright Electric Contractors', 'V-100', 'Sam Ortiz',  '555-0201', 'service@brightelectric.example.com'),
 (2, 'Summit Elevator Services',    'V-110', 'Rita Gomez', '555-0202', 'dispatch@summitelevator.example.com'),
 (3, 'SafeGuard Fire Protection',   'V-120', 'Paul Young', '555-0203', 'inspections@safeguardfire.example.com'),
 (4, 'Door Pros Inc',               'V-130', 'Jenna Hill', '555-0204', 'orders@doorpros.example.com'),
 (5, 'Climate Parts Co',            'V-140', 'Ned Fox',    '555-0205', 'sales@climateparts.example.com');

-- Budgets of this year (no actuals yet: "Get Actuals" sums the completed work orders) and of last
-- year (with actuals). BudGroup 1 = maintenance accounts, BudType 0 = account, 1 = project.
INSERT INTO Budgets (BudGroup, BudType, BudYear, BudCat,
  bud_JAN, bud_FEB, bud_MAR, bud_APR, bud_MAY, bud_JUN, bud_JUL, bud_AUG, bud_SEP, bud_OCT, bud_NOV, bud_DEC) VALUES
 (1, 0, YEAR(CURDATE()), '6100 Maintenance - Mechanical', 4000,4000,4000,4000,4000,4000,4000,4000,4000,4000,4000,4000),
 (1, 0, YEAR(CURDATE()), '6110 Maintenance - Electrical', 2500,2500,2500,2500,2500,2500,2500,2500,2500,2500,2500,2500),
 (1, 0, YEAR(CURDATE()), '6200 Facilities',               1500,1500,1500,1500,1500,1500,1500,1500,1500,1500,1500,1500),
 (1, 0, YEAR(CURDATE()), '6300 Safety & Compliance',       800, 800, 800, 800, 800, 800, 800, 800, 800, 800, 800, 800),
 (2, 1, YEAR(CURDATE()), 'Line A Upgrade',                   0,   0,5000,5000,5000,   0,   0,   0,   0,   0,   0,   0),
 (2, 1, YEAR(CURDATE()), 'Energy Savings Program',         2000,2000,2000,2000,2000,2000,2000,2000,2000,2000,2000,2000);

INSERT INTO Budgets (BudGroup, BudType, BudYear, BudCat,
  bud_JAN, act_JAN, bud_FEB, act_FEB, bud_MAR, act_MAR, bud_APR, act_APR, bud_MAY, act_MAY, bud_JUN, act_JUN,
  bud_JUL, act_JUL, bud_AUG, act_AUG, bud_SEP, act_SEP, bud_OCT, act_OCT, bud_NOV, act_NOV, bud_DEC, act_DEC) VALUES
 (1, 0, YEAR(CURDATE()) - 1, '6100 Maintenance - Mechanical',
  3800,3650.20, 3800,4120.75, 3800,3310.00, 3800,3905.40, 3800,2980.10, 3800,3720.00,
  3800,4410.60, 3800,3580.25, 3800,3299.90, 3800,3875.00, 3800,3612.35, 3800,4025.80),
 (1, 0, YEAR(CURDATE()) - 1, '6110 Maintenance - Electrical',
  2400,2210.00, 2400,1980.50, 2400,2655.30, 2400,2301.00, 2400,2450.75, 2400,2199.99,
  2400,2588.10, 2400,2402.00, 2400,2120.45, 2400,2366.70, 2400,2511.20, 2400,2290.00),
 (1, 0, YEAR(CURDATE()) - 1, '6200 Facilities',
  1400,1288.00, 1400,1502.40, 1400,1350.00, 1400,1411.25, 1400,1199.00, 1400,1603.80,
  1400,1377.10, 1400,1290.00, 1400,1455.55, 1400,1320.00, 1400,1498.30, 1400,1365.75),
 (1, 0, YEAR(CURDATE()) - 1, '6300 Safety & Compliance',
   750, 640.00,  750, 812.50,  750, 700.00,  750, 688.20,  750, 755.00,  750, 590.40,
   750, 720.00,  750, 801.10,  750, 699.99,  750, 745.00,  750, 760.25,  750, 710.00);

INSERT INTO EquipLog (EquipCnt, EquipID, LogDate, LogType, ParentID, Entry, Details) VALUES
 (101, 101, LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 21 DAY, 'Work Order', 27,
  'Planned Maintenance-Air Compressor AC-101 Monthly PM',
  'Completion Date: last month\r\nRecorded Meter Value: 12,180.0\r\n\r\nPARTS USAGE:\r\nQty Used: 1, [AF-1020]  Air filter element, compressor\r\n'),
 (104, 104, CURDATE() - INTERVAL 95 DAY, 'Work Order', NULL,
  'Standard Work Order-Replace Conveyor Line A drive belt',
  'Drive belt worn and slipping; replaced with V-belt A48 and re-tensioned.'),
 (102, 102, CURDATE() - INTERVAL 200 DAY, 'Inspection', NULL,
  'Annual forklift safety inspection',
  'Passed. Hydraulic hoses and chain checked; horn and lights working.');

INSERT INTO MainSettings (SettingsID, NewWOTo, AutoIncludeNewWO, MailFrom, MailServer, MailPort,
                          MailUser, MailPassword, MailSSL, MailPickupDir) VALUES
 (1, 'mike.turner@example.com; greg.olsen@example.com', 1, 'maintenance@example.com', '', 25,
  '', '', 0, '/tmp/zallevo-mail');

-- Security records for the logon names the program runs under here (root: CI and this machine;
-- zallevo: local user). Everyone else has no record and is refused. Chk33 is "audit only", a
-- restriction, so it stays off.
INSERT INTO UserSecurity (UserUID, UserName, FullName, Chk23, Chk28, Chk33, Chk37, Chk39, Chk42,
  Rt_Edit, Rt_New, Rt_Delete, Rt_Print, Rt_Reports, Rt_Grid, Rt_Setup, Rt_Planner, Rt_Calendar,
  Rt_Budgets, Rt_Docs, Rt_Filter, Rt_Admin) VALUES
 (1, 'root',    'Administrator',   1, 1, 0, 1, 1, 1,  1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1),
 (2, 'zallevo', 'ZalleVo User',    1, 1, 0, 1, 1, 1,  1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1);
