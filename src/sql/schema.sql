-- Database schema of the bookkeeping program (MySQL / MariaDB; the server runs with
-- lower_case_table_names=1 because the program's queries spell table names in mixed case).

CREATE TABLE IF NOT EXISTS `umsaetze-girokonto` (
  ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  IBAN VARCHAR(64) NOT NULL DEFAULT '',
  Auszugsnummer VARCHAR(32) NOT NULL DEFAULT '',
  Buchungsdatum DATE NOT NULL,
  Valutadatum VARCHAR(32) NOT NULL DEFAULT '',
  Umsatzzeit VARCHAR(64) NOT NULL DEFAULT '',
  Zahlungsreferenz VARCHAR(255) NOT NULL DEFAULT '',
  Waehrung VARCHAR(1000) NOT NULL DEFAULT '',
  Betrag DECIMAL(14,2) NOT NULL,
  Buchungstext VARCHAR(2000) NOT NULL DEFAULT '',
  ImportInBuchhaltung BIT(1) NOT NULL DEFAULT b'0',
  Importiert BIT(1) NOT NULL DEFAULT b'0',
  MitMwSt TINYINT(1) NOT NULL DEFAULT 0,
  ImportInGruppe INT NULL,
  IDNR INT NULL,
  RechnungsNummer INT NULL,
  MWST INT NULL,
  Datei VARCHAR(1000) NULL,
  UNIQUE KEY umsatz_einmal (IBAN, Buchungsdatum, Umsatzzeit, Betrag, Buchungstext(300))
);

CREATE TABLE IF NOT EXISTS buchgruppen (
  ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  GruppeName VARCHAR(100) NOT NULL DEFAULT '',
  FinanzOnlineBereich VARCHAR(100) NULL,
  FinanzOnlineNr VARCHAR(20) NULL,
  FinanzOnlineNrUst VARCHAR(20) NULL,
  FinanzOnlineNotiz VARCHAR(500) NULL,
  UstRelevant TINYINT(1) NOT NULL DEFAULT 0,
  EinkommenRelevant TINYINT(1) NOT NULL DEFAULT 0,
  Privatanteil DECIMAL(5,2) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS buchkassabuch (
  KBID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  IDNR INT NULL,
  Datum DATE NOT NULL,
  Typ VARCHAR(20) NULL,
  Konto VARCHAR(64) NULL,
  BetragEingang DECIMAL(14,2) NULL,
  BetragAusgang DECIMAL(14,2) NULL,
  InBuchhaltung TINYINT(1) NOT NULL DEFAULT 1,
  Gruppe INT NULL,
  Beschreibung VARCHAR(2000) NULL,
  AuszId_MWST INT NULL,
  VorgangTyp VARCHAR(10) NULL,
  VorgangNummer INT NULL,
  Datei VARCHAR(1000) NULL
);

CREATE TABLE IF NOT EXISTS buchanlagen (
  AnlagenNr VARCHAR(32) NOT NULL PRIMARY KEY,
  Bezeichnung VARCHAR(255) NULL,
  GekauftAm DATE NULL,
  VerkauftAm DATE NULL,
  Preis DECIMAL(14,2) NULL,
  Wert DECIMAL(14,2) NULL,
  Abschreibung DECIMAL(14,2) NULL,
  InBuchhaltung TINYINT(1) NOT NULL DEFAULT 0,
  Abschreibungsmethode VARCHAR(50) NULL
);

CREATE TABLE IF NOT EXISTS buchanlagen_abschreibung (
  ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  AnlagenNr VARCHAR(32) NOT NULL,
  Jahr INT NOT NULL,
  Summe DECIMAL(14,2) NULL,
  FOREIGN KEY (AnlagenNr) REFERENCES buchanlagen (AnlagenNr) ON UPDATE CASCADE
);

-- Tables of the host program that the booking dialog reads.
CREATE TABLE IF NOT EXISTS ofAdressen (
  IDNR INT NOT NULL PRIMARY KEY,
  Firma VARCHAR(255) NULL,
  Status VARCHAR(50) NULL
);

CREATE TABLE IF NOT EXISTS buchvorgang (
  Typ VARCHAR(10) NOT NULL,
  Nummer INT NOT NULL,
  KundNr INT NULL,
  Bezahlt TINYINT(1) NOT NULL DEFAULT 0,
  SummeBrutto DECIMAL(14,2) NULL,
  PRIMARY KEY (Typ, Nummer)
);

-- The cash book by year and group.
CREATE OR REPLACE VIEW buchauszahlungenbetrieblichjahr AS
SELECT YEAR(k.Datum) AS Jahr, g.FinanzOnlineBereich, g.FinanzOnlineNr, g.GruppeName AS Gruppe,
       COALESCE(SUM(k.BetragAusgang), 0) AS SummeAusgang, COALESCE(SUM(k.BetragEingang), 0) AS SummeEingang,
       k.InBuchhaltung, g.EinkommenRelevant, g.UstRelevant
FROM buchkassabuch k LEFT JOIN buchgruppen g ON g.ID = k.Gruppe
GROUP BY YEAR(k.Datum), k.Gruppe, k.InBuchhaltung, g.FinanzOnlineBereich, g.FinanzOnlineNr, g.GruppeName, g.EinkommenRelevant, g.UstRelevant;

-- Net and VAT of the VAT-relevant groups by year, month and FinanzOnline number; the VAT of a
-- net entry is the later entry that its AuszId_MWST points at (the VAT entries are left out).
CREATE OR REPLACE VIEW buch_mwst_monatsweise AS
SELECT YEAR(k.Datum) AS Jahr, MONTH(k.Datum) AS Monat, g.FinanzOnlineNrUst,
       SUM(COALESCE(k.BetragEingang, 0) + COALESCE(k.BetragAusgang, 0)) AS Netto,
       SUM(COALESCE(m.BetragEingang, 0) + COALESCE(m.BetragAusgang, 0)) AS MWST
FROM buchkassabuch k JOIN buchgruppen g ON g.ID = k.Gruppe
LEFT JOIN buchkassabuch m ON m.KBID = k.AuszId_MWST
WHERE g.UstRelevant = 1 AND (k.AuszId_MWST IS NULL OR k.AuszId_MWST > k.KBID)
GROUP BY YEAR(k.Datum), MONTH(k.Datum), g.FinanzOnlineNrUst;

-- Each asset with its depreciation by year.
CREATE OR REPLACE VIEW buchAnlagenAuswertung AS
SELECT a.AnlagenNr, a.Bezeichnung, a.GekauftAm, a.Preis, a.Abschreibungsmethode, b.Jahr, b.Summe AS AfA
FROM buchanlagen a LEFT JOIN buchanlagen_abschreibung b ON b.AnlagenNr = a.AnlagenNr;
