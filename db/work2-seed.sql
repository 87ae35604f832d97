-- Seed data for the WORK database (mcwork). Ids of the main database: Equipment 101-107,
-- Employees 1-6, Inventory 1-9, Contacts 1-5. Dates are relative to the load time, so that with
-- DaysAdvance = 14 there are always past-due orders, orders due within the look-ahead days,
-- recurring orders for GenerateNewTasks (and some with setup issues it reports) and orders
-- completed last month. "LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL k DAY" is day k of
-- last month. Times of day are text ('8:00 AM'); WOLabor and TimeTracker times are minutes.
SET NAMES utf8mb4;

-- ---------------------------------------------------------------------------------------------
-- Settings: task type names PM1..WO6 = WOType 0..11, colours (Color.ToArgb), default times,
-- look-ahead days, option strings (20 chars of '1'/'0'; positions 1 logo (off: no logo file here), 2 comments, 3 safety,
-- 4 tasks, 5 property, 6 parts, 7 done info, 8 parts needed, 9 steps, 10 repair notice,
-- 11 done notice, 12 location; PMOpts position 13 = generation time limit in minutes).
-- ---------------------------------------------------------------------------------------------
INSERT INTO WOSettings (SettingsID, NextWO, DaysAdvance, PMOpts, WOOpts, MiscOpts, DefStart, DefEnd,
  PMComments, PMUseComments, UseDefined, InServiceOnly, SkipWeekends, UseAudits,
  PM1, PM2, PM3, PM4, Contract1, Contract2, WO1, WO2, WO3, WO4, WO5, WO6,
  PMControlNo, WOControlNo, User1, User2,
  colorPM1, colorPM2, colorPM3, colorPM4, colorContract1, colorContract2,
  colorWO1, colorWO2, colorWO3, colorWO4, colorWO5, colorWO6,
  PMStepsLines, PMSignLines, PMPartsLines, WOStepsLine, WOSignLines, WOPartsLines) VALUES
 (1, 1029, 14, '01111111111150000000', '01111111111100000000', '00000000000000000000', '8:00 AM', '5:00 PM',
  'Technician Comments', 1, 0, 0, 0, 1,
  'Planned Maintenance', 'Recurring Inspection', 'Recurring Calibration', 'Recurring Mini-PM',
  'Contracted PM', 'Contracted Work Order',
  'Safety - Imminent Danger', 'Safety - Safety Hazard', 'Safety - Safety Concern',
  'Standard Work Order', 'Emergency Repair', 'Urgent Repair',
  'PM-FORM-01', 'WO-FORM-01', 'Shift', 'Cost Center',
  -7876870, -7278960, -8531, -989556, -2252579, -2572328,
  -65536, -23296, -10496, -2894893, -40121, -360334,
  10, 3, 5, 10, 3, 5);

INSERT INTO WOQuick (QType, QItem) VALUES
 (1100, 'Mechanical'), (1100, 'Electrical'), (1100, 'HVAC'), (1100, 'Plumbing'), (1100, 'Safety'), (1100, 'Facilities'),
 (1200, 'Building A - Production'), (1200, 'Building A - Boiler Room'), (1200, 'Building A - Offices'),
 (1200, 'Building B - Warehouse'), (1200, 'Roof'), (1200, 'Yard'),
 (1300, 'Line A Upgrade'), (1300, 'Energy Savings Program'), (1300, 'Warehouse Racking'),
 (1400, '6100 Maintenance - Mechanical'), (1400, '6110 Maintenance - Electrical'),
 (1400, '6200 Facilities'), (1400, '6300 Safety & Compliance');

