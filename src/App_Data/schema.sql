-- The tables that the health report reads. Applied by start.sh to a new database.
CREATE TABLE ErrorConsole (ErrorID serial PRIMARY KEY);
CREATE TABLE QueuedEmail (EmailID serial PRIMARY KEY);
CREATE TABLE Auditing (AuditingID serial PRIMARY KEY);
CREATE TABLE SystemSettings (SettingsID integer PRIMARY KEY, HealthSQLLogSize integer NOT NULL);
INSERT INTO SystemSettings (SettingsID, HealthSQLLogSize) VALUES (1, 1000);
