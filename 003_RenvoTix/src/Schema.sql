-- Database of the station, in SQL Server's dialect: the tables DBControl reads and writes, and
-- the views the typed table adapters and the reports read. The SQL Server stand-in
-- (stubs/SqlServer, option --schema) makes each new database from this script.

CREATE TABLE [dbo].[tblEmployees] (
    [Employee_ID] NVARCHAR(250) NOT NULL,
    [LastName] NVARCHAR(50) NULL,
    [FirstName] NVARCHAR(50) NULL,
    [TagID] NVARCHAR(250) NULL,
    [EmployeeSecurity] INT NOT NULL DEFAULT (0),
    [Remarks] NVARCHAR(1000) NULL,
    [PhotoBLOB] VARBINARY(MAX) NULL,
    CONSTRAINT [PK_tblEmployees] PRIMARY KEY CLUSTERED ([Employee_ID])
)
GO
CREATE TABLE [dbo].[tblZones] ([Zone] NVARCHAR(50) NOT NULL, CONSTRAINT [PK_tblZones] PRIMARY KEY CLUSTERED ([Zone]))
GO
CREATE TABLE [dbo].[tblWorkGroups] ([WorkGroup] NVARCHAR(50) NOT NULL, CONSTRAINT [PK_tblWorkGroups] PRIMARY KEY CLUSTERED ([WorkGroup]))
GO
CREATE TABLE [dbo].[tblRemarks] ([Remark] NVARCHAR(250) NOT NULL, CONSTRAINT [PK_tblRemarks] PRIMARY KEY CLUSTERED ([Remark]))
GO
CREATE TABLE [dbo].[tblPhotos] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ToolID] NVARCHAR(50) NULL,
    [Path] NVARCHAR(260) NULL,
    [File] NVARCHAR(260) NULL,
    CONSTRAINT [PK_tblPhotos] PRIMARY KEY CLUSTERED ([ID])
)
GO
-- ToolStatus holds what the program writes: the ToolStatusEnum name (InsertTool, UpdateTool) or a
-- number (DecommissionTag writes 64). Its filters use the numbers; this table ties both together,
-- and the report text that the Tools view shows as Status.
CREATE TABLE [dbo].[tblToolStatus] (
    [StatusCode] INT NOT NULL,
    [StatusName] NVARCHAR(50) NOT NULL,
    [StatusText] NVARCHAR(50) NOT NULL,
    CONSTRAINT [PK_tblToolStatus] PRIMARY KEY CLUSTERED ([StatusCode])
)
GO
INSERT INTO [dbo].[tblToolStatus] ([StatusCode], [StatusName], [StatusText]) VALUES
    (4, N'Lost', N'LOST'), (16, N'Consumed', N'CONSUMED'), (64, N'Removed', N'RETIRED'),
    (128, N'LongTermStorage', N'LONG TERM STORAGE'), (512, N'CheckedIn', N'CHECKED IN'), (1024, N'CheckedOut', N'CHECKED OUT')