-- Instruction library: InsType 1 PM, 2 Safety, 3 Comments, 10 work instructions (RTF or text).
INSERT INTO Instructions (InstructID, InsType, Title, Instructions) VALUES
 (1, 1, 'Air Compressor Monthly PM',
  '{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Arial;}}\\f0\\fs20 {\\b Air Compressor Monthly PM}\\par\r\n1. Lock out the compressor and bleed the receiver.\\par\r\n2. Replace the intake air filter element.\\par\r\n3. Check the oil level; top up with ISO 46 oil.\\par\r\n4. Drain the condensate trap and check the auto drain.\\par\r\n5. Check belt tension and guards, restart and record the hour meter.\\par\r\n}'),
 (2, 1, 'Forklift Weekly Safety Inspection',
  'Check horn, lights and backup alarm.\r\nCheck service and parking brakes.\r\nInspect forks, chains and mast for damage.\r\nLook for hydraulic and fuel leaks.\r\nCheck tire condition and seat belt.'),
 (3, 1, 'HVAC Quarterly Filter Change',
  '{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Arial;}}\\f0\\fs20 {\\b HVAC Quarterly Filter Change}\\par\r\n1. Switch the unit off at the disconnect.\\par\r\n2. Replace all return air filters (20x20x2 MERV 8).\\par\r\n3. Clean the condensate pan and check the drain line.\\par\r\n4. Inspect the belts and coils, restart and check the discharge temperature.\\par\r\n}'),
 (4, 1, 'Generator Test Run',
  'Start the generator under no load and let it run for 30 minutes.\r\nRecord oil pressure, coolant temperature, voltage and frequency.\r\nCheck the fuel level and the battery charger.\r\nReturn the transfer switch to AUTO.'),
 (5, 2, 'Lockout/Tagout Procedure',
  '{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Arial;}}\\f0\\fs20 {\\b LOCKOUT/TAGOUT}\\par\r\nNotify affected employees. Shut the equipment down, isolate every energy source, apply your personal lock and tag, release stored energy and verify zero energy before starting work.\\par\r\n}'),
 (6, 2, 'Hot Work Permit',
  'A hot work permit is required for welding, cutting and grinding outside the shop.\r\nClear combustibles within 35 feet, keep an extinguisher at hand and post a fire watch for 30 minutes after the work.'),
 (7, 2, 'Confined Space Entry',
  'Permit-required confined space. Test the atmosphere before entry, ventilate, keep an attendant outside and have the rescue plan ready.'),
 (8, 2, 'Working at Heights',
  'Use a full body harness tied off to an approved anchor above 6 feet. Inspect the harness and lanyard before use.'),
 (9, 3, 'Standard Completion Comments',
  'Work completed as described. Area cleaned and equipment returned to service.'),
 (10, 3, 'Waiting on Parts',
  'Work on hold until the parts on order arrive. Equipment tagged out of service.'),
 (11, 10, 'Drive Motor Troubleshooting',
  '{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Arial;}}\\f0\\fs20 {\\b Drive Motor Troubleshooting}\\par\r\n1. Measure supply voltage and current on all three phases.\\par\r\n2. Check the motor temperature with the infrared thermometer.\\par\r\n3. Check the bearings for noise and play; replace if worn.\\par\r\n4. Check alignment and belt tension to the gearbox.\\par\r\n}'),
 (12, 10, 'Pump Mechanical Seal Replacement',
  'Isolate and drain the pump. Remove the coupling guard and coupling, pull the back pull-out assembly, replace the mechanical seal (SEAL-07), reassemble, align and test for leaks.');

INSERT INTO RepairCodes (RepairID, Description, EquipID) VALUES
 (1, 'Worn part replaced', 1),
 (2, 'Adjustment / alignment', 1),
 (3, 'Lubrication', 1),
 (4, 'Electrical fault repaired', 1),
 (5, 'Cleaned', 1),
 (6, 'Operator error', 1),
 (7, 'Unloader valve replaced', 101),
 (8, 'Belt tracking adjusted', 104),
 (9, 'Bearing replaced', 104),
 (10, 'Mechanical seal replaced', 107);

INSERT INTO AuditGroups (GroupID, Description) VALUES
 (1, 'Forklift Pre-Use Checklist'),
 (2, 'Monthly Fire Extinguisher Inspection');

INSERT INTO AuditItems (ItemID, GroupID, Question, ItemOrder) VALUES
 (1, 1, 'Horn, lights and backup alarm working?', 1),
 (2, 1, 'Service and parking brakes hold?', 2),
 (3, 1, 'Forks, chains and mast free of damage?', 3),
 (4, 1, 'No hydraulic or fuel leaks?', 4),
 (5, 1, 'Seat belt present and working?', 5),
 (6, 2, 'Extinguisher in its designated place?', 1),
 (7, 2, 'Pressure gauge in the green zone?', 2),
 (8, 2, 'Pin and tamper seal intact?', 3),
 (9, 2, 'Inspection tag initialed and dated?', 4);

-- PM groups: 1 is due (its members are copied by GeneratePMGroups), 2 starts after the
-- look-ahead days, 3 is inactive and already generated.
INSERT INTO PM_Groups (GroupID, Title, StartDate, EndDate, StartTime, EndTime, RecurranceInfo, RecurXX,
                       Generated, GenerateWhenDone, Active, TaskID) VALUES
 (1, 'Building A Monthly PM Route',     CURDATE() - INTERVAL 7 DAY,   CURDATE() - INTERVAL 6 DAY,   '8:00 AM', '4:00 PM', 'Monthly',   NULL, 0, 0, 1, 'PMG-0001'),
 (2, 'Warehouse Quarterly Safety Walk', CURDATE() + INTERVAL 40 DAY,  CURDATE() + INTERVAL 40 DAY,  '1:00 PM', '3:00 PM', 'Quarterly', NULL, 0, 0, 1, 'PMG-0002'),
 (3, 'Old Weekly Lubrication Route',    CURDATE() - INTERVAL 200 DAY, CURDATE() - INTERVAL 200 DAY, '7:00 AM', '9:00 AM', 'Weekly',    NULL, 1, 0, 0, 'PMG-0003');

