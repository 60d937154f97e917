CREATE DATABASE IF NOT EXISTS backoffice CHARACTER SET utf8mb4;
CREATE USER IF NOT EXISTS 'backoffice'@'localhost' IDENTIFIED BY 'backoffice';
GRANT ALL ON backoffice.* TO 'backoffice'@'localhost';
USE backoffice;
-- The one Value Design setting of the back office.
CREATE TABLE IF NOT EXISTS ValueDesignConfig (
  IsUseServiceAPI INT NOT NULL DEFAULT 1,
  Host_IPAddress VARCHAR(50),
  Host_PortNo VARCHAR(10),
  API_ServiceURL VARCHAR(255),
  API_AccessKey VARCHAR(255),
  API_PINCode VARCHAR(50),
  API_Version VARCHAR(20)
);
