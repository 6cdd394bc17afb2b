-- The ValvaTo schema for SQLite, which stands in for SQL Server (connection DatabaseDocument1).
CREATE TABLE [TrainingCourse] (
  [CourseCode] VARCHAR(10) NOT NULL,
  [CourseName] VARCHAR(100),
  [CourseTypeCode] VARCHAR(10),
  [Duration] FLOAT,
  [RefStandard] VARCHAR(100),
  [TrainingGoals] TEXT,
  [Recertification] SMALLINT,
  [Explanations] TEXT,
  PRIMARY KEY ([CourseCode])
);
CREATE TABLE [TrainingType] (
  [TypeCode] VARCHAR(10) NOT NULL,
  [TypeDescription] VARCHAR(100),
  [Notes] TEXT,
  PRIMARY KEY ([TypeCode])
);
CREATE TABLE [TrainingInstructor] (
  [InstructorCode] VARCHAR(10) NOT NULL,
  [InstructorName] VARCHAR(80),
  [Notes] TEXT,
  PRIMARY KEY ([InstructorCode])
);
CREATE TABLE [Employee] (
  [EmployeeNo] VARCHAR(10) NOT NULL,
  [FullName] VARCHAR(80),
  [HireStartDate] DATETIME,
  [HireEndDate] DATETIME,
  [SocialSecurityNo] VARCHAR(20),
  [DriverLicenseNo] VARCHAR(20),
  [HealthCareNo] VARCHAR(20),
  [GroupCode] VARCHAR(10),
  [CurrentPositionID] SMALLINT,
  [WageType] VARCHAR(10),
  [DepartmentCode] VARCHAR(10),
  [Notes] TEXT,
  [MaritalStatus] VARCHAR(10),
  [Gender] VARCHAR(10),
  [BloodType] VARCHAR(5),
  [BirthDate] DATETIME,
  [Hobbys] TEXT,
  [Street] VARCHAR(100),
  [Apartment] VARCHAR(20),
  [City] VARCHAR(50),
  [State] VARCHAR(2),
  [Country] VARCHAR(50),
  [Zip] VARCHAR(10),
  [OfficePhone] VARCHAR(20),
  [PhoneExt] VARCHAR(10),
  [HomePhone] VARCHAR(20),
  [CellPhone] VARCHAR(20),
  [EMail] VARCHAR(100),
  [PersonalWebPage] VARCHAR(200),
  [EmergencyContactName] VARCHAR(80),
  [EmergencyPhone1] VARCHAR(20),
  [EmergencyPhone2] VARCHAR(20),
  [EmergencyNote] TEXT,
  [Explanation1] TEXT,
  [Explanation2] TEXT,
  [MedicalInformation] TEXT,
  [OtherInformation] TEXT,
  PRIMARY KEY ([EmployeeNo])
);
CREATE TABLE [TrainingRequest] (
  [RequestID] INTEGER PRIMARY KEY AUTOINCREMENT,
  [EmployeeNo] VARCHAR(10) NOT NULL,
  [RequestDate] DATETIME NOT NULL,
  [CourseCode] VARCHAR(10) NOT NULL,
  [Instructor] VARCHAR(10),
  [Location] VARCHAR(100),
  [TrainingTypeCode] VARCHAR(10),
  [ScheduledStartDate] DATETIME,
  [ScheduledEndDate] DATETIME,
  [BudgetCost] FLOAT,
  [CourseNotes] TEXT,
  [Approval1] VARCHAR(50),
  [Approval1Date] DATETIME,
  [Approval2] VARCHAR(50),
  [Approval2Date] DATETIME
);
