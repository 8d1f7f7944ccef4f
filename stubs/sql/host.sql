-- Stand-in for the host's database: its rooms with RKV ID and area, and the process manager's event table.
DROP DATABASE IF EXISTS ish;
CREATE DATABASE ish CHARACTER SET utf8mb4;

CREATE TABLE ish.raum (
  rkv_id VARCHAR(50) NOT NULL PRIMARY KEY,
  bezeichnung VARCHAR(100) NOT NULL,
  flaeche DECIMAL(10,2) NOT NULL
);

CREATE TABLE ish.pm_event (
  id INT AUTO_INCREMENT PRIMARY KEY,
  event_group VARCHAR(50) NOT NULL,
  event_name VARCHAR(100) NOT NULL,
  source VARCHAR(50) NOT NULL,
  data TEXT NULL,
  priority INT NOT NULL,
  status VARCHAR(20) NOT NULL,
  created DATETIME NOT NULL
);

INSERT INTO ish.raum (rkv_id, bezeichnung, flaeche) VALUES
  ('100001-001-E01-0001', 'Büro 1.01', 34.50),
  ('100001-001-E01-0002', 'Büro 1.02', 14.00),
  ('100001-001-E01-0003', 'Lager 1.03', 20.50),
  ('100001-001-E02-0001', 'Büro 2.01', 25.00),
  ('100001-001-E02-0002', 'Archiv 2.02', 18.00);
