-- ZenraNo (LPFR manager) database for MariaDB: tables, splitMe, usp_sintetika_edit and the reference rows.
-- Load into an empty database: mysql zenrano < schema.sql

CREATE TABLE models (
  id INT AUTO_INCREMENT PRIMARY KEY,
  model VARCHAR(50) NOT NULL
);

-- Form1 reads devices.* by position: exactly these seven columns in this order.
CREATE TABLE devices (
  id INT AUTO_INCREMENT PRIMARY KEY,
  model VARCHAR(50) NOT NULL,
  serial_number VARCHAR(20) NOT NULL,
  partnerid INT NOT NULL,
  licenseperiod INT NOT NULL DEFAULT 1,
  licensevalidfrom DATE NULL,
  licencevalidto DATE NULL
);

-- Written by the devices' own reporting.
CREATE TABLE details (
  Model VARCHAR(50) NOT NULL,
  Serial_number VARCHAR(20) NOT NULL,
  Name VARCHAR(500) NULL,
  Tax_number VARCHAR(20) NULL,
  SAM VARCHAR(50) NULL,
  FW VARCHAR(50) NULL,
  BON VARCHAR(50) NULL,
  License_date DATETIME NULL,
  Last_connection_time DATETIME NULL,
  Fiscalization_date DATETIME NULL
);

CREATE TABLE products (
  productid INT AUTO_INCREMENT PRIMARY KEY,
  productname VARCHAR(100) NOT NULL,
  productprice DECIMAL(12,2) NOT NULL DEFAULT 0
);

CREATE TABLE orders_s (
  orderid INT AUTO_INCREMENT PRIMARY KEY,
  partnerid INT NOT NULL,
  orderdatetime DATETIME NOT NULL,
  orderstatus VARCHAR(30) NOT NULL,
  PNB VARCHAR(30) NULL
);

CREATE TABLE orders_a (
  orderid INT NOT NULL,
  model VARCHAR(50) NOT NULL,
  serial_number VARCHAR(20) NOT NULL,
  Period INT NOT NULL,
  Iznos DECIMAL(12,2) NOT NULL
);

-- Uplatilac is the payer line of the payment slip.
CREATE TABLE partnerlogin (
  partnerid INT AUTO_INCREMENT PRIMARY KEY,
  FullName VARCHAR(200) NOT NULL,
  username VARCHAR(50) NOT NULL UNIQUE,
  password VARCHAR(100) NOT NULL,
  Uplatilac VARCHAR(300) NOT NULL DEFAULT '',
  isadmin TINYINT NOT NULL DEFAULT 0
);

CREATE TABLE predefinisano (
  Naziv VARCHAR(50) PRIMARY KEY,
  Vrednost VARCHAR(300) NOT NULL
);

-- The stored name and address on one display line.
CREATE FUNCTION splitMe(sName VARCHAR(500)) RETURNS VARCHAR(500) DETERMINISTIC
  RETURN TRIM(REPLACE(REPLACE(sName, '\r', ''), '\n', ' '));

DELIMITER //
-- Action 1: a new order header for partner P_ID, its id returned in lID.
CREATE PROCEDURE usp_sintetika_edit(IN action_in INT, IN P_ID INT, OUT lID INT)
BEGIN
  IF action_in = 1 THEN
    INSERT INTO orders_s (partnerid, orderdatetime, orderstatus) VALUES (P_ID, NOW(), 'u radu');
    SET lID = LAST_INSERT_ID();
  END IF;
END //
DELIMITER ;

INSERT INTO models (model) VALUES ('DP150MX'), ('WP50MX'), ('FP700MX');

INSERT INTO products (productname, productprice) VALUES
  ('EFU LPFR 1 mesec', 1000.00),
  ('EFU LPFR 3 meseca', 2850.00),
  ('EFU LPFR 6 meseci', 5400.00),
  ('EFU LPFR 12 meseci', 10200.00);

INSERT INTO predefinisano (Naziv, Vrednost) VALUES
  ('Tekuci', '160-0000000000000-00'),
  ('Naziv', 'Naziv primaoca, Adresa, Mesto'),
  ('SifraPlacanja', '221'),
  ('ExePath', 'http://localhost:8000/ZenraNo.exe');
