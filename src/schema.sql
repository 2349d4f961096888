-- Run once as the database's root: mariadb < src/schema.sql
CREATE DATABASE IF NOT EXISTS xenbank;
CREATE USER IF NOT EXISTS 'xenbank'@'localhost' IDENTIFIED BY 'xenbank';
GRANT SELECT, INSERT, UPDATE, DELETE ON xenbank.* TO 'xenbank'@'localhost';

CREATE TABLE IF NOT EXISTS xenbank.users (
    accno INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
    owner VARCHAR(100) NOT NULL,
    balance DECIMAL(12, 2) NOT NULL DEFAULT 0,
    pin1 CHAR(4) NOT NULL,
    pin2 CHAR(4) NOT NULL,
    status VARCHAR(20) NOT NULL DEFAULT 'Active',
    admin TINYINT NOT NULL DEFAULT 0
) AUTO_INCREMENT = 10000000;
