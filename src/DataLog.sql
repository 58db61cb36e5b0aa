-- DataLog's system database (DataLog.mdb). The build runs this with the sqlite3 CLI; the Jet
-- stand-in (stubs/OleDb.vb) opens the file. Rows are only those the program cannot make itself.
CREATE TABLE SysSet (ID INTEGER PRIMARY KEY, DriverName TEXT, SMSType TEXT, DepEng TEXT, SmsComPort TEXT);
INSERT INTO SysSet VALUES (1, 'ComRTU', 'GSM', '', '');

CREATE TABLE DriverList (ID INTEGER PRIMARY KEY, DriverType TEXT, Name TEXT, Port TEXT, Connstr TEXT, [Desc] TEXT, TimeOut INTEGER, PollTime INTEGER);
INSERT INTO DriverList VALUES (1, 'ComRTU', 'ComRTU', 'COM1', '9600,0,8,0', 'Modbus RTU', 1000, 300);
INSERT INTO DriverList VALUES (2, 'ComRTU', 'ComRTU2', 'COM1', '9600,0,8,0', 'Modbus RTU', 1000, 300);

CREATE TABLE SMSList (ID INTEGER PRIMARY KEY, SMSType TEXT, Name TEXT, Port TEXT, Connstr TEXT, DescName TEXT);
INSERT INTO SMSList VALUES (1, 'GSM', 'GSM簡訊機', 'COM2', '', 'GSM');

CREATE TABLE TagList ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, DriverID INTEGER, ConnStr TEXT, TagName TEXT, DescName TEXT, UnitName TEXT,
  DataMode TEXT, DataType TEXT, strdecimal TEXT, Unit DOUBLE, Length INTEGER, HH DOUBLE, LL DOUBLE, AlarmYN BIT, SMSYN BIT,
  AlarmDelayTime INTEGER, VoiceID TEXT);

CREATE TABLE CommandList ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, DriverID INTEGER, DescName TEXT, CommandStr TEXT);

-- Load_DataTableList reads these columns by position.
CREATE TABLE DataTable (ID INTEGER PRIMARY KEY, Name TEXT, RawID INTEGER, TableName TEXT, RecCycle INTEGER, TagStr TEXT);
INSERT INTO DataTable VALUES (1, '測點資料表', 1, '測點資料表', 1, '');

CREATE TABLE AlarmGroupList (ID INTEGER PRIMARY KEY, Name TEXT, SMSTelStr TEXT, AlarmStr TEXT);
INSERT INTO AlarmGroupList VALUES (1, '警報群組1', '', ''), (2, '警報群組2', '', ''), (3, '警報群組3', '', '');

CREATE TABLE TelList (ID INTEGER PRIMARY KEY, Name TEXT NOT NULL DEFAULT '', Tel TEXT NOT NULL DEFAULT '');
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i + 1 FROM n WHERE i < 30) INSERT INTO TelList (ID) SELECT i FROM n;