-- ---------------------------------------------------------------------------------------------
-- Work orders. WOType: 0-3 PM1-PM4, 4 Contract1 (PM), 5 Contract2, 6-8 safety, 9 standard,
-- 10 emergency, 11 urgent. Status: 0 new request, 1 waiting approval, 2 waiting on parts,
-- 3 waiting on labor, 5 waiting on contractor, 6 on hold, 7 ready, 8 in progress, 9 completed,
-- 10 disapproved.
--   Past due (EndDate before today, Status < 9): 1, 2, 5, 6, 11, 13, 14, 15, 18, 19.
--   Due within the look-ahead days: 3, 12, 17, 22, 23, 24, 26, 28.
--   Completed last month: 20, 21 (27: the cycle before 1).
--   For GenerateNewTasks: 1, 2, 3, 5, 23 (date-driven), 7 (generate when done), 9 and 10
--   (meters), PM group 1 (13-15). Issues it reports: 6 ('Every XX Days' without RecurXX),
--   8 (generate when done, completed, no completion date), 11 (its next copy would duplicate 12).
-- ---------------------------------------------------------------------------------------------
INSERT INTO WorkOrders (UniqueID, WOType, Status, Priority, Subject, Location, Classification, Project, Account,
  DateCreated, StartDate, EndDate, StartTime, EndTime, RecurranceInfo, RecurXX, GenerateWhenDone, PMMember, PMGroupID,
  AssetID, Assign1, ManagerID, EstDownTime) VALUES
 (1, 0, 7, 2, 'Air Compressor AC-101 Monthly PM', 'Building A - Production', 'Mechanical', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 27 DAY, CURDATE() - INTERVAL 20 DAY, CURDATE() - INTERVAL 20 DAY, '8:00 AM', '10:00 AM', 'Monthly', NULL, 0, 0, NULL,
  101, 2, 1, 120),
 (2, 1, 8, 2, 'Forklift FL-02 Weekly Safety Inspection', 'Building B - Warehouse', 'Safety', NULL, '6300 Safety & Compliance',
  NOW() - INTERVAL 10 DAY, CURDATE() - INTERVAL 3 DAY, CURDATE() - INTERVAL 3 DAY, '7:00 AM', '7:30 AM', 'Weekly', NULL, 0, 0, NULL,
  102, 4, 1, 30),
 (3, 0, 7, 2, 'Rooftop HVAC Unit 3 Quarterly Filter Change', 'Roof', 'HVAC', 'Energy Savings Program', '6200 Facilities',
  NOW() - INTERVAL 85 DAY, CURDATE() + INTERVAL 5 DAY, CURDATE() + INTERVAL 6 DAY, '8:00 AM', '12:00 PM', 'Quarterly', NULL, 0, 0, NULL,
  103, 5, 1, 240),
 (4, 2, 7, 2, 'Boiler #1 Annual Inspection and Calibration', 'Building A - Boiler Room', 'Mechanical', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 300 DAY, CURDATE() + INTERVAL 60 DAY, CURDATE() + INTERVAL 61 DAY, '8:00 AM', '5:00 PM', 'Annually', NULL, 0, 0, NULL,
  105, 2, 1, 480),
 (5, 3, 7, 2, 'Emergency Generator GEN-01 Test Run', 'Yard', 'Electrical', NULL, '6110 Maintenance - Electrical',
  NOW() - INTERVAL 15 DAY, CURDATE() - INTERVAL 1 DAY, CURDATE() - INTERVAL 1 DAY, '9:00 AM', '10:00 AM', 'Every XX Weeks', 2, 0, 0, NULL,
  106, 3, 1, 60),
 (6, 0, 7, 2, 'Cooling Water Pump #7 Lubrication', 'Building A - Boiler Room', 'Mechanical', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 12 DAY, CURDATE() - INTERVAL 5 DAY, CURDATE() - INTERVAL 5 DAY, '1:00 PM', '2:00 PM', 'Every XX Days', NULL, 0, 0, NULL,
  107, 4, 1, 30),
 (7, 1, 9, 2, 'Conveyor Line A Belt and Bearing Inspection', 'Building A - Production', 'Mechanical', 'Line A Upgrade', '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 20 DAY, CURDATE() - INTERVAL 8 DAY, CURDATE() - INTERVAL 7 DAY, '6:00 AM', '8:00 AM', 'Monthly', NULL, 1, 0, NULL,
  104, 2, 1, 120),
 (8, 0, 9, 2, 'Warehouse Eyewash Station Weekly Check', 'Building B - Warehouse', 'Safety', NULL, '6300 Safety & Compliance',
  NOW() - INTERVAL 9 DAY, CURDATE() - INTERVAL 7 DAY, CURDATE() - INTERVAL 7 DAY, '7:00 AM', '7:15 AM', 'Weekly', NULL, 1, 0, NULL,
  NULL, 4, 1, 0),
 (9, 0, 9, 2, 'Air Compressor AC-101 500-Hour Service', 'Building A - Production', 'Mechanical', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 40 DAY, CURDATE() - INTERVAL 6 DAY, CURDATE() - INTERVAL 6 DAY, '8:00 AM', '12:00 PM', 'Every XX Units', 500, 0, 0, NULL,
  101, 2, 1, 240),
 (10, 0, 7, 2, 'Forklift FL-02 250-Hour Service', 'Building B - Warehouse', 'Mechanical', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 60 DAY, CURDATE() + INTERVAL 30 DAY, CURDATE() + INTERVAL 30 DAY, '8:00 AM', '11:00 AM', 'Every XX Units', 250, 0, 0, NULL,
  102, 4, 1, 180),
 (11, 0, 7, 2, 'Cooling Tower Weekly Water Treatment Check', 'Roof', 'Plumbing', 'Energy Savings Program', '6200 Facilities',
  NOW() - INTERVAL 11 DAY, CURDATE() - INTERVAL 4 DAY, CURDATE() - INTERVAL 4 DAY, '10:00 AM', '11:00 AM', 'Weekly', NULL, 0, 0, NULL,
  107, 5, 1, 0),
 (12, 9, 7, 2, 'Cooling Tower Weekly Water Treatment Check', 'Roof', 'Plumbing', 'Energy Savings Program', '6200 Facilities',
  NOW() - INTERVAL 1 DAY, CURDATE() + INTERVAL 3 DAY, CURDATE() + INTERVAL 3 DAY, '10:00 AM', '11:00 AM', 'None', NULL, 0, 0, NULL,
  107, 5, 1, 0),
 (13, 0, 7, 2, 'Building A Route - Check compressor room ventilation', 'Building A - Production', 'Mechanical', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 35 DAY, CURDATE() - INTERVAL 7 DAY, CURDATE() - INTERVAL 6 DAY, '8:00 AM', '4:00 PM', 'Monthly', NULL, 0, 1, 1,
  101, 2, 1, 0),
 (14, 0, 7, 2, 'Building A Route - Inspect Line A guards and e-stops', 'Building A - Production', 'Safety', NULL, '6300 Safety & Compliance',
  NOW() - INTERVAL 35 DAY, CURDATE() - INTERVAL 7 DAY, CURDATE() - INTERVAL 6 DAY, '8:00 AM', '4:00 PM', 'Monthly', NULL, 0, 1, 1,
  104, 4, 1, 30),
 (15, 0, 7, 2, 'Building A Route - Test boiler room emergency lighting', 'Building A - Boiler Room', 'Electrical', NULL, '6110 Maintenance - Electrical',
  NOW() - INTERVAL 35 DAY, CURDATE() - INTERVAL 7 DAY, CURDATE() - INTERVAL 6 DAY, '8:00 AM', '4:00 PM', 'Monthly', NULL, 0, 1, 1,
  NULL, 3, 1, 0),
 (16, 1, 7, 2, 'Warehouse Safety Walk - Racking and aisles', 'Building B - Warehouse', 'Safety', 'Warehouse Racking', '6300 Safety & Compliance',
  NOW() - INTERVAL 50 DAY, CURDATE() + INTERVAL 40 DAY, CURDATE() + INTERVAL 40 DAY, '1:00 PM', '3:00 PM', 'Quarterly', NULL, 0, 1, 2,
  NULL, 6, 1, 0),
 (17, 9, 0, 1, 'Replace leaking valve in boiler room', 'Building A - Boiler Room', 'Plumbing', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 1 DAY, CURDATE() + INTERVAL 1 DAY, CURDATE() + INTERVAL 2 DAY, '8:00 AM', '5:00 PM', 'None', NULL, 0, 0, NULL,
  105, NULL, 1, 60),
 (18, 10, 8, 0, 'Conveyor Line A drive motor overheating', 'Building A - Production', 'Electrical', 'Line A Upgrade', '6110 Maintenance - Electrical',
  NOW() - INTERVAL 3 DAY, CURDATE() - INTERVAL 2 DAY, CURDATE() - INTERVAL 1 DAY, '6:00 AM', '2:00 PM', 'None', NULL, 0, 0, NULL,
  104, 3, 1, 240),
 (19, 11, 2, 1, 'Dock door 3 will not close', 'Building B - Warehouse', 'Facilities', NULL, '6200 Facilities',
  NOW() - INTERVAL 7 DAY, CURDATE() - INTERVAL 6 DAY, CURDATE() - INTERVAL 4 DAY, '8:00 AM', '5:00 PM', 'None', NULL, 0, 0, NULL,
  NULL, 4, 1, 0),
 (20, 6, 9, 0, 'Exposed wiring at panel LP-2', 'Building A - Offices', 'Electrical', NULL, '6110 Maintenance - Electrical',
  LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 9 DAY + INTERVAL 9 HOUR,
  LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 10 DAY, LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 10 DAY,
  '8:00 AM', '12:00 PM', 'None', NULL, 0, 0, NULL,
  NULL, 3, 1, 90),
 (21, 9, 9, 2, 'Repaint safety lines in warehouse aisles', 'Building B - Warehouse', 'Safety', 'Warehouse Racking', '6300 Safety & Compliance',
  LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 2 DAY + INTERVAL 14 HOUR,
  LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 4 DAY, LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 5 DAY,
  '6:00 AM', '2:00 PM', 'None', NULL, 0, 0, NULL,
  NULL, 4, 1, 0),
 (22, 5, 5, 2, 'Freight elevator annual certification', 'Building B - Warehouse', 'Safety', NULL, '6300 Safety & Compliance',
  NOW() - INTERVAL 14 DAY, CURDATE() + INTERVAL 7 DAY, CURDATE() + INTERVAL 7 DAY, '9:00 AM', '3:00 PM', 'None', NULL, 0, 0, NULL,
  NULL, 6, 1, 360),
 (23, 4, 7, 2, 'Fire sprinkler system quarterly inspection', 'Building A - Production', 'Safety', NULL, '6300 Safety & Compliance',
  NOW() - INTERVAL 80 DAY, CURDATE() + INTERVAL 9 DAY, CURDATE() + INTERVAL 9 DAY, '8:00 AM', '12:00 PM', 'Quarterly', NULL, 0, 0, NULL,
  NULL, 6, 1, 0),
 (24, 7, 6, 1, 'Install missing guard on pump 7 coupling', 'Building A - Boiler Room', 'Safety', NULL, '6300 Safety & Compliance',
  NOW() - INTERVAL 5 DAY, CURDATE() + INTERVAL 2 DAY, CURDATE() + INTERVAL 2 DAY, '1:00 PM', '3:00 PM', 'None', NULL, 0, 0, NULL,
  107, 2, 1, 60),
 (25, 9, 10, 3, 'Repaint break room', 'Building A - Offices', 'Facilities', NULL, '6200 Facilities',
  NOW() - INTERVAL 20 DAY, CURDATE() - INTERVAL 10 DAY, CURDATE() - INTERVAL 9 DAY, '8:00 AM', '5:00 PM', 'None', NULL, 0, 0, NULL,
  NULL, NULL, 1, 0),
 (26, 9, 1, 2, 'Add LED high-bay lighting in warehouse', 'Building B - Warehouse', 'Electrical', 'Energy Savings Program', '6110 Maintenance - Electrical',
  NOW() - INTERVAL 1 DAY, CURDATE() + INTERVAL 3 DAY, CURDATE() + INTERVAL 5 DAY, '8:00 AM', '5:00 PM', 'None', NULL, 0, 0, NULL,
  NULL, 3, 1, 0),
 (27, 0, 9, 2, 'Air Compressor AC-101 Monthly PM', 'Building A - Production', 'Mechanical', NULL, '6100 Maintenance - Mechanical',
  NOW() - INTERVAL 1 MONTH - INTERVAL 27 DAY, CURDATE() - INTERVAL 1 MONTH - INTERVAL 20 DAY, CURDATE() - INTERVAL 1 MONTH - INTERVAL 20 DAY,
  '8:00 AM', '10:00 AM', 'Monthly', NULL, 0, 0, NULL,
  101, 2, 1, 120),
 (28, 8, 3, 2, 'Loose handrail on mezzanine stairs', 'Building B - Warehouse', 'Safety', 'Warehouse Racking', '6300 Safety & Compliance',
  NOW() - INTERVAL 2 DAY, CURDATE() + INTERVAL 4 DAY, CURDATE() + INTERVAL 4 DAY, '8:00 AM', '10:00 AM', 'None', NULL, 0, 0, NULL,
  NULL, NULL, 1, 0);

