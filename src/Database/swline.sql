-- The line database that the instances of a line of presses (started with /a=N) share with the
-- line's panel, reached through the line database stand-in (stubs/LineDatabaseStandIn) with the
-- hard-hit user of alnolor.sql. One Status row per instance: Address is the instance number.
CREATE DATABASE IF NOT EXISTS swline;
CREATE TABLE IF NOT EXISTS swline.Status (
  Address INT NOT NULL PRIMARY KEY,
  SlimAddress INT NOT NULL,
  PressName VARCHAR(50) NOT NULL DEFAULT '',
  Online INT NOT NULL DEFAULT 0,
  Alarm INT NOT NULL DEFAULT 0,
  Setup INT NOT NULL DEFAULT 0,
  ProcId INT NOT NULL DEFAULT 0,
  Maximize INT NOT NULL DEFAULT 0,
  UserLogLevel INT NOT NULL DEFAULT 0,
  Idle INT NOT NULL DEFAULT 0
);
-- The program writes both Status and status, and table names are case-sensitive here: status is
-- a view of the one table, which takes the same updates.
CREATE OR REPLACE VIEW swline.status AS SELECT * FROM swline.Status;
INSERT IGNORE INTO swline.Status (Address, SlimAddress) VALUES (1, 1), (2, 2), (3, 3), (4, 4);
GRANT ALL PRIVILEGES ON swline.* TO 'talsaro'@'localhost';
GRANT ALL PRIVILEGES ON swline.* TO 'talsaro'@'127.0.0.1';
