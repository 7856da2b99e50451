-- Tables of the stand-in server (Server.cs), created on its first start. SQLite DDL; the declared
-- types are SQL Server's names so that ReturnDataset can type its columns as the real service would.
-- Conventions: every table has ID INTEGER PRIMARY KEY; a table with CompanyNbr is scoped to the
-- signed-in user's company; a table C with a column <T>ID is a child list of table T.

CREATE TABLE Users (
  ID INTEGER PRIMARY KEY,
  CompanyNbr INT NOT NULL,
  LoginName NVARCHAR(100) NOT NULL COLLATE NOCASE,
  Password NVARCHAR(100),
  SecurityGroup NVARCHAR(50),
  APIToken NVARCHAR(100),
  FirstName NVARCHAR(100),
  LastName NVARCHAR(100),
  EMailAddress NVARCHAR(200),
  Phone NVARCHAR(50),
  MacAddress NVARCHAR(50),
  TwoFactorAuthenticationRequired BIT,
  TextOptIn BIT,
  CreatedDate DATETIME
);

CREATE TABLE Companies (
  ID INTEGER PRIMARY KEY,
  CompanyNbr INT NOT NULL,
  CompanyName NVARCHAR(200),
  Address NVARCHAR(200),
  City NVARCHAR(100),
  State NVARCHAR(50),
  PostalCode NVARCHAR(20),
  Country NVARCHAR(100),
  Phone NVARCHAR(50),
  EMailAddress NVARCHAR(200),
  WebAddress NVARCHAR(200)
);

CREATE TABLE Applications (
  ID INTEGER PRIMARY KEY,
  ApplicationName NVARCHAR(100) NOT NULL
);

-- Page models: Model is the JSON of one SharedClass.Class1.Form (VersionUpdate.vb, Publish).
CREATE TABLE ApplicationForms (
  ID INTEGER PRIMARY KEY,
  Form NVARCHAR(200) NOT NULL,
  Version INT NOT NULL,
  Model NTEXT,
  Application NVARCHAR(100),
  UpdatedBy NVARCHAR(100),
  UpdateDate DATETIME
);

CREATE TABLE Invoice (
  ID INTEGER PRIMARY KEY,
  InvoiceNbr INT,
  CompanyNbr INT NOT NULL,
  ExternalID NVARCHAR(100),
  InvoiceDate DATETIME,
  CustomerName NVARCHAR(200),
  Total MONEY
);

-- Child list of Invoice (column InvoiceID): each Invoice record carries "InvoiceLines": [...].
CREATE TABLE InvoiceLines (
  ID INTEGER PRIMARY KEY,
  InvoiceID INT NOT NULL,
  CompanyNbr INT NOT NULL,
  LineNbr INT,
  Description NVARCHAR(200),
  Quantity FLOAT,
  Price MONEY
);

CREATE TABLE Contacts (
  ID INTEGER PRIMARY KEY,
  CompanyNbr INT NOT NULL,
  FirstName NVARCHAR(100),
  LastName NVARCHAR(100),
  HomeEMail NVARCHAR(200),
  WorkEMail NVARCHAR(200),
  Phone NVARCHAR(50),
  City NVARCHAR(100)
);

CREATE TABLE ActivityLog (
  ID INTEGER PRIMARY KEY,
  CompanyNbr INT,
  UserID NVARCHAR(50),
  DateTime DATETIME,
  Page NVARCHAR(200),
  QueryString NVARCHAR(2000),
  Form NVARCHAR(2000),
  IPAddress NVARCHAR(50)
);

-- Read by TorteTra.RalmenoDBProxy (DataType: int, tinyint, float, bit, ... or a text type).
CREATE TABLE DataDictionary (
  ID INTEGER PRIMARY KEY,
  TableName NVARCHAR(100) NOT NULL,
  FieldName NVARCHAR(100) NOT NULL,
  DataType NVARCHAR(50)
);

CREATE TABLE Preferences (
  ID INTEGER PRIMARY KEY,
  UserID NVARCHAR(50),
  Preference NVARCHAR(100),
  PreferenceValue NVARCHAR(2000)
);

CREATE TABLE MessageLink (
  ID INTEGER PRIMARY KEY,
  MessageID NVARCHAR(100),
  LinkType NVARCHAR(50),
  LinkKey NVARCHAR(100)
);

-- One row per chart: SQL is a SELECT returning Label, Text, Value rows; it may use @CompanyNbr,
-- @UserID and any other query parameter of the Charts request as @Name.
CREATE TABLE Charts (
  ID INTEGER PRIMARY KEY,
  Chart NVARCHAR(100) NOT NULL COLLATE NOCASE,
  SQL NTEXT NOT NULL
);

-- The one seed row: a Developer of company 1.
INSERT INTO Users (CompanyNbr, LoginName, Password, SecurityGroup, APIToken, FirstName, LastName, EMailAddress, TwoFactorAuthenticationRequired, TextOptIn)
VALUES (1, 'developer', 'developer', 'Developer', 'dev-api-token', 'Dev', 'Eloper', 'developer@example.com', 0, 0);