GO
CREATE TABLE [dbo].[tblTools] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ToolID] NVARCHAR(50) NOT NULL,
    [TagID] NVARCHAR(128) NULL,
    [Description] NVARCHAR(50) NULL,
    [SerialNumber] NVARCHAR(50) NULL,
    [ToolStatus] NVARCHAR(50) NULL,
    [ToolTypeID] NVARCHAR(50) NOT NULL DEFAULT (''),
    [CurrentZone] NVARCHAR(50) NULL,
    [CurrentWorkGroup] NVARCHAR(50) NULL,
    [LastUserID] NVARCHAR(250) NULL,
    [LastUserName] NVARCHAR(100) NULL,
    [LastSeenDateTime] DATETIME NULL,
    [Quantity] INT NULL,
    [inspected] TINYINT NULL,
    [Lanyard] TINYINT NULL,
    [Contaminated] TINYINT NULL,
    [LastCalDate] DATETIME NULL,
    [CalDueDate] DATETIME NULL,
    [ExpectedReturnDate] DATETIME NULL,
    [CheckOutEmployeeID] NVARCHAR(250) NULL,
    [CheckOutEmployeeName] NVARCHAR(100) NULL,
    [Remarks] NVARCHAR(1000) NULL,
    -- Names some queries filter by: the tool's current zone, work group and last user.
    [Zone] AS ([CurrentZone]),
    [WorkGroup] AS ([CurrentWorkGroup]),
    [EmployeeID] AS ([LastUserID]),
    CONSTRAINT [PK_tblTools] PRIMARY KEY CLUSTERED ([ID]),
    CONSTRAINT [UQ_tblTools_ToolID] UNIQUE ([ToolID])
)
GO
CREATE TABLE [dbo].[tblToolsUsage] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [ActionCode] NVARCHAR(10) NULL,
    [StationID] NVARCHAR(20) NULL,
    [Zone] NVARCHAR(50) NULL,
    [EmployeeID] NVARCHAR(250) NULL,
    [FirstName] NVARCHAR(50) NULL,
    [LastName] NVARCHAR(50) NULL,
    [WorkGroup] NVARCHAR(50) NULL,
    [Timestamp] DATETIME NULL,
    [ToolID] NVARCHAR(50) NULL,
    [TagID] NVARCHAR(128) NULL,
    [Remarks] NVARCHAR(250) NULL,
    [Disposition] INT NULL,
    [inspected] TINYINT NULL,
    [Lanyard] TINYINT NULL,
    [Quantity] INT NULL,
    [TimeIn] DATETIME NULL,
    [TimeOut] DATETIME NULL,
    [Contaminated] TINYINT NULL,
    [FENROZAEmployeeID] NVARCHAR(250) NULL,
    [FENROZAFirstName] NVARCHAR(50) NULL,
    [FENROZALastName] NVARCHAR(50) NULL,
    [inspectionTS] AS ([Timestamp]),
    CONSTRAINT [PK_tblToolsUsage] PRIMARY KEY CLUSTERED ([ID])
)
GO
CREATE TABLE [dbo].[tblUserActivity] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [UserName] NVARCHAR(100) NULL,
    [UserID] NVARCHAR(250) NULL,
    [Zone] NVARCHAR(50) NULL,
    [WorkGroup] NVARCHAR(50) NULL,
    [TimeStamp] DATETIME NULL,
    [ActionCode] NVARCHAR(10) NULL,
    CONSTRAINT [PK_tblUserActivity] PRIMARY KEY CLUSTERED ([ID])
)
GO
CREATE TABLE [dbo].[tblCatID] (
    [ID] INT IDENTITY(1,1) NOT NULL,
    [Description] NVARCHAR(50) NULL,
    [UTCNumber] NVARCHAR(50) NOT NULL,
    [CatID] NVARCHAR(50) NULL,
    [MFRName] NVARCHAR(50) NULL,
    [MFRPart] NVARCHAR(50) NULL,
    [LastCalDate] DATETIME NULL,
    [CalDueDate] DATETIME NULL,
    [InServiceDate] DATETIME NULL,
    [OutServiceDate] DATETIME NULL,
    [MaxComRating] NVARCHAR(50) NULL,
    [MaxComCategory] NVARCHAR(50) NULL,
    [SAMMId] NVARCHAR(50) NULL,
    [SAMMStatus] NVARCHAR(50) NULL,
    [ShelfLife] NVARCHAR(50) NULL,
    [TimeStamp] DATETIME NULL,
    [SerialNumber] NVARCHAR(50) NULL,
    CONSTRAINT [PK_tblCatID] PRIMARY KEY CLUSTERED ([ID])
)
GO
CREATE TABLE [dbo].[tblClosedBorders] ([ID] INT IDENTITY(1,1) NOT NULL, [Zone] NVARCHAR(50) NULL, [TimeStamp] DATETIME NULL, CONSTRAINT [PK_tblClosedBorders] PRIMARY KEY CLUSTERED ([ID]))
GO
CREATE TABLE [dbo].[tblWasteReceptacleInventory] ([ID] INT IDENTITY(1,1) NOT NULL, [Zone] NVARCHAR(50) NULL, [TimeStamp] DATETIME NULL, CONSTRAINT [PK_tblWasteReceptacleInventory] PRIMARY KEY CLUSTERED ([ID]))
GO
CREATE TABLE [dbo].[tblWasteStationInventory] ([ID] INT IDENTITY(1,1) NOT NULL, [Zone] NVARCHAR(50) NULL, [TimeStamp] DATETIME NULL, CONSTRAINT [PK_tblWasteStationInventory] PRIMARY KEY CLUSTERED ([ID]))
GO

