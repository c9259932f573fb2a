-- The forum database that the Online Users form reads (stand-in for the forum's own server):
-- its jos_users table with a few sample members, and the user that Smartstock's forumdb setting names.
CREATE DATABASE IF NOT EXISTS C00000_sampledb;
CREATE USER IF NOT EXISTS 'C00000_sampleuser'@'localhost' IDENTIFIED BY '<password>';
CREATE USER IF NOT EXISTS 'C00000_sampleuser'@'127.0.0.1' IDENTIFIED BY '<password>';
GRANT ALL ON C00000_sampledb.* TO 'C00000_sampleuser'@'localhost', 'C00000_sampleuser'@'127.0.0.1';
USE C00000_sampledb;
CREATE TABLE IF NOT EXISTS jos_users (id INT AUTO_INCREMENT PRIMARY KEY, name VARCHAR(255), username VARCHAR(150), email VARCHAR(100), hits INT NOT NULL DEFAULT 0, lastsmartstocklogin DATETIME NULL);
DELETE FROM jos_users;
INSERT INTO jos_users (name, username, email, hits, lastsmartstocklogin) VALUES
  ('Ravi Kumar', 'ravi', 'ravi@traderforum.example', 12, '2026-12-10 09:30:00'),
  ('Meera Iyer', 'meera', 'meera@traderforum.example', 0, NULL),
  ('Arjun Rao', 'arjun', 'arjun@traderforum.example', 3, '2026-11-28 18:05:00');
