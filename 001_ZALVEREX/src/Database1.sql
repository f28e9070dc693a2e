CREATE TABLE Settings (Name nvarchar(100) NOT NULL PRIMARY KEY, Wert nvarchar(300));
CREATE TABLE PrivateSettings (ID uniqueidentifier NOT NULL, Name nvarchar(100) NOT NULL, Value nvarchar(300), PRIMARY KEY (ID, Name));
CREATE TABLE [Index] (Identifier nvarchar(100) NOT NULL PRIMARY KEY, ID uniqueidentifier NOT NULL);
