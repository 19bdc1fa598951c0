-- Seed data file of BuildingPortalSuite. The build makes Src/BPSd.mdb (SQLite) from it, and
-- checkFiles copies that into the data folder on the first start.
CREATE TABLE BuildingPortalSuite (ObjectName TEXT, Language TEXT, FillBg TEXT, StartHidden TEXT);
INSERT INTO BuildingPortalSuite VALUES ('BuildingPortalSuite', 'English', 'False', 'False');

CREATE TABLE Tab (TabName TEXT, Titel TEXT, Enabled TEXT, HasMenu TEXT, Description TEXT, TabOrder INTEGER, TabInAutoRotate TEXT, AllowAutoJump TEXT);
INSERT INTO Tab VALUES ('Alarm', 'Alarm', 'True', 'True', 'Alarms from the bus', 1, 'False', 'False');
INSERT INTO Tab VALUES ('Controller', 'Controller', 'True', 'False', 'Weather and controls', 2, 'False', 'False');
INSERT INTO Tab VALUES ('Logger', 'Logger', 'True', 'True', 'Logged values', 3, 'False', 'False');
INSERT INTO Tab VALUES ('Meter', 'Meter', 'True', 'True', 'Meter readings', 4, 'False', 'False');

CREATE TABLE Alarm_object (ObjectName TEXT, Enable TEXT, AlarmName TEXT, Class TEXT, Address TEXT, InvertAlarm TEXT, Message TEXT, SendAtAlarm TEXT, AtAlarmAddress TEXT, AtAlarmDPT TEXT, AtAlarmData TEXT, SendAtEnd TEXT, AtEndAddress TEXT, AtEndDPT TEXT, AtEndData TEXT);
CREATE TABLE Alarm_audio (ObjectName TEXT, AStandard TEXT, ACustom TEXT, BStandard TEXT, BCustom TEXT, CStandard TEXT, CCustom TEXT);
INSERT INTO Alarm_audio VALUES ('AlarmAudio', 'Yes', '', 'Yes', '', 'Yes', '');
CREATE TABLE Alarm_data (ObjectID INTEGER PRIMARY KEY AUTOINCREMENT, LogDate TEXT, LogTime TEXT, LogType TEXT, AlarmName TEXT, Class TEXT, Address TEXT, Message TEXT);

CREATE TABLE Controller_object (ObjectName TEXT, Function TEXT, ControlName TEXT, Parameter1 TEXT, Parameter2 TEXT, Parameter3 TEXT);
INSERT INTO Controller_object VALUES ('Temperature', 'Disabled', '', '', '', '');
INSERT INTO Controller_object VALUES ('Wind', 'Disabled', '', '', '', '');
INSERT INTO Controller_object VALUES ('Light', 'Disabled', '', '', '', '');
INSERT INTO Controller_object VALUES ('Rain', 'Disabled', '', '', '', '');

CREATE TABLE Logger_object (ObjectName TEXT, Enable TEXT, LogName TEXT, Address TEXT, DPT TEXT, Unit TEXT);
CREATE TABLE Logger_data (ObjectID INTEGER PRIMARY KEY AUTOINCREMENT, LogDate TEXT, LogTime TEXT, LogName TEXT, Address TEXT, LogValue TEXT);

CREATE TABLE Meter_object (ObjectName TEXT, Enable TEXT, MeterName TEXT, EnergyAddress TEXT, EnergyDPT TEXT, PowerAddress TEXT, PowerDPT TEXT, FaultAddress TEXT, BarMin TEXT, BarMax TEXT);
CREATE TABLE Meter_data (ObjectID INTEGER PRIMARY KEY AUTOINCREMENT, LogDate TEXT, LogTime TEXT, LogType TEXT, MeterName TEXT, Address TEXT, LogValue TEXT);
