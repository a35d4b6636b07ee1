-- ElroNix database: customers (Adressen) and suppliers (Lieferanten), their alternative addresses, contact persons and
-- customer prices (frmAdressen*, frmLieferanten*, frmAlternativAdressen*, frmAnsprechpartner*, frmKundenpreiseAdresseSng,
-- modDBZugriffe, modFunktionen's number ranges). T-SQL @X is p_X; RETURN n is SET @RETURN_VALUE = n (README, The database).
SET NAMES utf8mb4;
DELIMITER $$

-- Price or discount valid now and not locked (as modDatum.fctAktivPreiseRabatte); TINYINT(1) so it arrives as bit
CREATE OR REPLACE FUNCTION udf_AktivPreiseRabatte(p_GueltigVon DATETIME(3), p_GueltigBis DATETIME(3), p_Sperre TINYINT(1))
RETURNS TINYINT(1) NOT DETERMINISTIC
RETURN IFNULL(p_GueltigVon, NOW()) <= NOW() AND (IFNULL(p_GueltigBis, NOW()) >= NOW() OR p_GueltigBis = CURDATE()) AND IFNULL(p_Sperre, 0) = 0$$

-- Cards: one row of one base table each (the cards write back through SqlCommandBuilder) -----------------------------
-- A new card first gets its row from usp_IdentityNew..., marked deleted (DelFlag 1) until it is saved, and reads it with
-- @DelFlag = 1; existing records are read with @DelFlag = 0. A new customer starts private, as the card shows it.
CREATE OR REPLACE PROCEDURE usp_IdentityNewAdressen(OUT p_identity INT)
BEGIN
  INSERT INTO tblAdressen (DelFlag, AdressTyp) VALUES (1, 1);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewLieferanten(OUT p_identity INT)
BEGIN
  INSERT INTO tblLieferanten (DelFlag) VALUES (1);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_SelectAdressenSng(p_AdressenIdent INT, p_DelFlag TINYINT(1))
SELECT * FROM tblAdressen WHERE AdressenIdent = p_AdressenIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)$$

CREATE OR REPLACE PROCEDURE usp_SelectLieferantenSng(p_LieferantenIdent INT, p_DelFlag TINYINT(1))
SELECT * FROM tblLieferanten WHERE LieferantenIdent = p_LieferantenIdent AND IFNULL(DelFlag, 0) = IFNULL(p_DelFlag, 0)$$

-- Quick forms (from a document): a new record is inserted by usp_IdentityNew...Quick, an existing one written back
CREATE OR REPLACE PROCEDURE usp_SelectAdressenQuickSng(p_AdressenIdent INT)
SELECT * FROM tblAdressen WHERE AdressenIdent = p_AdressenIdent$$