-- Views: what the typed adapters and reports read, over the tables above.
CREATE VIEW [dbo].[Employees] AS
SELECT [Employee_ID] AS [EmployeeID], [LastName], [FirstName], [TagID], [PhotoBLOB], [EmployeeSecurity] FROM [dbo].[tblEmployees]
GO
CREATE VIEW [dbo].[PhotoInfo] AS
SELECT [ID] AS [PhotoID], [ToolID], [Path] AS [PhotoLocation], [File] AS [FileName] FROM [dbo].[tblPhotos]
GO
-- Every check-in, check-out and update of a tool.
CREATE VIEW [dbo].[ActivityLog] AS
SELECT u.[ID] AS [EntryID], u.[StationID], u.[Zone], u.[Timestamp] AS [TimeStamp], u.[ActionCode], u.[EmployeeID],
       u.[FirstName], u.[LastName], u.[WorkGroup], u.[Disposition], u.[ToolID], u.[TagID], u.[Remarks],
       u.[inspected] AS [Inspected], u.[Lanyard], u.[Quantity], u.[TimeIn] AS [DateIn], u.[TimeOut] AS [DateOut], u.[Contaminated],
       u.[FENROZAFirstName] AS [MonitorNameFirst], u.[FENROZALastName] AS [MonitorNameLast]
FROM [dbo].[tblToolsUsage] u
GO
-- One row per tool that has activity: when it was last used.
CREATE VIEW [dbo].[ToolHistory] AS
SELECT u.[ToolID], MAX(u.[Timestamp]) AS [LastActivityDateTime] FROM [dbo].[tblToolsUsage] u GROUP BY u.[ToolID]
GO
CREATE VIEW [dbo].[Tools] AS
SELECT t.[ID], t.[ToolID], t.[ToolID] AS [ToolNumber], t.[ToolID] AS [UTCNumber], t.[TagID], t.[Description], t.[SerialNumber],
       COALESCE(s.[StatusText], t.[ToolStatus]) AS [Status], CASE WHEN s.[StatusCode] = 64 THEN 0 ELSE 1 END AS [Active],
       t.[CurrentZone], t.[CurrentWorkGroup], t.[LastUserID] AS [CurrentEmployeeID], t.[LastUserName] AS [CurrentEmployeeName],
       t.[LastUserID] AS [LastInvEmployeeID], t.[LastSeenDateTime] AS [LastInvDateTime], t.[LastSeenDateTime] AS [LastActivityDateTime],
       t.[LastSeenDateTime] AS [RecordLastUpdated], t.[CheckOutEmployeeID] AS [CurrentFENROZAMonitorID],
       t.[CheckOutEmployeeName] AS [CurrentFENROZAMonitorName], t.[Quantity], t.[inspected] AS [Inspected], t.[Lanyard],
       t.[Contaminated], (SELECT u.[Disposition] FROM [dbo].[tblToolsUsage] u WHERE u.[ID] =
           (SELECT MAX(u2.[ID]) FROM [dbo].[tblToolsUsage] u2 WHERE u2.[ToolID] = t.[ToolID])) AS [Disposition],
       t.[LastCalDate], t.[CalDueDate], t.[ExpectedReturnDate], t.[Remarks], c.[CatID], c.[MFRName], c.[MFRPart],
       c.[MaxComRating], c.[MaxComCategory], c.[SAMMId] AS [SAMM_ID], c.[SAMMStatus] AS [SAMM_Status], c.[ShelfLife],
       c.[InServiceDate], c.[OutServiceDate]
