-- Schema of the stock module's database (MariaDB).

CREATE TABLE IF NOT EXISTS grartikel (
  ArtNr INT AUTO_INCREMENT PRIMARY KEY,
  EAN VARCHAR(50),
  barcode VARCHAR(100),
  Bezeichnung VARCHAR(255),
  Bezeichnung1 VARCHAR(255),
  Beschreibung TEXT,
  ArtKatNr INT,
  PreisATS DOUBLE,
  EKPreis DOUBLE,
  MaxStk DOUBLE,
  Seriennummer TINYINT(1) NOT NULL DEFAULT 0,
  LagerArtikel TINYINT(1) NOT NULL DEFAULT 1,
  SetArtikel TINYINT(1) NOT NULL DEFAULT 0,
  ProduktAktiv TINYINT(1) NOT NULL DEFAULT 1,
  NichtBestellbar TINYINT(1) NOT NULL DEFAULT 0,
  ProduktAktivOnline TINYINT(1) NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS `grartikel-kategorien` (
  ArtKatNr INT AUTO_INCREMENT PRIMARY KEY,
  Name VARCHAR(255)
);

CREATE TABLE IF NOT EXISTS `grartikel-lagerort` (
  LagerNr INT AUTO_INCREMENT PRIMARY KEY,
  LagerOrt VARCHAR(255),
  MandantNr INT
);

CREATE TABLE IF NOT EXISTS lieferanten (
  IDNR INT AUTO_INCREMENT PRIMARY KEY,
  Name VARCHAR(255)
);

-- Pending booking lines.
CREATE TABLE IF NOT EXISTS lagerlagerbuchung (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Vorgangstyp VARCHAR(10),
  Vorgangsnummer INT,
  Datum DATETIME,
  Seriennr VARCHAR(100),
  ArtNr INT,
  Stk DOUBLE,
  EKPreis DOUBLE,
  LieferantNr INT,
  LagerOrt INT,
  GewichtBrutto DOUBLE,
  GewichtNetto DOUBLE,
  GewichtTara DOUBLE,
  Einheiten DOUBLE
);

-- Posted movements: Stk is signed, LK lines carry their cost in EKPreis.
CREATE TABLE IF NOT EXISTS lager LIKE lagerlagerbuchung;

CREATE TABLE IF NOT EXISTS buchvorgaenge (
  Typ VARCHAR(10) NOT NULL,
  Nummer INT NOT NULL,
  Datum DATETIME,
  PRIMARY KEY (Typ, Nummer)
);

CREATE TABLE IF NOT EXISTS `buchvorgaenge-artikel` (
  Id INT AUTO_INCREMENT PRIMARY KEY,
  Typ VARCHAR(10) NOT NULL,
  Nummer INT NOT NULL,
  ArtNr INT NOT NULL,
  Stk DOUBLE NOT NULL DEFAULT 1
);

-- The program's variables.
CREATE TABLE IF NOT EXISTS variablen (
  Name VARCHAR(100) PRIMARY KEY,
  Wert TEXT
);

CREATE OR REPLACE VIEW grArtikelliste AS
SELECT ArtNr, CONCAT_WS(' ', EAN, Bezeichnung) AS EANBezeichung FROM grartikel;

-- Stk per article in lines of Vorgänge not yet booked into lager.
CREATE OR REPLACE VIEW lagerReserviert AS
SELECT v.ArtNr, SUM(v.Stk) AS ReserviertStk
FROM `buchvorgaenge-artikel` v
WHERE NOT EXISTS (SELECT 1 FROM lager l WHERE l.Vorgangstyp = v.Typ AND l.Vorgangsnummer = v.Nummer)
GROUP BY v.ArtNr;

-- A row per article and location with movements.
CREATE OR REPLACE VIEW lagerArtikelLagerbestand AS
SELECT a.ArtNr, a.EAN, a.Bezeichnung, a.Bezeichnung1, a.Beschreibung, k.Name AS Kategorie,
  l.LagerOrt AS LagerNr, o.LagerOrt AS LagerOrt, a.PreisATS, a.EKPreis,
  SUM(l.Stk) AS LagerBestand,
  COALESCE(r.ReserviertStk, 0) AS ReserviertStk,
  a.MaxStk,
  GREATEST(COALESCE(r.ReserviertStk, 0) - SUM(l.Stk), 0) AS FehlendeStk,
  SUM(l.Stk) * a.EKPreis AS AktuellerWert,
  SUM(IF(l.Vorgangstyp = 'LK', l.EKPreis, 0)) AS LagerKosten,
  MAX(l.Datum) AS Datum,
  SUM(l.Einheiten) AS Einheiten, SUM(l.GewichtBrutto) AS GewichtBrutto,
  SUM(l.GewichtNetto) AS GewichtNetto, SUM(l.GewichtTara) AS GewichtTara,
  a.LagerArtikel, a.Seriennummer, a.SetArtikel, a.ProduktAktiv, a.NichtBestellbar, a.ProduktAktivOnline
FROM lager l
JOIN grartikel a ON a.ArtNr = l.ArtNr
LEFT JOIN `grartikel-kategorien` k ON k.ArtKatNr = a.ArtKatNr
LEFT JOIN `grartikel-lagerort` o ON o.LagerNr = l.LagerOrt
LEFT JOIN lagerReserviert r ON r.ArtNr = a.ArtNr
GROUP BY a.ArtNr, l.LagerOrt;
