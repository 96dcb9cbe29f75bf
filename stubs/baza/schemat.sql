-- Stand-in for the ERP's company database (an SQL Server, not to be had): schemas CDN and dbo on PostgreSQL,
-- with the tables and columns the program's SQL names and a small sample company.
-- Text is citext: it compares case-insensitively, LIKE included, as the ERP's collation does.
CREATE EXTENSION IF NOT EXISTS citext;
CREATE SCHEMA cdn;
CREATE SCHEMA dbo;

-- T-SQL's string '+', ISNULL and GETDATE()
CREATE FUNCTION dbo.tekst_plus(text, text) RETURNS text LANGUAGE sql IMMUTABLE AS 'SELECT $1 || $2';
CREATE OPERATOR + (LEFTARG = text, RIGHTARG = text, FUNCTION = dbo.tekst_plus);
CREATE FUNCTION isnull(anycompatible, anycompatible) RETURNS anycompatible LANGUAGE sql IMMUTABLE AS 'SELECT COALESCE($1, $2)';
CREATE FUNCTION getdate() RETURNS timestamp LANGUAGE sql STABLE AS 'SELECT localtimestamp';

CREATE TABLE cdn.Magazyny (Mag_MagId int PRIMARY KEY, Mag_Symbol citext NOT NULL, Mag_Nazwa citext NOT NULL DEFAULT '',
  Mag_Typ smallint NOT NULL DEFAULT 1, Mag_NieAktywny smallint NOT NULL DEFAULT 0);
CREATE TABLE cdn.Towary (Twr_TwrId int PRIMARY KEY, Twr_Kod citext NOT NULL, Twr_EAN citext NOT NULL DEFAULT '', Twr_Nazwa citext NOT NULL DEFAULT '',
  Twr_Typ smallint NOT NULL, Twr_Produkt smallint NOT NULL DEFAULT 0, Twr_NieAktywny smallint NOT NULL DEFAULT 0,
  Twr_JM citext NOT NULL, Twr_TwCNumer int NOT NULL DEFAULT 1);
CREATE TABLE cdn.TwrCeny (TwC_TwCID serial PRIMARY KEY, TwC_TwrID int NOT NULL REFERENCES cdn.Towary, TwC_TwCNumer int NOT NULL,
  TwC_Wartosc numeric(15,2) NOT NULL, TwC_Waluta citext NOT NULL DEFAULT 'PLN');
CREATE TABLE cdn.TwrJMZ (TwJZ_TwJZId serial PRIMARY KEY, TwJZ_TwrID int NOT NULL REFERENCES cdn.Towary, TwJZ_JM citext NOT NULL,
  TwJZ_JMPrzelicznikL numeric(15,4) NOT NULL, TwJZ_JMPrzelicznikM numeric(15,4) NOT NULL);
CREATE TABLE cdn.ProdReceptury (PdR_PdRId int PRIMARY KEY, PdR_TwrId int NOT NULL REFERENCES cdn.Towary, PdR_Kod citext NOT NULL,
  PdR_Nazwa citext NOT NULL DEFAULT '', PdR_JM citext NOT NULL, PdR_Ilosc numeric(15,4) NOT NULL DEFAULT 1, PdR_Domyslna smallint NOT NULL DEFAULT 0);
CREATE TABLE cdn.ProdSkladniki (PdS_PdSId serial PRIMARY KEY, PdS_PdRId int NOT NULL REFERENCES cdn.ProdReceptury,
  PdS_TwrId int NOT NULL REFERENCES cdn.Towary, PdS_MagId int NOT NULL REFERENCES cdn.Magazyny, PdS_ProdId int REFERENCES cdn.Towary,
  PdS_Ilosc numeric(15,4) NOT NULL, PdS_Jm citext NOT NULL, PdS_IloscJM numeric(15,4) NOT NULL,
  PdS_JMPrzelicznikL numeric(15,4) NOT NULL DEFAULT 1, PdS_JMPrzelicznikM numeric(15,4) NOT NULL DEFAULT 1);

