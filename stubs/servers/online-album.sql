-- Stand-in for the online pet album's database (MariaDB on this machine): the tables frmAlbumOnlineUpload uses.
CREATE DATABASE IF NOT EXISTS telronexc_mpr;
USE telronexc_mpr;
CREATE TABLE IF NOT EXISTS AdminVotingParams (openDate DATETIME NOT NULL);
CREATE TABLE IF NOT EXISTS PetAlbum (id INT AUTO_INCREMENT PRIMARY KEY, PetName VARCHAR(100), PetBreed VARCHAR(100),
  FileLocation VARCHAR(255), DisplayOnAlbum TINYINT DEFAULT 0, OwnersEmail VARCHAR(255));
-- Uploads are allowed until this date.
INSERT INTO AdminVotingParams (openDate) SELECT '2099-12-31' FROM DUAL WHERE NOT EXISTS (SELECT * FROM AdminVotingParams);
CREATE USER IF NOT EXISTS 'mpr'@'localhost' IDENTIFIED BY 'mpr-album';
CREATE USER IF NOT EXISTS 'mpr'@'127.0.0.1' IDENTIFIED BY 'mpr-album';
GRANT ALL ON telronexc_mpr.* TO 'mpr'@'localhost';
GRANT ALL ON telronexc_mpr.* TO 'mpr'@'127.0.0.1';