CREATE OR REPLACE PROCEDURE usp_SelectLieferantenQuickSng(p_LieferantenIdent INT)
SELECT * FROM tblLieferanten WHERE LieferantenIdent = p_LieferantenIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewAdressenQuick(p_Adressennummer VARCHAR(30), p_DelFlag TINYINT(1), p_MatchCode VARCHAR(30),
  p_AdressTyp TINYINT(1), p_AdressstatusIdent TINYINT UNSIGNED, p_AdressgruppenIdent TINYINT UNSIGNED, p_AnredeIdent TINYINT UNSIGNED,
  p_BerufsbezeichnungsIdent SMALLINT, p_TitelIdent TINYINT UNSIGNED, p_Adresse VARCHAR(50), p_Adresse2 VARCHAR(50),
  p_Adressenzusatz VARCHAR(50), p_Strasse VARCHAR(50), p_OrtIdent INT, p_PFOrtIdent INT, p_Postfach VARCHAR(10), p_PFPrivileg TINYINT(1),
  p_BriefanredeIdent TINYINT UNSIGNED, p_BriefgrussIdent TINYINT UNSIGNED, p_Telefon VARCHAR(30), p_Fax VARCHAR(30),
  p_MobilTelefon VARCHAR(30), p_eMailAdresse VARCHAR(50), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblAdressen (AdressenNummer, DelFlag, Matchcode, AdressTyp, AdressstatusIdent, AdressgruppenIdent, AnredeIdent,
    BerufsbezeichnungsIdent, TitelIdent, Adresse, Adresse2, Adressenzusatz, Strasse, OrtIdent, PFOrtIdent, Postfach, PFPrivileg,
    BriefanredeIdent, BriefgrussIdent, Telefon, Fax, MobilTelefon, eMailAdresse, Bemerkung)
  VALUES (p_Adressennummer, IFNULL(p_DelFlag, 0), p_MatchCode, IFNULL(p_AdressTyp, 0), p_AdressstatusIdent, p_AdressgruppenIdent,
    p_AnredeIdent, p_BerufsbezeichnungsIdent, p_TitelIdent, p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_OrtIdent, p_PFOrtIdent,
    p_Postfach, IFNULL(p_PFPrivileg, 0), p_BriefanredeIdent, p_BriefgrussIdent, p_Telefon, p_Fax, p_MobilTelefon, p_eMailAdresse, p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewLieferantenQuick(p_LieferantenNummer VARCHAR(30), p_DelFlag TINYINT(1), p_MatchCode VARCHAR(30),
  p_AdressTyp TINYINT(1), p_AdressstatusIdent TINYINT UNSIGNED, p_AdressgruppenIdent TINYINT UNSIGNED, p_AnredeIdent TINYINT UNSIGNED,
  p_BerufsbezeichnungsIdent SMALLINT, p_TitelIdent TINYINT UNSIGNED, p_Adresse VARCHAR(50), p_Adresse2 VARCHAR(50),
  p_Adressenzusatz VARCHAR(50), p_Strasse VARCHAR(50), p_OrtIdent INT, p_PFOrtIdent INT, p_Postfach VARCHAR(10), p_PFPrivileg TINYINT(1),
  p_BriefanredeIdent TINYINT UNSIGNED, p_BriefgrussIdent TINYINT UNSIGNED, p_Telefon VARCHAR(30), p_Fax VARCHAR(30),
  p_MobilTelefon VARCHAR(30), p_eMailAdresse VARCHAR(50), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblLieferanten (LieferantenNummer, DelFlag, Matchcode, AdressTyp, AdressstatusIdent, AdressgruppenIdent, AnredeIdent,
    BerufsbezeichnungsIdent, TitelIdent, Adresse, Adresse2, Adressenzusatz, Strasse, OrtIdent, PFOrtIdent, Postfach, PFPrivileg,
    BriefanredeIdent, BriefgrussIdent, Telefon, Fax, MobilTelefon, eMailAdresse, Bemerkung)
  VALUES (p_LieferantenNummer, IFNULL(p_DelFlag, 0), p_MatchCode, IFNULL(p_AdressTyp, 0), p_AdressstatusIdent, p_AdressgruppenIdent,
    p_AnredeIdent, p_BerufsbezeichnungsIdent, p_TitelIdent, p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_OrtIdent, p_PFOrtIdent,
    p_Postfach, IFNULL(p_PFPrivileg, 0), p_BriefanredeIdent, p_BriefgrussIdent, p_Telefon, p_Fax, p_MobilTelefon, p_eMailAdresse, p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

-- Numbers: search, the last one given and the highest one of a format -------------------------------------------------
-- Search by number: the live record's ident, 0 when there is none; by ident: its number, '' when it has none
CREATE OR REPLACE PROCEDURE usp_SearchAdressenNummer(p_AdressenNummer VARCHAR(30), OUT p_AdressenIdent INT)
SET p_AdressenIdent = IFNULL((SELECT MIN(AdressenIdent) FROM tblAdressen
  WHERE AdressenNummer = p_AdressenNummer AND IFNULL(DelFlag, 0) = 0), 0)$$

CREATE OR REPLACE PROCEDURE usp_SearchLieferantenNummer(p_LieferantenNummer VARCHAR(30), OUT p_LieferantenIdent INT)
SET p_LieferantenIdent = IFNULL((SELECT MIN(LieferantenIdent) FROM tblLieferanten
  WHERE LieferantenNummer = p_LieferantenNummer AND IFNULL(DelFlag, 0) = 0), 0)$$

CREATE OR REPLACE PROCEDURE usp_SearchAdressenIdent(p_AdressenIdent INT, OUT p_AdressenNummer VARCHAR(30))
SET p_AdressenNummer = IFNULL((SELECT AdressenNummer FROM tblAdressen WHERE AdressenIdent = p_AdressenIdent), '')$$

CREATE OR REPLACE PROCEDURE usp_SearchLieferantenIdent(p_LieferantenIdent INT, OUT p_LieferantenNummer VARCHAR(30))
SET p_LieferantenNummer = IFNULL((SELECT LieferantenNummer FROM tblLieferanten WHERE LieferantenIdent = p_LieferantenIdent), '')$$

-- The number of the record created last ('' when none has one); deleted records count, so no number comes twice
CREATE OR REPLACE PROCEDURE usp_LastAdressennummer(OUT p_AdressenNummer VARCHAR(30))
SET p_AdressenNummer = IFNULL((SELECT AdressenNummer FROM tblAdressen WHERE IFNULL(AdressenNummer, '') <> ''
  ORDER BY AdressenIdent DESC LIMIT 1), '')$$

CREATE OR REPLACE PROCEDURE usp_LastLieferantennummer(OUT p_LieferantenNummer VARCHAR(30))
SET p_LieferantenNummer = IFNULL((SELECT LieferantenNummer FROM tblLieferanten WHERE IFNULL(LieferantenNummer, '') <> ''
  ORDER BY LieferantenIdent DESC LIMIT 1), '')$$

-- @Format is a LIKE pattern of one bracket class per character ('[K][D][0-9][0-9]'); here it is matched as a whole-string
-- regular expression. NULL when no number fits.
CREATE OR REPLACE PROCEDURE usp_MaxAdressennummerWithFormat(p_Format VARCHAR(200), OUT p_AdressenNummer VARCHAR(30))
SET p_AdressenNummer = (SELECT MAX(AdressenNummer) FROM tblAdressen WHERE AdressenNummer REGEXP CONCAT('^', p_Format, '$'))$$

CREATE OR REPLACE PROCEDURE usp_MaxLieferantennummerWithFormat(p_Format VARCHAR(200), OUT p_LieferantenNummer VARCHAR(30))
SET p_LieferantenNummer = (SELECT MAX(LieferantenNummer) FROM tblLieferanten WHERE LieferantenNummer REGEXP CONCAT('^', p_Format, '$'))$$

-- Highest running number of the alternative addresses of a customer (@Gruppe 'A') or supplier ('L'); NULL when none
CREATE OR REPLACE PROCEDURE usp_LastAlternativAdressen_LfdNummer(p_Ident INT, p_Gruppe CHAR(1), OUT p_LfdNummer SMALLINT)
SET p_LfdNummer = (SELECT MAX(LfdNummer) FROM tblAlternativAdressen
  WHERE IF(p_Gruppe = 'L', LieferantenIdent, AdressenIdent) = p_Ident)$$

-- Alternative addresses and contact persons --------------------------------------------------------------------------
-- The lists of one customer or supplier; Name as the cards write it: "Adresse Adresse2, Titel" / "Nachname Vorname, Titel"
-- (title 0 = none, 255 = the company entry). Name must stay the fourth column of the contact list (frmAlternativAdressenSng
-- reads it by index).
CREATE OR REPLACE PROCEDURE usp_SelectAlternativAdressenMulti(p_Ident INT, p_Gruppe CHAR(1))
SELECT x.AlternativAdressenIdent, x.AdressenIdent, x.LieferantenIdent, a.Adressart,
  CONCAT(IFNULL(x.Adresse, ''), IF(x.Adresse2 <> '', CONCAT(' ', x.Adresse2), ''),
   IF(x.TitelIdent NOT IN (0, 255) AND t.Titel <> '', CONCAT(', ', t.Titel), '')) AS Name,
  x.Strasse, o.Postleitzahl, o.Ort, x.LfdNummer, x.ProjektNr
 FROM tblAlternativAdressen x LEFT JOIN tblAdressArten a ON a.AdressartIdent = x.AdressartIdent
  LEFT JOIN tblTitel t ON t.TitelIdent = x.TitelIdent LEFT JOIN tblOrte o ON o.OrtIdent = x.OrtIdent
 WHERE IF(p_Gruppe = 'L', x.LieferantenIdent = p_Ident AND IFNULL(x.DelFlagLieferantenIdent, 0) = 0,
  x.AdressenIdent = p_Ident AND IFNULL(x.DelFlag, 0) = 0)
 ORDER BY x.LfdNummer$$
CREATE OR REPLACE PROCEDURE usp_SelectAlternativAdressenMultiAdressen(p_AdressenIdent INT)
CALL usp_SelectAlternativAdressenMulti(p_AdressenIdent, 'A')$$
CREATE OR REPLACE PROCEDURE usp_SelectAlternativAdressenMultiLieferanten(p_LieferantenIdent INT)
CALL usp_SelectAlternativAdressenMulti(p_LieferantenIdent, 'L')$$

CREATE OR REPLACE PROCEDURE usp_SelectAnsprechpartnerMulti(p_Ident INT, p_Gruppe CHAR(1))
SELECT x.AnsprechpartnerIdent, x.AdressenIdent, x.LieferantenIdent,
  CONCAT(IFNULL(x.Nachname, ''), IF(x.Vorname <> '', CONCAT(' ', x.Vorname), ''),
   IF(x.TitelIdent <> 0 AND t.Titel <> '', CONCAT(', ', t.Titel), '')) AS Name,
  x.Abteilung, x.Telefon, x.MobilTelefon
 FROM tblAnsprechpartner x LEFT JOIN tblTitel t ON t.TitelIdent = x.TitelIdent
 WHERE IF(p_Gruppe = 'L', x.LieferantenIdent = p_Ident AND IFNULL(x.DelFlagLieferantenIdent, 0) = 0,
  x.AdressenIdent = p_Ident AND IFNULL(x.DelFlag, 0) = 0)
 ORDER BY x.Nachname, x.Vorname$$
CREATE OR REPLACE PROCEDURE usp_SelectAnsprechpartnerMultiAdressen(p_AdressenIdent INT)
CALL usp_SelectAnsprechpartnerMulti(p_AdressenIdent, 'A')$$
CREATE OR REPLACE PROCEDURE usp_SelectAnsprechpartnerMultiLieferanten(p_LieferantenIdent INT)
CALL usp_SelectAnsprechpartnerMulti(p_LieferantenIdent, 'L')$$

CREATE OR REPLACE PROCEDURE usp_SelectAlternativAdressenSng(p_AlternativAdressenIdent INT)
SELECT * FROM tblAlternativAdressen WHERE AlternativAdressenIdent = p_AlternativAdressenIdent$$

CREATE OR REPLACE PROCEDURE usp_SelectAnsprechpartnerSng(p_AnsprechpartnerIdent INT)
SELECT * FROM tblAnsprechpartner WHERE AnsprechpartnerIdent = p_AnsprechpartnerIdent$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewAlternativAdressen(p_AdressenIdent INT, p_LieferantenIdent INT, p_LfdNummer SMALLINT,
  p_AdressartIdent TINYINT UNSIGNED, p_AdressTyp TINYINT(1), p_AnredeIdent TINYINT UNSIGNED, p_BerufsbezeichnungsIdent SMALLINT,
  p_TitelIdent TINYINT UNSIGNED, p_Adresse VARCHAR(50), p_Adresse2 VARCHAR(50), p_Adressenzusatz VARCHAR(50), p_Strasse VARCHAR(50),
  p_OrtIdent INT, p_PFOrtIdent INT, p_Postfach VARCHAR(10), p_PFPrivileg TINYINT(1), p_BriefanredeIdent TINYINT UNSIGNED,
  p_BriefgrussIdent TINYINT UNSIGNED, p_ProjektleiterIdent INT, p_ProjektNr VARCHAR(20), p_ProjektBeschreibung LONGTEXT,
  p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblAlternativAdressen (DelFlag, DelFlagLieferantenIdent, AdressenIdent, LieferantenIdent, LfdNummer, AdressartIdent,
    AdressTyp, AnredeIdent, BerufsbezeichnungsIdent, TitelIdent, Adresse, Adresse2, Adressenzusatz, Strasse, OrtIdent, PFOrtIdent,
    Postfach, PFPrivileg, BriefanredeIdent, BriefgrussIdent, ProjektleiterIdent, ProjektNr, ProjektBeschreibung, Bemerkung)
  VALUES (0, 0, IFNULL(p_AdressenIdent, 0), IFNULL(p_LieferantenIdent, 0), p_LfdNummer, p_AdressartIdent, IFNULL(p_AdressTyp, 0),
    p_AnredeIdent, p_BerufsbezeichnungsIdent, p_TitelIdent, p_Adresse, p_Adresse2, p_Adressenzusatz, p_Strasse, p_OrtIdent, p_PFOrtIdent,
    p_Postfach, IFNULL(p_PFPrivileg, 0), p_BriefanredeIdent, p_BriefgrussIdent, p_ProjektleiterIdent, p_ProjektNr, p_ProjektBeschreibung,
    p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

CREATE OR REPLACE PROCEDURE usp_IdentityNewAnsprechpartner(p_AdressenIdent INT, p_LieferantenIdent INT, p_AnredeIdent TINYINT UNSIGNED,
  p_BerufsbezeichnungsIdent SMALLINT, p_TitelIdent TINYINT UNSIGNED, p_Nachname VARCHAR(50), p_Vorname VARCHAR(50),
  p_Abteilung VARCHAR(50), p_DruckenAbteilung TINYINT(1), p_Position VARCHAR(50), p_Funktion VARCHAR(50), p_Telefon VARCHAR(30),
  p_Telefon2 VARCHAR(30), p_MobilTelefon VARCHAR(20), p_FAX VARCHAR(30), p_eMailAdresse VARCHAR(50), p_BriefanredeIdent TINYINT UNSIGNED,
  p_BriefgrussIdent TINYINT UNSIGNED, p_Geburtstag DATETIME(3), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblAnsprechpartner (DelFlag, DelFlagLieferantenIdent, AdressenIdent, LieferantenIdent, AnredeIdent, BerufsbezeichnungsIdent,
    TitelIdent, Nachname, Vorname, Abteilung, DruckenAbteilung, Position, Funktion, Telefon, Telefon2, MobilTelefon, FAX, eMailAdresse,
    BriefanredeIdent, BriefgrussIdent, Geburtstag, Bemerkung)
  VALUES (0, 0, IFNULL(p_AdressenIdent, 0), IFNULL(p_LieferantenIdent, 0), p_AnredeIdent, p_BerufsbezeichnungsIdent, p_TitelIdent,
    p_Nachname, p_Vorname, p_Abteilung, IFNULL(p_DruckenAbteilung, 0), p_Position, p_Funktion, p_Telefon, p_Telefon2, p_MobilTelefon, p_FAX,
    p_eMailAdresse, p_BriefanredeIdent, p_BriefgrussIdent, p_Geburtstag, p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

-- The project address of a document (frmBuchungenSng): its lines (with the salutation first when @AdressForm), the
-- project description (RTF) and the project leader (a contact person, named as in the contact list)
CREATE OR REPLACE PROCEDURE usp_FormatAAMitZusatz(p_AAIdent INT, p_AdressForm TINYINT(1), OUT p_FormatAA VARCHAR(500),
  OUT p_PrjBeschreibung LONGTEXT, OUT p_PrjLeiter VARCHAR(200))
SELECT CONCAT_WS(CHAR(10 USING utf8mb4), IF(p_AdressForm, NULLIF(n.Anrede, ''), NULL), NULLIF(TRIM(CONCAT_WS(' ', x.Adresse, x.Adresse2)), ''),
   NULLIF(x.Adressenzusatz, ''), NULLIF(x.Strasse, ''), NULLIF(TRIM(CONCAT_WS(' ', o.Postleitzahl, o.Ort)), '')),
  x.ProjektBeschreibung,
  NULLIF(CONCAT(IFNULL(p.Nachname, ''), IF(p.Vorname <> '', CONCAT(' ', p.Vorname), ''),
   IF(p.TitelIdent <> 0 AND t.Titel <> '', CONCAT(', ', t.Titel), '')), '')
  INTO p_FormatAA, p_PrjBeschreibung, p_PrjLeiter
 FROM tblAlternativAdressen x LEFT JOIN tblAnreden n ON n.AnredeIdent = x.AnredeIdent LEFT JOIN tblOrte o ON o.OrtIdent = x.OrtIdent
  LEFT JOIN tblAnsprechpartner p ON p.AnsprechpartnerIdent = x.ProjektleiterIdent LEFT JOIN tblTitel t ON t.TitelIdent = p.TitelIdent
 WHERE x.AlternativAdressenIdent = p_AAIdent$$

-- Customer prices -----------------------------------------------------------------------------------------------------
-- The prices of one customer, with the columns frmKundenpreiseAdresseSng writes into this list: MengeBis NULL for the
-- open tier, MengeBisString its sort key ("0000000005,000", open tier "für alle weiteren"), the unit, Aktiv, and the
-- article as group name and number.
CREATE OR REPLACE PROCEDURE usp_SelectKundenPreiseMultiAdressen(p_AdressenIdent INT)
SELECT k.KundenPreisIdent, k.AdressenIdent, d.AdressenNummer AS Adressennummer, k.ArtikelIdent, a.Artikelnummer,
  k.ArtikelvariantenIdent, IFNULL(v.QualID1, k.QualID1) AS QualID1, k.QualID2, IF(k.MengeBis <> 0, k.MengeBis, NULL) AS MengeBis,
  m.MeBezeichnungKurz AS ME,
  IF(k.MengeBis <> 0, REPLACE(LPAD(CAST(k.MengeBis AS DECIMAL(14,3)), 14, '0'), '.', ','), 'für alle weiteren') AS MengeBisString,
  k.Kundenpreis AS KundenPreis, k.GueltigVon, k.GueltigBis, k.Sperre,
  TRIM(CONCAT(IFNULL(a.Artikelbezeichnung1, ''), ' ', IFNULL(a.Artikelbezeichnung2, ''), ' - ', IFNULL(a.Artikelnummer, ''))) AS GroupedBezeichnung,
  TRIM(CONCAT(IFNULL(a.Artikelnummer, ''), ' - ', IFNULL(a.Artikelbezeichnung1, ''), ' ', IFNULL(a.Artikelbezeichnung2, ''))) AS GroupedNummer,
  udf_AktivPreiseRabatte(k.GueltigVon, k.GueltigBis, k.Sperre) AS Aktiv
 FROM tblKundenPreise k LEFT JOIN tblAdressen d ON d.AdressenIdent = k.AdressenIdent LEFT JOIN tblArtikel a ON a.ArtikelIdent = k.ArtikelIdent
  LEFT JOIN tblArtikelVarianten v ON v.ArtikelvariantenIdent = k.ArtikelvariantenIdent LEFT JOIN tblMe m ON m.MeIdent = k.MEIdent
 WHERE k.AdressenIdent = p_AdressenIdent AND IFNULL(k.DelFlagAdressenIdent, 0) = 0 AND IFNULL(k.DelFlagArtikelIdent, 0) = 0
 ORDER BY k.ArtikelIdent, MengeBisString, QualID1, k.QualID2, k.Kundenpreis, k.GueltigVon, k.GueltigBis$$

CREATE OR REPLACE PROCEDURE usp_SelectKundenPreiseSng(p_KundenPreisIdent INT)
SELECT * FROM tblKundenPreise WHERE KundenPreisIdent = p_KundenPreisIdent$$

-- Called with @ArtikelvariantenIdent (copy, article side) or @QualID1 (customer side); a missing one stays NULL
CREATE OR REPLACE PROCEDURE usp_IdentityNewKundenPreise(p_AdressenIdent INT, p_ArtikelIdent INT, p_ArtikelvariantenIdent INT,
  p_QualID1 VARCHAR(10), p_QualID2 VARCHAR(10), p_MengeBis DECIMAL(18,3), p_MEIdent SMALLINT, p_Kundenpreis DECIMAL(19,4),
  p_GueltigVon DATETIME(3), p_GueltigBis DATETIME(3), p_Sperre TINYINT(1), p_Bemerkung LONGTEXT, OUT p_identity INT)
BEGIN
  INSERT INTO tblKundenPreise (DelFlagAdressenIdent, DelFlagArtikelIdent, AdressenIdent, ArtikelIdent, ArtikelvariantenIdent, QualID1,
    QualID2, MengeBis, MEIdent, Kundenpreis, GueltigVon, GueltigBis, Sperre, Bemerkung)
  VALUES (0, 0, p_AdressenIdent, p_ArtikelIdent, p_ArtikelvariantenIdent, p_QualID1, p_QualID2, p_MengeBis, p_MEIdent, p_Kundenpreis,
    p_GueltigVon, p_GueltigBis, IFNULL(p_Sperre, 0), p_Bemerkung);
  SET p_identity = LAST_INSERT_ID();
END$$

DELIMITER ;

-- Fixed rows: the address status (frmAdressenQuickSng starts new customers with 1; the overviews draw the status
-- icon from the text or its code A / TG / G, frmDataCenter.6)
INSERT INTO tblAdressstatus (AdressstatusIdent, Adressstatus, Status, SRF) VALUES
  (1, 'Aktiv', 'A', 1), (2, 'Temporär gesperrt', 'TG', 2), (3, 'Gesperrt', 'G', 3);

-- The "none" rows (ident 0) of the choice lists the cards bind (each card selects the first entry of every list; texts that
-- documents print stay empty, Adressart 0 is refused by frmAlternativAdressenSng); 255 is
-- the title and job entry of a company (Firma), and the second salutation (index 1) is the one of a company
-- (frmAdressenSng/frmLieferantenSng.subTypSteuerung). Shared lists go in with INSERT IGNORE.
SET @sqla_mode = @@sql_mode, SESSION sql_mode = CONCAT(@@sql_mode, ',NO_AUTO_VALUE_ON_ZERO');
INSERT IGNORE INTO tblAnreden (AnredeIdent, AnredeKurzbezeichnung, Anrede, SRF, Privatanrede, StdBriefanredeIdent, StdBriefgrussIdent)
VALUES (0, '', '', 0, 0, 0, 0), (1, 'FA', 'Firma', 1, 0, 0, 0);
INSERT IGNORE INTO tblTitel (TitelIdent, Titel, SRF) VALUES (0, '', 0), (255, '', 255);
INSERT IGNORE INTO tblBerufsbezeichnungen (BerufsbezeichnungsIdent, Berufsbezeichnung, SRF) VALUES (0, '', 0), (255, '', 255);
INSERT IGNORE INTO tblBriefanreden (BriefanredeIdent, BriefanredeKurzbezeichnung, Briefanrede, SRF) VALUES (0, '', '', 0);
INSERT IGNORE INTO tblBriefgruesse (BriefgrussIdent, BriefgrussKurzbezeichnung, Briefgruss, SRF) VALUES (0, '', '', 0);
INSERT IGNORE INTO tblAdressGruppen (AdressgruppenIdent, AdressgruppenKurzbezeichnung, AdressgruppenBezeichnung, SRF) VALUES (0, '', '---', 0);
INSERT IGNORE INTO tblAdressArten (AdressartIdent, AdressartKurzbezeichnung, Adressart, AdressenSperre, LieferantenSperre, SRF)
VALUES (0, '', '---', 0, 0, 0);
INSERT IGNORE INTO tblOrte (OrtIdent, LandIdent, Postleitzahl, Ort, SRF_Postleitzahl, SRF_Ort, Postfach) VALUES (0, 0, '', '', 0, 0, 0);
SET SESSION sql_mode = @sqla_mode;

-- The phonetic key of a name (the overviews' Soundex search), as fctSoundexServer makes it: the cards write it only into the
-- overview pool, so the tables keep it themselves
CREATE TRIGGER trgAdressenSoundexI BEFORE INSERT ON tblAdressen FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Adresse), 4);
CREATE TRIGGER trgAdressenSoundexU BEFORE UPDATE ON tblAdressen FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Adresse), 4);
CREATE TRIGGER trgLieferantenSoundexI BEFORE INSERT ON tblLieferanten FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Adresse), 4);
CREATE TRIGGER trgLieferantenSoundexU BEFORE UPDATE ON tblLieferanten FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Adresse), 4);
CREATE TRIGGER trgAlternativAdressenSoundexI BEFORE INSERT ON tblAlternativAdressen FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Adresse), 4);
CREATE TRIGGER trgAlternativAdressenSoundexU BEFORE UPDATE ON tblAlternativAdressen FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Adresse), 4);
CREATE TRIGGER trgAnsprechpartnerSoundexI BEFORE INSERT ON tblAnsprechpartner FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Nachname), 4);
CREATE TRIGGER trgAnsprechpartnerSoundexU BEFORE UPDATE ON tblAnsprechpartner FOR EACH ROW SET NEW.SoundexID = LEFT(SOUNDEX(NEW.Nachname), 4);
