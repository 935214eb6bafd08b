-- The time clock database: a new database file is made from this script.
CREATE TABLE tblState (StateID INTEGER PRIMARY KEY AUTOINCREMENT, StateCode TEXT);
CREATE TABLE tblCompanyInfo (CompanyID INTEGER PRIMARY KEY AUTOINCREMENT, CompanyName TEXT, AddressLine1 TEXT, AddressLine2 TEXT,
  City TEXT, State INT, Zip TEXT, Phone TEXT, Fax TEXT);
CREATE TABLE tblProject (ProjectID INTEGER PRIMARY KEY AUTOINCREMENT, CompanyID INT, ProjectName TEXT);
CREATE TABLE tblTask (TaskID INTEGER PRIMARY KEY AUTOINCREMENT, CompanyID INT, ProjectID INT, TaskName TEXT);
CREATE TABLE tblEmployee (EmployeeID INTEGER PRIMARY KEY AUTOINCREMENT, CompanyID INT, LastName TEXT, FirstName TEXT, PIN INT,
  SupervisorID INT, RegPayRate DECIMAL, OTPayRate DECIMAL, Admin BOOLEAN, EmpActive BOOLEAN);
CREATE TABLE tblEmployeeTimeCard (TimeClockID INTEGER PRIMARY KEY AUTOINCREMENT, EmployeeID INT, CompanyID INT, ProjectID INT,
  TaskID INT, PunchInTime DATETIME, PunchOutTime DATETIME);

INSERT INTO tblState (StateCode) VALUES
  ('AL'),
  ('AK'),
  ('AZ'),
  ('AR'),
  ('CA'),
  ('CO'),
  ('CT'),
  ('DE'),
  ('DC'),
  ('FL'),
  ('GA'),
  ('HI'),
  ('ID'),
  ('IL'),
  ('IN'),
  ('IA'),
  ('KS'),
  ('KY'),
  ('LA'),
  ('ME'),
  ('MD'),
  ('MA'),
  ('MI'),
  ('MN'),
  ('MS'),
  ('MO'),
  ('MT'),
  ('NE'),
  ('NV'),
  ('NH'),
  ('NJ'),
  ('NM'),
  ('NY'),
  ('NC'),
  ('ND'),
  ('OH'),
  ('OK'),
  ('OR'),
  ('PA'),
  ('RI'),
  ('SC'),
  ('SD'),
  ('TN'),
  ('TX'),
  ('UT'),
  ('VT'),
  ('VA'),
  ('WA'),
  ('WV'),
  ('WI'),
  ('WY');

-- The first administrator, so that the first administrative login can be made (PIN 1234).
INSERT INTO tblEmployee (CompanyID, LastName, FirstName, PIN, SupervisorID, RegPayRate, OTPayRate, Admin, EmpActive)
  VALUES (0, 'Administrator', 'System', 1234, 0, 0, 0, TRUE, TRUE);