-- Task numbers: yyMM of the creation date and a counter (WOSettings.NextWO continues it).
UPDATE WorkOrders SET TaskID = CONCAT(DATE_FORMAT(DateCreated, '%y%m'), '-', 1000 + UniqueID);

-- Primary asset names (main Equipment).
UPDATE WorkOrders SET AssetType = 1, AssetName = CASE AssetID
    WHEN 101 THEN 'Air Compressor #1' WHEN 102 THEN 'Forklift #2' WHEN 103 THEN 'Rooftop HVAC Unit 3'
    WHEN 104 THEN 'Conveyor Line A' WHEN 105 THEN 'Boiler #1' WHEN 106 THEN 'Emergency Generator'
    WHEN 107 THEN 'Cooling Water Pump #7' END
  WHERE AssetID IS NOT NULL;

-- Nothing spent or down yet unless set below; no progress.
UPDATE WorkOrders SET CostLabor = 0, CostContractor = 0, CostParts = 0, CostTaxes = 0, CostOther = 0, CostTotal = 0,
  ActualDownTime = 0, PercentDone = 0;

UPDATE WorkOrders SET Assign2 = 2 WHERE UniqueID = 18;
UPDATE WorkOrders SET PercentDone = 50 WHERE UniqueID = 2;
UPDATE WorkOrders SET PercentDone = 60 WHERE UniqueID = 18;
UPDATE WorkOrders SET PercentDone = 20 WHERE UniqueID = 19;

