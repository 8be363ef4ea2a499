-- Schema of DailyLog.mdb (an SQLite file here): the tables and columns of DailyLogDataSet.
CREATE TABLE Log (Log_ID TEXT PRIMARY KEY, Log_Start DATETIME, Log_End DATETIME, Log_User TEXT, Log_EntryType TEXT, Log_Entry TEXT, Log_Stamp DATETIME, Log_Location TEXT, Log_TngExists BOOLEAN, Log_UseExists BOOLEAN, Log_Reference TEXT, Log_TngNum TEXT, Log_UseNum TEXT, Log_VetNum TEXT, Log_IsNew BOOLEAN, Log_Shift TEXT, Log_Exported BOOLEAN, Log_ExportDate DATETIME, K9_Id TEXT, User_Id TEXT, Log_CarNumber TEXT, Log_District TEXT);
CREATE TABLE Cite (Cite_ID TEXT PRIMARY KEY, Log_ID TEXT, Cite_Number TEXT, Cite_Charge TEXT, Cite_Type TEXT, Cite_Name TEXT, Cite_IdentNum TEXT, Cite_Date DATETIME, Cite_Stamp DATETIME, Cite_IsNew BOOLEAN);
CREATE TABLE LogType (LogType_ID TEXT PRIMARY KEY, LogType_Type TEXT, LogType_Stamp DATETIME, LogType_IsNew BOOLEAN);
CREATE TABLE tblCheckData (tblCheckDataID TEXT PRIMARY KEY, tblCheckData_DBlevel DOUBLE, tblCheckData_Date DATETIME);
INSERT INTO LogType (LogType_ID, LogType_Type) VALUES ('1', 'Traffic Stop'), ('2', 'Patrol'), ('3', 'Other');
