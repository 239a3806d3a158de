-- PeldaLix database (SQLite): every table and column the program reads. The start creates the
-- database from this file when it is missing; the tests make theirs from it too.

CREATE TABLE CONFIGURATION (ID INTEGER PRIMARY KEY AUTOINCREMENT, Customer2Description BOOLEAN NOT NULL DEFAULT 0,
  Email2Description BOOLEAN NOT NULL DEFAULT 0, CustomersSave BOOLEAN NOT NULL DEFAULT 0, Password TEXT,
  SelectedLanguage TEXT, PrevalentCurrency TEXT, DisableDisclaimer BOOLEAN NOT NULL DEFAULT 0,
  CompleteCustomerData BOOLEAN NOT NULL DEFAULT 0, RadarSecurity BOOLEAN NOT NULL DEFAULT 0,
  MemoDescrizioni SMALLINT, SelezioneRapidaDescrizioni BOOLEAN);

CREATE TABLE RELEASE_PRG (Rel TEXT NOT NULL);
INSERT INTO RELEASE_PRG (Rel) VALUES ('01.00.07');

CREATE TABLE SKEYS (ID INTEGER PRIMARY KEY AUTOINCREMENT, Description TEXT, STRIPECODE TEXT);

CREATE TABLE DESCRIPTIONS (ID INTEGER PRIMARY KEY AUTOINCREMENT, Description_ TEXT, Currency_ TEXT, Amount DOUBLE,
  IDKEY INTEGER NOT NULL DEFAULT 0);

CREATE TABLE Disclaimers (ID INTEGER PRIMARY KEY AUTOINCREMENT, Disclaimer TEXT, Language_ TEXT COLLATE NOCASE,
  IDKEY INTEGER NOT NULL DEFAULT 0);

CREATE TABLE Languages (Language_ TEXT PRIMARY KEY, Culture TEXT, Abbreviation TEXT);
INSERT INTO Languages (Language_, Culture, Abbreviation) VALUES ('Italiano', 'it-IT', 'it');
INSERT INTO Languages (Language_, Culture, Abbreviation) VALUES ('English', 'en-US', 'en');

CREATE TABLE USERS (ID INTEGER PRIMARY KEY AUTOINCREMENT, UserName_ TEXT, PasswordCrittata TEXT,
  IsAdmin BOOLEAN NOT NULL DEFAULT 0, IDUTG INTEGER);
-- The default user, the one the program runs as (SolteVo.SIE_UserID 0): an administrator without a user name
-- whose password the first run's configurator sets.
INSERT INTO USERS (ID, IsAdmin) VALUES (0, 1);

CREATE TABLE CUSTOMERS (ID INTEGER PRIMARY KEY AUTOINCREMENT, Customer TEXT, Email TEXT, Currency TEXT, Language TEXT,
  Address1 TEXT, Address2 TEXT, PostalCode TEXT, City TEXT, ProvinceState TEXT, Nation TEXT, FiscalCode TEXT,
  TaxID TEXT, PEC TEXT, FECode TEXT, CustomerID TEXT);

CREATE TABLE SHOPPING (ID INTEGER PRIMARY KEY AUTOINCREMENT, OrderDate DATETIME, DateLicenseView DATETIME,
  DateLicenseApproval DATETIME, DateUnfairClausesView DATETIME, DateUnfairClausesApproval DATETIME,
  Multikey BOOLEAN NOT NULL DEFAULT 0, ConnInvoices BOOLEAN NOT NULL DEFAULT 0, Taglio INTEGER, Total DOUBLE,
  IVA DOUBLE, Processed BOOLEAN NOT NULL DEFAULT 0, PaymentID TEXT, PaymentUrl TEXT);

-- Licence state, one row, every value stored encrypted as text.
CREATE TABLE LICENSE (ID INTEGER PRIMARY KEY AUTOINCREMENT, Field0 TEXT, Field1 TEXT, Field2 TEXT, Field3 TEXT,
  Field4 TEXT, Field5 TEXT, Field6 TEXT, Field7 TEXT, Field8 TEXT, Field9 TEXT, Field10 TEXT, Field11 TEXT,
  Field12 TEXT, Field13 TEXT);

-- Colour palette per user (RenveZa), colours as ARGB integers.
CREATE TABLE COLORS (UserId INTEGER PRIMARY KEY, SfondoFinestra INT, SfondoButton INT, SfondoInputGriglia INT,
  TestoFinestra INT, TestoButton INT, TestoLinkLabel INT);