INSERT INTO cdn.Magazyny VALUES (1, 'MAG', 'Magazyn główny', 1, 0), (2, 'MAG2', 'Magazyn surowców', 1, 0), (3, 'STARY', 'Magazyn zamknięty', 1, 1);
INSERT INTO cdn.Towary VALUES
  (1, 'KURA_PIECZONA', '5900000000011', 'Kura pieczona', 0, 1, 0, 'szt', 1),
  (2, 'KURA_ROSOL', '5900000000028', 'Rosół z kury', 0, 1, 0, 'szt', 1),
  (3, 'SALATKA', '5900000000035', 'Sałatka warzywna', 0, 1, 0, 'szt', 1),
  (4, 'GULASZ', '5900000000042', 'Gulasz (bez receptury surowców)', 0, 1, 0, 'szt', 1),
  (11, 'KURCZAK', '5900000000110', 'Kurczak tuszka', 1, 0, 0, 'kg', 1),
  (12, 'PRZYPRAWA', '5900000000127', 'Przyprawa do drobiu', 1, 0, 0, 'szt', 1),
  (13, 'WARZYWA', '5900000000134', 'Włoszczyzna', 1, 0, 0, 'kg', 1),
  (14, 'PIECZENIE', '', 'Usługa pieczenia', 0, 0, 0, 'godz', 1),
  (21, 'KURA_W', '5900000000219', 'Kura pieczona (wyrób)', 1, 0, 0, 'szt', 2),
  (22, 'ROSOL_W', '5900000000226', 'Rosół (wyrób)', 1, 0, 0, 'l', 2),
  (23, 'SALATKA_W', '5900000000233', 'Sałatka (wyrób)', 1, 0, 0, 'szt', 2),
  (25, 'BULION_W', '5900000000257', 'Bulion (wyrób)', 1, 0, 0, 'l', 2),
  (24, 'STARY_T', '5900000000240', 'Towar nieaktywny', 1, 0, 1, 'szt', 1);
INSERT INTO cdn.TwrCeny (TwC_TwrID, TwC_TwCNumer, TwC_Wartosc)
  SELECT Twr_TwrId, 1, 10 + Twr_TwrId FROM cdn.Towary UNION ALL SELECT Twr_TwrId, 2, 20 + Twr_TwrId FROM cdn.Towary;
UPDATE cdn.TwrCeny SET TwC_Wartosc = 2.35 WHERE TwC_TwrID = 12 AND TwC_TwCNumer = 1;
INSERT INTO cdn.TwrJMZ (TwJZ_TwrID, TwJZ_JM, TwJZ_JMPrzelicznikL, TwJZ_JMPrzelicznikM) VALUES (12, 'opak', 10, 1);
INSERT INTO cdn.ProdReceptury VALUES
  (1, 1, 'SUROWCE', 'Surowce kury pieczonej', 'szt', 1, 1), (2, 1, 'WYROBY', 'Wyroby kury pieczonej', 'szt', 1, 0),
  (3, 2, 'SUROWCE', 'Surowce rosołu', 'szt', 1, 1), (4, 2, 'WYROBY', 'Wyroby rosołu', 'szt', 1, 0),
  (5, 3, 'SUROWCE', 'Surowce sałatki', 'szt', 1, 1), (6, 3, 'WYROBY', 'Wyroby sałatki', 'szt', 1, 0),
  (7, 4, 'WYROBY', 'Wyroby gulaszu', 'szt', 1, 0);
INSERT INTO cdn.ProdSkladniki (PdS_PdRId, PdS_TwrId, PdS_MagId, PdS_ProdId, PdS_Ilosc, PdS_Jm, PdS_IloscJM, PdS_JMPrzelicznikL, PdS_JMPrzelicznikM) VALUES
  (1, 11, 1, 21, 1.5, 'kg', 1.5, 1, 1), (1, 12, 2, 21, 2, 'opak', 0.2, 10, 1), (1, 14, 1, 21, 1, 'godz', 1, 1, 1), (1, 13, 2, 21, 0.2, 'kg', 0.2, 1, 1),
  (2, 21, 1, NULL, 1, 'szt', 1, 1, 1),
  (3, 11, 1, 22, 0.5, 'kg', 0.5, 1, 1), (3, 13, 1, 22, 0.3, 'kg', 0.3, 1, 1),
  (4, 22, 2, NULL, 2, 'l', 2, 1, 1), (4, 25, 1, NULL, 1, 'l', 1, 1, 1),
  (5, 13, 1, 23, 0.4, 'kg', 0.4, 1, 1),
  (6, 23, 1, NULL, 1, 'szt', 1, 1, 1),
  (7, 22, 1, NULL, 1, 'l', 1, 1, 1);