-- Instructions, safety, audits, repair codes.
UPDATE WorkOrders SET SafetyID = 8 WHERE UniqueID = 3;
UPDATE WorkOrders SET SafetyID = 7 WHERE UniqueID = 4;
UPDATE WorkOrders SET SafetyID = 5 WHERE UniqueID IN (1, 9, 18, 20, 24, 27);
UPDATE WorkOrders SET AuditGroupID = 1 WHERE UniqueID = 2;
UPDATE WorkOrders SET AuditGroupID = 2 WHERE UniqueID = 23;
UPDATE WorkOrders SET Comments1 = 'Check the drain on the receiver; it was sticking last month.' WHERE UniqueID = 1;
UPDATE WorkOrders SET Comments1 =
  '{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Arial;}}\\f0\\fs20 Motor trips on overload after about 2 hours.\\par\r\nMeasure the current on all phases and check the bearings before replacing the motor.\\par\r\n}'
  WHERE UniqueID = 18;
UPDATE WorkOrders SET Description = 'Operators report a burning smell and the overload tripping on the Line A drive.' WHERE UniqueID = 18;
UPDATE WorkOrders SET Delays = 'Waiting on a torsion spring from Door Pros. Door secured in the closed position.' WHERE UniqueID = 19;

-- Requests.
UPDATE WorkOrders SET Requester = 'Dana Brooks', RequesterEmail = 'dana.brooks@example.com', RequesterPhone = '555-0150',
  RequesterSendMail = 1, Description = 'Valve on the make-up water line is dripping onto the floor.' WHERE UniqueID = 17;
