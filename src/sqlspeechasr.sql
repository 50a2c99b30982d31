-- Database sqlspeechasr for MariaDB, which stands for the program's SQL Server (README).
-- The tables hold the columns the program reads and writes; no lesson content ships.
CREATE DATABASE IF NOT EXISTS sqlspeechasr CHARACTER SET utf8mb4;
USE sqlspeechasr;

CREATE TABLE IF NOT EXISTS ad (id INT PRIMARY KEY, ad VARCHAR(255), type VARCHAR(10));
CREATE TABLE IF NOT EXISTS enwords (id INT PRIMARY KEY, gride VARCHAR(50), title VARCHAR(100), englishwords VARCHAR(255), chinese VARCHAR(255), adtext VARCHAR(255), url VARCHAR(255), times INT DEFAULT 0);
CREATE TABLE IF NOT EXISTS commcourse (id INT PRIMARY KEY, gride VARCHAR(50), title VARCHAR(100), english VARCHAR(500), chinese VARCHAR(500), gramer TEXT NULL, adtext VARCHAR(255), url VARCHAR(255), times INT DEFAULT 0);
CREATE TABLE IF NOT EXISTS conversations (id INT PRIMARY KEY, gride VARCHAR(50), title VARCHAR(100), human VARCHAR(500), chinesehuman VARCHAR(500), viki VARCHAR(500), chineseviki VARCHAR(500), adtext VARCHAR(255), url VARCHAR(255), times INT DEFAULT 0);
CREATE TABLE IF NOT EXISTS teachspeechs (id INT PRIMARY KEY, title VARCHAR(100), english VARCHAR(500), gramer TEXT, adtext VARCHAR(255), url VARCHAR(255), audio VARCHAR(255), times INT DEFAULT 0);
CREATE TABLE IF NOT EXISTS readings (id INT PRIMARY KEY, title VARCHAR(100), content TEXT, times INT DEFAULT 0);
CREATE TABLE IF NOT EXISTS usertable (id INT PRIMARY KEY, cardID VARCHAR(50), cardpass VARCHAR(32), gread INT, logntimes INT, experience INT, qqno VARCHAR(20));
CREATE TABLE IF NOT EXISTS users (usersays TEXT);

-- The ad service is not rebuilt: the six ads the tabs open are blank pages.
INSERT IGNORE INTO ad (id, ad, type) VALUES
  (1, 'about:blank', 'ade'), (2, 'about:blank', 'ade'), (3, 'about:blank', 'ade'),
  (4, 'about:blank', 'ade'), (5, 'about:blank', 'ade'), (6, 'about:blank', 'ade');

-- The users the connection strings name.
CREATE USER IF NOT EXISTS 'speechasr'@'%' IDENTIFIED BY '<password>';
CREATE USER IF NOT EXISTS '<user>'@'%' IDENTIFIED BY '<password>';
GRANT SELECT, INSERT, UPDATE, DELETE ON sqlspeechasr.* TO 'speechasr'@'%';
GRANT SELECT, INSERT, UPDATE, DELETE ON sqlspeechasr.* TO '<user>'@'%';
