-- The hard-hit database and the user that the software INI's Network_* settings name.
-- The table alnolor.hardhit itself is created by the program at start (Main.3.vb).
CREATE DATABASE IF NOT EXISTS alnolor;
CREATE USER IF NOT EXISTS 'talsaro'@'localhost' IDENTIFIED BY 'talsaro';
CREATE USER IF NOT EXISTS 'talsaro'@'127.0.0.1' IDENTIFIED BY 'talsaro';
GRANT ALL PRIVILEGES ON alnolor.* TO 'talsaro'@'localhost';
GRANT ALL PRIVILEGES ON alnolor.* TO 'talsaro'@'127.0.0.1';