UPDATE WorkOrders SET Requester = 'Victor Lane', RequesterEmail = 'victor.lane@example.com', RequesterPhone = '555-0160',
  RequesterSendMail = 0 WHERE UniqueID IN (19, 25, 26, 28);
UPDATE WorkOrders SET Delays = 'Not approved: painting is scheduled with the office refit next year.' WHERE UniqueID = 25;

-- Vendors (primary vendor on the work order, all vendors in WOVendors below).
UPDATE WorkOrders SET VendorUID = 4, VendorName = 'Door Pros Inc' WHERE UniqueID = 19;
UPDATE WorkOrders SET VendorUID = 1, VendorName = 'Bright Electric Contractors', VendorUsed = 1 WHERE UniqueID = 20;
UPDATE WorkOrders SET VendorUID = 2, VendorName = 'Summit Elevator Services' WHERE UniqueID = 22;
UPDATE WorkOrders SET VendorUID = 3, VendorName = 'SafeGuard Fire Protection' WHERE UniqueID = 23;

-- Meters: 9 is done and its next meter (12400) is reached (asset 101 reads 12450); 10 waits for
-- 4000 (asset 102 reads 3820).
UPDATE WorkOrders SET MeterValue = 12410, NextMeter = 12400, MeterAddCurrent = 0 WHERE UniqueID = 9;
UPDATE WorkOrders SET MeterValue = 3820, NextMeter = 4000, MeterAddCurrent = 1 WHERE UniqueID = 10;

-- Completed work orders (7 and 9 recently, 20 and 21 last month, 27 the cycle before 1; 8 has
-- no completion date on purpose).
UPDATE WorkOrders SET CompletionDate = CURDATE() - INTERVAL 2 DAY, CompletedBy = 'Carlos Ramirez', InspectedBy = 'Mike Turner',
  PercentDone = 100, ActualDownTime = 120, CostLabor = 62.00, CostParts = 19.50, CostTotal = 81.50, RepairCode = 9,
  Delays = 'Bearing 3 on the tail pulley was noisy; replaced both tail pulley bearings.' WHERE UniqueID = 7;
UPDATE WorkOrders SET CompletedBy = 'Tom Becker', PercentDone = 100 WHERE UniqueID = 8;
UPDATE WorkOrders SET CompletionDate = CURDATE() - INTERVAL 1 DAY, CompletedBy = 'Carlos Ramirez', PercentDone = 100,
  ActualDownTime = 150, CostLabor = 77.50, CostParts = 112.50, CostTotal = 190.00, RepairCode = 1 WHERE UniqueID = 9;
