-- Schema of the empty database template Empty_Rain.mdb, made at build time with the sqlite3 tool.
-- The file is in the SQLite format that the Jet OLE DB stand-in (stubs/OleDb.vb) reads, in place of
-- an Access file. Property.Registered_name and the saved query Total_Rain_By_Month are added by
-- Add_New_Fields when the program opens the database.
CREATE TABLE Property (ID INT PRIMARY KEY, PropertyName TEXT, [Key] INT, Times_system_used INT, DB_Design_Update_Date TEXT);
INSERT INTO Property (ID, PropertyName, [Key], Times_system_used, DB_Design_Update_Date)
  VALUES (1, '(Enter your property name here)', 0, 0, '01/12/2026');
CREATE TABLE Weather_Records (EventDate DATETIME PRIMARY KEY, Rain_mm REAL, Min_Temp REAL, Max_Temp REAL,
  Frost TEXT, General_comments TEXT);
CREATE TABLE DaysOfRainTotals (Day_Numb SMALLINT PRIMARY KEY, Jan REAL DEFAULT 0, Feb REAL DEFAULT 0,
  Mar REAL DEFAULT 0, Apr REAL DEFAULT 0, May REAL DEFAULT 0, Jun REAL DEFAULT 0, Jul REAL DEFAULT 0,
  Aug REAL DEFAULT 0, Sep REAL DEFAULT 0, Oct REAL DEFAULT 0, Nov REAL DEFAULT 0, [Dec] REAL DEFAULT 0);
WITH RECURSIVE d(n) AS (SELECT 1 UNION ALL SELECT n + 1 FROM d WHERE n < 31)
  INSERT INTO DaysOfRainTotals (Day_Numb) SELECT n FROM d;
