-- Schema of MELVAVEL1.mdb, the tables and columns DataBase.vb reads and writes. Dates are kept as
-- text and read back through CDate; images and tests as blobs.
CREATE TABLE Devices (id INTEGER, devName TEXT, type INTEGER, status INTEGER, batteryLevel INTEGER, batteryChanged TEXT, locationDesc TEXT, imgPath TEXT, commDate TEXT);
CREATE TABLE Users (id INTEGER, fullname TEXT, username TEXT, password TEXT, userType INTEGER);
CREATE TABLE Reports (id INTEGER, dateCreated TEXT, title TEXT, percentPassed INTEGER, testAsBytes BLOB);
CREATE TABLE Recipients (id INTEGER, name TEXT, emailAddress TEXT, sendOnFuncTest INTEGER, sendOnDurTest INTEGER, sendOnInhibTest INTEGER, sendOnLoginSuc INTEGER, sendOnLoginFail INTEGER, sendOnSysErr INTEGER, reportFormat INTEGER, emailFormat INTEGER);
CREATE TABLE ScheduledTests (id INTEGER, stname TEXT, schStartTime TEXT, repeatInterval INTEGER, testType TEXT, uID INTEGER, testProcedure TEXT);
CREATE TABLE Maps (id INTEGER, name TEXT, imagePath TEXT, imageAsBytes BLOB);
CREATE TABLE ControlUnits (id INTEGER, name TEXT, status INTEGER, attachedDevicesCount INTEGER DEFAULT 0);
CREATE TABLE ControlUnits_Devices (id INTEGER, cuID INTEGER, devID INTEGER);
CREATE TABLE ScheduledTests_Devices (id INTEGER, scheduledTestID INTEGER, deviceID INTEGER);
CREATE TABLE ScheduledTests_ControlUnits (id INTEGER, scheduledTestID INTEGER, cuID INTEGER);

-- Nobody can log in without a user, and Configuration Tools opens on the first control unit.
INSERT INTO Users VALUES (0, 'Administrator', 'admin', 'admin', 0);
INSERT INTO ControlUnits VALUES (0, 'Control Unit 1', 0, 0);