UPDATE WorkOrders SET CompletionDate = LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 12 DAY, CompletedBy = 'Linda Chen',
  InspectedBy = 'Mike Turner', PercentDone = 100, ActualDownTime = 90, History = 1, RepairCode = 4,
  CostLabor = 69.50, CostContractor = 350.00, CostParts = 109.70, CostTaxes = 8.78, CostTotal = 537.98,
  Delays = 'Loose neutral found in LP-2; conductors re-terminated, two breakers replaced, cover installed.' WHERE UniqueID = 20;
UPDATE WorkOrders SET CompletionDate = LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 5 DAY, CompletedBy = 'Tom Becker',
  PercentDone = 100, RepairCode = 5, CostLabor = 142.50, CostOther = 86.00, CostTotal = 228.50 WHERE UniqueID = 21;
UPDATE WorkOrders SET CompletionDate = CURDATE() - INTERVAL 1 MONTH - INTERVAL 19 DAY, CompletedBy = 'Carlos Ramirez',
  PercentDone = 100, ActualDownTime = 110, History = 1, MeterValue = 12180, RepairCode = 3,
  CostLabor = 62.00, CostParts = 48.50, CostTotal = 110.50, Generated = 1, ChildID = 1 WHERE UniqueID = 27;
UPDATE WorkOrders SET ParentID = 27 WHERE UniqueID = 1;

-- ---------------------------------------------------------------------------------------------
-- Child rows of the work orders.
-- ---------------------------------------------------------------------------------------------
INSERT INTO WOAssets (WorkID, AssetID, AssetName, AssetRef, AssetType)
  SELECT UniqueID, AssetID, AssetName, CASE AssetID
      WHEN 101 THEN 'AC-101' WHEN 102 THEN 'FL-02' WHEN 103 THEN 'HV-301' WHEN 104 THEN 'CNV-01'
      WHEN 105 THEN 'BLR-01' WHEN 106 THEN 'GEN-01' WHEN 107 THEN 'PMP-07' END, 1
  FROM WorkOrders WHERE AssetID IS NOT NULL ORDER BY UniqueID;
INSERT INTO WOAssets (WorkID, AssetID, AssetName, AssetRef, AssetType) VALUES
 (11, 103, 'Rooftop HVAC Unit 3', 'HV-301', 1),
 (15, 105, 'Boiler #1', 'BLR-01', 1),
 (18, 101, 'Air Compressor #1', 'AC-101', 1);

INSERT INTO WOInstructions (WorkID, InstructID, Title, Sequence) VALUES
 (1, 1, 'Air Compressor Monthly PM', 1),
 (2, 2, 'Forklift Weekly Safety Inspection', 1),
 (3, 3, 'HVAC Quarterly Filter Change', 1),
 (5, 4, 'Generator Test Run', 1),
 (9, 1, 'Air Compressor Monthly PM', 1),
 (13, 1, 'Air Compressor Monthly PM', 1),
 (18, 11, 'Drive Motor Troubleshooting', 1),
 (18, 5, 'Lockout/Tagout Procedure', 2),
 (24, 12, 'Pump Mechanical Seal Replacement', 1),
 (27, 1, 'Air Compressor Monthly PM', 1);

-- Quantities: QtyUsed 0 = nothing used yet; CheckedOut = already taken from stock.
INSERT INTO WOParts (WorkID, PartID, AssetID, Description, CheckedOut, QtyNeed, QtyUsed) VALUES
 (1,  1, 101, '[AF-1020]  Air filter element, compressor', 0, 1, 0),
 (1,  2, 101, '[OIL-46]  Compressor oil ISO 46, 1 gal',    0, 2, 0),
 (3,  5, 103, '[FLT-2020]  HVAC filter 20x20x2 MERV 8',    0, 6, 0),
 (7,  3, 104, '[BRG-6205]  Bearing 6205-2RS',              1, 2, 2),
 (9,  1, 101, '[AF-1020]  Air filter element, compressor', 1, 1, 1),
 (9,  2, 101, '[OIL-46]  Compressor oil ISO 46, 1 gal',    1, 2, 2),
 (18, 3, 104, '[BRG-6205]  Bearing 6205-2RS',              0, 2, 0),
 (18, 4, 104, '[BLT-A48]  V-belt A48',                     0, 1, 0),
 (19, 6, NULL, '[SPR-DD3]  Dock door torsion spring',      0, 1, 0),
 (20, 8, NULL, '[BKR-20]  Circuit breaker 20A 1P',         1, 2, 2),
 (20, 7, NULL, '[WIRE-12]  THHN wire 12 AWG, 100 ft',      1, 1, 1),
 (24, 9, 107, '[SEAL-07]  Mechanical seal kit, pump 7',    0, 1, 0),
 (27, 1, 101, '[AF-1020]  Air filter element, compressor', 1, 1, 1);