-- Stock: the stock movements of an item in a warehouse; what is available on a date is their sum up to it, and
-- the shortage (TwI_Braki) is what of that lies below zero. The maker installs the two functions in the database.
CREATE TABLE cdn.TwrIlosci (TwI_TwIId serial PRIMARY KEY, TwI_TwrId int NOT NULL REFERENCES cdn.Towary,
  TwI_MagId int NOT NULL REFERENCES cdn.Magazyny, TwI_Data date NOT NULL, TwI_Ilosc numeric(15,4) NOT NULL);
CREATE FUNCTION dbo.JK_Dostepne_MAG_TWR(timestamp, int, int) RETURNS TABLE (TwI_Dostepne numeric, TwI_Braki numeric) LANGUAGE sql STABLE AS
  'SELECT s, CASE WHEN s < 0 THEN -s ELSE 0 END FROM (SELECT COALESCE(SUM(TwI_Ilosc), 0) AS s FROM cdn.TwrIlosci WHERE TwI_Data <= $1 AND TwI_MagId = $2 AND TwI_TwrId = $3) AS x';
CREATE FUNCTION dbo.JK_Dostepne_TWR(timestamp, int) RETURNS TABLE (TwI_Dostepne numeric) LANGUAGE sql STABLE AS
  'SELECT COALESCE(SUM(TwI_Ilosc), 0) FROM cdn.TwrIlosci WHERE TwI_Data <= $1 AND TwI_TwrId = $2';
INSERT INTO cdn.TwrIlosci (TwI_TwrId, TwI_MagId, TwI_Data, TwI_Ilosc) VALUES
  (11, 1, '2026-01-05', 25), (11, 1, '2026-02-10', -5), (13, 1, '2026-01-05', 5), (12, 2, '2026-01-05', 50), (22, 2, '2026-01-05', 4), (22, 2, '2026-03-01', -4);

-- What the ERP's COM API (stand-in in stubs/JK_Bibliotekax_4/ERP_COM.vb) reads and writes: document definitions,
-- contractors, and the documents it saves with their positions and relations.
CREATE TABLE cdn.DokDefinicje (DDf_DDfID int PRIMARY KEY, DDf_Symbol citext NOT NULL, DDf_Nazwa citext NOT NULL DEFAULT '');
CREATE TABLE cdn.Kontrahenci (Knt_KntId int PRIMARY KEY, Knt_Kod citext NOT NULL, Knt_Nazwa1 citext NOT NULL DEFAULT '');
CREATE TABLE cdn.TraNag (TrN_TrNID serial PRIMARY KEY, TrN_TypDokumentu int NOT NULL, TrN_Rodzaj int NOT NULL, TrN_Symbol citext NOT NULL,
  TrN_NumerPelny citext NOT NULL, TrN_DataDok date NOT NULL, TrN_DataWys date NOT NULL, TrN_MagZrdId int REFERENCES cdn.Magazyny,
  TrN_PodID int REFERENCES cdn.Kontrahenci, TrN_Bufor smallint NOT NULL, TrN_Uwagi citext NOT NULL DEFAULT '');
CREATE TABLE cdn.TraElem (TrE_TrEID serial PRIMARY KEY, TrE_TrNId int NOT NULL REFERENCES cdn.TraNag, TrE_TwrId int NOT NULL REFERENCES cdn.Towary,
  TrE_JM citext NOT NULL, TrE_Ilosc numeric(15,4) NOT NULL, TrE_Cena numeric(15,2) NOT NULL, TrE_Opis citext NOT NULL DEFAULT '');
CREATE TABLE cdn.TraNagRelacje (TrR_TrRID serial PRIMARY KEY, TrR_TrNId int NOT NULL REFERENCES cdn.TraNag, TrR_RelTrNId int NOT NULL REFERENCES cdn.TraNag);
INSERT INTO cdn.DokDefinicje VALUES (1, 'RW', 'Rozchód wewnętrzny'), (2, 'PW', 'Przyjęcie wewnętrzne');
INSERT INTO cdn.Kontrahenci VALUES (1, '!NIEOKREŚLONY!', 'Kontrahent nieokreślony');
