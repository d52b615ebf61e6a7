-- The program's database: the local buffer, the sensor models, the settings and the archive,
-- with the archive's zones as a view. The build makes GrayData.db from it.
CREATE TABLE datalogger (id INTEGER PRIMARY KEY, cpm INTEGER, DateAck DATETIME, TimeAck DATETIME, zone TEXT, uSvh DOUBLE, mRh DOUBLE);
CREATE TABLE modelli (id INTEGER PRIMARY KEY, modello TEXT);
CREATE TABLE settings (id INTEGER PRIMARY KEY, graymodel TEXT);
CREATE TABLE ArchivioGen (ID INTEGER PRIMARY KEY, CPM INTEGER, DateAck DATETIME, TimeAck DATETIME, uSVh DOUBLE, mRh DOUBLE, Becquerel DOUBLE, Latitude TEXT, Longitude TEXT, Zone TEXT);
CREATE VIEW QryRaggrupZone AS SELECT DISTINCT Zone FROM ArchivioGen;
INSERT INTO modelli (modello) VALUES ('Minigeiger712/4011/305'), ('MiniGeiger Pancake 7317');
INSERT INTO settings (graymodel) VALUES ('Minigeiger712/4011/305');