FROM [dbo].[tblTools] t
LEFT JOIN [dbo].[tblToolStatus] s ON s.[StatusName] = t.[ToolStatus] OR CAST(s.[StatusCode] AS NVARCHAR(10)) = t.[ToolStatus]
LEFT JOIN [dbo].[tblCatID] c ON c.[ID] = (SELECT MAX(c2.[ID]) FROM [dbo].[tblCatID] c2 WHERE c2.[UTCNumber] = t.[ToolID])
GO
-- Tools still checked in to a zone, each with its last activity, under the names taToolsLeftInZone
-- selects; its column mappings take them, in order, into the DataSet's ToolID, LastName, Description,
-- StationID, Zone, SerialNumber, WorkGroup, ActionCode, Disposition, FirstName, Remarks, EmployeeID,
-- DateIn, TagID, DateOut and Expr1.
CREATE VIEW [dbo].[tblToolsLeftInZone] AS
SELECT t.[ToolID] AS [ToolNumber], u.[LastName] AS [Name], t.[Description], u.[StationID] AS [Location], t.[CurrentZone] AS [Zone],
       t.[SerialNumber] AS [Serial_Number], t.[CurrentWorkGroup] AS [Project], u.[ActionCode] AS [Position],
       u.[Disposition] AS [Cost], u.[FirstName] AS [x_Coordinate], u.[Remarks] AS [y_Coordinate], u.[EmployeeID] AS [Inventory_Taken],
       u.[TimeIn] AS [Date_Of_Inventory], t.[TagID] AS [Machine_Serial_Number], u.[TimeOut] AS [Unit_Price], u.[ToolID] AS [Deprecated],
       u.[Timestamp] AS [article_gps_logged_date]
FROM [dbo].[tblTools] t JOIN [dbo].[tblToolStatus] s ON s.[StatusName] = t.[ToolStatus] OR CAST(s.[StatusCode] AS NVARCHAR(10)) = t.[ToolStatus]
LEFT JOIN [dbo].[tblToolsUsage] u ON u.[ID] = (SELECT MAX(u2.[ID]) FROM [dbo].[tblToolsUsage] u2 WHERE u2.[ToolID] = t.[ToolID])
WHERE s.[StatusCode] = 512
GO
CREATE VIEW [dbo].[UserActivity] AS
SELECT [ID], [UserName], [UserID], [ActionCode], [TimeStamp], [Zone], [WorkGroup] FROM [dbo].[tblUserActivity]
GO
-- Each IN of an employee to a zone with the next OUT after it, and the minutes between them.
CREATE VIEW [dbo].[UserTimeInZone] AS
SELECT x.[UserName], x.[UserID], x.[TimeIn], x.[TimeOut], x.[WorkGroup], x.[Zone], DATEDIFF(minute, x.[TimeIn], x.[TimeOut]) AS [TotalMinutes]
FROM (SELECT i.[UserName], i.[UserID], i.[TimeStamp] AS [TimeIn], i.[WorkGroup], i.[Zone],
             (SELECT MIN(o.[TimeStamp]) FROM [dbo].[tblUserActivity] o
              WHERE o.[UserID] = i.[UserID] AND o.[ActionCode] = N'OUT' AND o.[TimeStamp] > i.[TimeStamp]) AS [TimeOut]
      FROM [dbo].[tblUserActivity] i WHERE i.[ActionCode] = N'IN') x
GO
-- Tool activity per zone (Zones) and work order (work group), for the Control Log report.
CREATE VIEW [dbo].[ControlLogList] AS
SELECT u.[ID], u.[Zone] AS [Zones], u.[WorkGroup] AS [WorkOrder], u.[Timestamp] AS [TimeStamp], u.[ActionCode], u.[ToolID], u.[TagID],
       t.[Description], u.[EmployeeID], u.[FirstName], u.[LastName], u.[Quantity], u.[Remarks], u.[TimeIn], u.[TimeOut]
FROM [dbo].[tblToolsUsage] u LEFT JOIN [dbo].[tblTools] t ON t.[ToolID] = u.[ToolID]
GO