-- HoursNeed / HoursWorked are minutes (WOLaborCosts divides by 60).
INSERT INTO WOLabor (WorkID, LaborID, Mechanic, HoursNeed, HoursWorked) VALUES
 (1,  2, 'Carlos Ramirez', 120, 0),
 (2,  4, 'Tom Becker',      30, 15),
 (3,  5, 'Aisha Patel',    240, 0),
 (5,  3, 'Linda Chen',      60, 0),
 (7,  2, 'Carlos Ramirez', 120, 120),
 (9,  2, 'Carlos Ramirez', 180, 150),
 (18, 3, 'Linda Chen',     120, 135),
 (18, 2, 'Carlos Ramirez', 180, 0),
 (19, 4, 'Tom Becker',      60, 45),
 (20, 3, 'Linda Chen',     120, 120),
 (21, 4, 'Tom Becker',     300, 300),
 (27, 2, 'Carlos Ramirez', 120, 120);

INSERT INTO WOVendors (WorkUID, VendorUID, ContactCnt, Company, Reference, Charges, Used) VALUES
 (19, 4, 4, 'Door Pros Inc',               'V-130', 0,      0),
 (20, 1, 1, 'Bright Electric Contractors', 'V-100', 350.00, 1),
 (22, 2, 2, 'Summit Elevator Services',    'V-110', 0,      0),
 (23, 3, 3, 'SafeGuard Fire Protection',   'V-120', 0,      0);

-- Attachments only on one-off work orders (see the report: copying attachments fails in the code).
INSERT INTO Attachments (ParentID, Module, Link, AttType, Description) VALUES
 (18, 'WorkOrders', 'https://example.com/manuals/beltway-cla-7710-drive-motor.pdf', 'URL',  'Conveyor drive motor manual'),
 (18, 'WorkOrders', '/tmp/zallevo-docs/line-a-motor-thermal-scan.jpg',              'File', 'Thermal scan of the drive motor'),
 (20, 'WorkOrders', '/tmp/zallevo-docs/panel-LP-2-schedule.pdf',                    'File', 'Panel LP-2 circuit schedule');

INSERT INTO WOAudits (WorkID, ItemID, Initial) VALUES
 (2, 1, 'Yes'), (2, 2, 'Yes'), (2, 3, 'No'), (2, 4, 'Yes'), (2, 5, 'new');

INSERT INTO TimeTracker (RecDate, WOuid, EmployeeUID, EmployeeName, VendorName, ContactCnt, CustUID,
  Project, Subject, EstTime, ActTime, Updated, Completed, Billable, StartDateTime, EndDateTime,
  ClockStartTime, ClockRunning, ClockRunTime, SavedTime) VALUES
 (CURDATE() - INTERVAL 2 DAY, 18, 3, 'Linda Chen', '', NULL, NULL,
  'Line A Upgrade', 'Conveyor motor diagnostics', 120, 135, 1, 1, 0,
  CURDATE() - INTERVAL 2 DAY + INTERVAL 6 HOUR, CURDATE() - INTERVAL 2 DAY + INTERVAL 8 HOUR + INTERVAL 15 MINUTE, NULL, 0, 0, 0),
 (CURDATE() - INTERVAL 1 DAY, 18, 2, 'Carlos Ramirez', '', NULL, NULL,
  'Line A Upgrade', 'Drive motor bearing replacement', 180, 0, 0, 0, 0,
  NULL, NULL, NULL, 0, 0, 0),
 (CURDATE() - INTERVAL 6 DAY, 19, 4, 'Tom Becker', 'Door Pros Inc', 4, NULL,
  '', 'Dock door 3 assessment', 60, 45, 1, 1, 1,
  CURDATE() - INTERVAL 6 DAY + INTERVAL 9 HOUR, CURDATE() - INTERVAL 6 DAY + INTERVAL 9 HOUR + INTERVAL 45 MINUTE, NULL, 0, 0, 0),
 (LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 12 DAY, 20, 3, 'Linda Chen', 'Bright Electric Contractors', 1, NULL,
  '', 'Panel LP-2 rewiring', 120, 120, 1, 1, 0,
  LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 12 DAY + INTERVAL 8 HOUR,
  LAST_DAY(CURDATE() - INTERVAL 2 MONTH) + INTERVAL 12 DAY + INTERVAL 10 HOUR, NULL, 0, 0, 0),
 (CURDATE(), -1, 6, 'Greg Olsen', '', NULL, NULL,
  'Energy Savings Program', 'Lighting survey for the LED retrofit', 240, 90, 0, 0, 0,
  NULL, NULL, NULL, 0, 0, 0);
