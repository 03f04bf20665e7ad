-- The program's database, BB_DAT.mdb, made beside the program by the build.
CREATE TABLE smx_Users (ID INTEGER PRIMARY KEY, Username TEXT, NTUser TEXT, Status INTEGER, MaxUsers INTEGER);
CREATE VIEW vwsmx_Users AS SELECT ID, Username, NTUser, Status, MaxUsers FROM smx_Users;
CREATE TABLE Activation (ID INTEGER PRIMARY KEY, KeyValidNumber TEXT);
CREATE TABLE iLogin_Ledger (email TEXT);
CREATE TABLE config (config TEXT PRIMARY KEY, value TEXT);
CREATE TABLE Admin (ID INTEGER PRIMARY KEY, Keygen INTEGER);
CREATE TABLE General (ID INTEGER PRIMARY KEY, BackupPath TEXT);
CREATE TABLE DBVersion (VersionNumber INTEGER);
CREATE TABLE Subject (SubjectID INTEGER PRIMARY KEY);
INSERT INTO smx_Users (Username, NTUser, Status, MaxUsers) VALUES ('user', 'user', 1, 1);
INSERT INTO Activation (ID, KeyValidNumber) VALUES (1, '1');
INSERT INTO config (config, value) VALUES ('BELL-Transfer Password', '');
INSERT INTO config (config, value) VALUES ('BELL-Actual Audit Trail Path', '');
INSERT INTO Admin (ID, Keygen) VALUES (3, 0);
INSERT INTO General (ID, BackupPath) VALUES (3, '');
INSERT INTO DBVersion (VersionNumber) VALUES (3);
